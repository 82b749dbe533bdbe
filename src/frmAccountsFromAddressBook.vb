''' <summary>
''' Form whose only shown behavior is closing itself when btnClose is clicked.
''' </summary>
Public Class frmAccountsFromAddressBook

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
