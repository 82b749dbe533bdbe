''' <summary>
''' Both buttons open frmOutlookPrint as a modal dialog and show any exception's message in a
''' message box.
''' </summary>
Public Class UserControlPrint_SubForm_En
    Private Sub btnUserControlPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserControlPrint.Click
        Try
            frmOutlookPrint.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnUserControlPrintOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserControlPrintOption.Click
        ' Forwards to the print handler, so both buttons share its dialog and error handling.
        Call btnUserControlPrint_Click(sender, e)
    End Sub


End Class
