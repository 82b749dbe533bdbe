''' <summary>
''' Both buttons open the frmOutlookPrint dialog modally; the Options click calls the Print handler,
''' so one error path covers both.
''' </summary>
Public Class UserControlPrint

   Private Sub btnUserControlPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserControlPrint.Click
      Try

         ' ShowDialog blocks this click until the dialog closes.
         frmOutlookPrint.ShowDialog()

      Catch ex As Exception
         ' The trace keeps the full stack, while the user sees only the message.
         System.Diagnostics.Trace.WriteLine(ex.ToString())
         System.Windows.Forms.MessageBox.Show(ex.Message, "Print", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
      End Try
   End Sub

   Private Sub btnUserControlPrintOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserControlPrintOption.Click
       ' Options reuses the Print handler, so both buttons open the same print window.
       btnUserControlPrint_Click(sender, e)
   End Sub
End Class
