''' <summary>
''' Holds the details of the last error that UnhandledExceptionRegister wrote to the bug log; it shows
''' beside the screen where the error came.
''' </summary>
Public Class frmBugReport
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
