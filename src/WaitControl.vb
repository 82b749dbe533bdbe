''' <summary>
''' The wait screen frmTypingExam lays over itself, docked to fill it, while a part is graded.
''' </summary>
Public Class WaitControl

    Private Sub WaitControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If objGlobalCandidate IsNot Nothing AndAlso objGlobalCandidate.CAN_Language = Language.Arabic Then
            lblWait.Text = "يرجى الانتظار..."
            lblWait.RightToLeft = RightToLeft.Yes
        End If
    End Sub
End Class
