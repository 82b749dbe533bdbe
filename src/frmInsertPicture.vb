''' <summary>
''' Lets the user browse for an image file and pick an entry in cmbAlilgnment; the browsed path
''' fills txtBrowse, and its text decides whether btnOk is enabled.
''' </summary>
Public Class frmInsertPicture

    Private Sub frmInsertPicture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 5 makes the sixth list entry the default.
        Me.cmbAlilgnment.SelectedIndex = 5
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ofdBrowseImage.ShowDialog()
        txtBrowse.Text = ofdBrowseImage.FileName()
    End Sub

    Private Sub txtBrowse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrowse.TextChanged
        ' Comparing with = treats Nothing and an empty string as equal, so clearing the path
        ' disables btnOk.
        If Me.txtBrowse.Text = Nothing Then
            Me.btnOk.Enabled = False
        Else
            Me.btnOk.Enabled = True
        End If
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
        Me.Dispose(True)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class
