''' <summary>
''' Windows form that closes itself when its close button is clicked; loading it runs no setup code.
''' </summary>
Public Class frmInternetAccounts

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmInternetAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
