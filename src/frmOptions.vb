Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause below can attach btnApply_Click to its Click
    ''' event.
    ''' </summary>
    Friend WithEvents btnApply As System.Windows.Forms.Button

    ''' <summary>
    ''' Clicking Apply only disables this button; no option value is read or stored.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        btnApply.Enabled = False
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Behaves exactly like Cancel here; closing applies nothing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dismisses the form without touching any control state.
    ''' </summary>
    Private Sub btnCancle_Click(sender As Object, e As EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub
End Class
