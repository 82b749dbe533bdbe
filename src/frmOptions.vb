Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnApply As System.Windows.Forms.Button

    Private Sub btnApply_Click(sender As Object, e As EventArgs)
        btnApply.Enabled = False
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs)
        ' Behaves exactly like Cancel here; closing applies nothing.
        Me.Close()
    End Sub

    Private Sub btnCancle_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
