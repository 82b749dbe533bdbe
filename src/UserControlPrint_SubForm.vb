''' <summary>
''' Both buttons show frmOutlookPrint modally, and any exception raised while it is shown appears as
''' a message box.
''' </summary>
Public Class UserControlPrint_SubForm

    Private Sub btnUserControlPrint_Click(sender As Object, e As EventArgs) Handles btnUserControlPrint.Click
        Try
            frmOutlookPrint.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnUserControlPrintOption_Click(sender As Object, e As EventArgs) Handles btnUserControlPrintOption.Click
        ' Delegating here gives the option button the same error handling as the print button.
        btnUserControlPrint_Click(sender, e)
    End Sub

End Class
