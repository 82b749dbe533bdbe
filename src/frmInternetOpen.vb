''' <summary>
''' Gets an address from the user, typed into comAddress or picked with the Browse file dialog, and
''' hands it back through strTextName. Only the OK button copies the text, so the caller should read
''' strTextName after ShowDialog returns OK.
''' </summary>
Public Class frmInternetOpen
    ''' <summary>
    ''' Stays empty until OK is clicked; Cancel leaves it unchanged.
    ''' </summary>
    Public strTextName As String = ""

    Private Sub btnOk_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnOk.Click
        'everything's fine, assign the chosen value to the public variable
        strTextName = comAddress.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btnBrowse.Click

        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "HTML Files (*.htm) |*.htm;Nadim|HTML Files |*.html"
        OpenFileDialog1.Title = "Open HTML"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Browsing only fills the box; the path reaches strTextName only if OK is clicked
            ' afterwards.
            comAddress.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
    End Sub

End Class
