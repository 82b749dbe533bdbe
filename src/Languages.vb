''' <summary>
''' Never waits for input: as soon as it is first shown, it opens frmLogin and closes itself.
''' </summary>
Public Class Languages

    Private Sub frmLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      
    End Sub

    Private Sub frmLanguage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        frmLogin.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        frmLogin.Show()
        Me.Close()
    End Sub
End Class
