''' <summary>
''' The instructions page of the English Outlook window's File tab (the Office Account button):
''' it tells the candidate how to work in the simulator. Filled in code; it has no designer file.
''' </summary>
Public Class UserControlInstructions_En
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblInstructionsHeader As New Label
    Friend WithEvents lblInstructions As New Label

    Public Sub New()
        Me.Dock = DockStyle.Fill
        Me.BackColor = Color.White
        Me.RightToLeft = Windows.Forms.RightToLeft.No
        lblInstructionsHeader.Text = "Instructions"
        lblInstructionsHeader.Font = New Font("Segoe UI Light", 24.0!)
        lblInstructionsHeader.ForeColor = Color.FromArgb(0, 114, 198)
        lblInstructionsHeader.Dock = DockStyle.Top
        lblInstructionsHeader.Height = 60
        lblInstructions.Text = "Carry out the tasks of this question in the simulated Outlook window." & vbCrLf & vbCrLf &
            "- Use the Home tab to write new e-mail messages, reply to and forward the selected message." & vbCrLf &
            "- Use the navigation pane to move between Mail, Calendar, People, Tasks and Notes." & vbCrLf &
            "- Everything you do is kept as you work; you do not need to save." & vbCrLf &
            "- When you have finished, go on to the next question from the exam window."
        lblInstructions.Font = New Font("Tahoma", 10.0!)
        lblInstructions.Dock = DockStyle.Fill
        lblInstructions.Padding = New Padding(10)
        Me.Controls.Add(lblInstructions)
        Me.Controls.Add(lblInstructionsHeader)
    End Sub

End Class
