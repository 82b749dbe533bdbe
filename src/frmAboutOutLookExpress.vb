''' <summary>
''' Form that closes itself when its Ok button is clicked.
''' </summary>
Public Class frmAboutOutLookExpress

#Region "Event"

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

#End Region

End Class
