<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExams
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblExamName = New System.Windows.Forms.Label()
        Me.lblPart = New System.Windows.Forms.Label()
        Me.txtQuestions = New System.Windows.Forms.TextBox()
        Me.lblTimeLeft = New System.Windows.Forms.Label()
        Me.btnNextPart = New System.Windows.Forms.Button()
        Me.btnFinishExam = New System.Windows.Forms.Button()
        Me.tmrExam = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblExamName
        '
        Me.lblExamName.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblExamName.Location = New System.Drawing.Point(10, 8)
        Me.lblExamName.Name = "lblExamName"
        Me.lblExamName.Size = New System.Drawing.Size(600, 22)
        '
        'lblPart
        '
        Me.lblPart.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblPart.Location = New System.Drawing.Point(10, 32)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(300, 22)
        '
        'txtQuestions
        '
        Me.txtQuestions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestions.BackColor = System.Drawing.Color.White
        Me.txtQuestions.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtQuestions.Location = New System.Drawing.Point(10, 58)
        Me.txtQuestions.Multiline = True
        Me.txtQuestions.Name = "txtQuestions"
        Me.txtQuestions.ReadOnly = True
        Me.txtQuestions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestions.Size = New System.Drawing.Size(620, 132)
        Me.txtQuestions.TabStop = False
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTimeLeft.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTimeLeft.Location = New System.Drawing.Point(640, 58)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Size = New System.Drawing.Size(150, 50)
        Me.lblTimeLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNextPart
        '
        Me.btnNextPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextPart.Location = New System.Drawing.Point(640, 118)
        Me.btnNextPart.Name = "btnNextPart"
        Me.btnNextPart.Size = New System.Drawing.Size(150, 32)
        Me.btnNextPart.TabIndex = 0
        '
        'btnFinishExam
        '
        Me.btnFinishExam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFinishExam.Location = New System.Drawing.Point(640, 156)
        Me.btnFinishExam.Name = "btnFinishExam"
        Me.btnFinishExam.Size = New System.Drawing.Size(150, 32)
        Me.btnFinishExam.TabIndex = 1
        '
        'tmrExam
        '
        Me.tmrExam.Interval = 1000
        '
        'frmExams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblExamName)
        Me.Controls.Add(Me.lblPart)
        Me.Controls.Add(Me.txtQuestions)
        Me.Controls.Add(Me.lblTimeLeft)
        Me.Controls.Add(Me.btnNextPart)
        Me.Controls.Add(Me.btnFinishExam)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExams"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblExamName As System.Windows.Forms.Label
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents txtQuestions As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeLeft As System.Windows.Forms.Label
    Friend WithEvents btnNextPart As System.Windows.Forms.Button
    Friend WithEvents btnFinishExam As System.Windows.Forms.Button
    Friend WithEvents tmrExam As System.Windows.Forms.Timer
End Class
