<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypingExam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypingExam))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblExamName = New System.Windows.Forms.Label()
        Me.lblCandNameVal = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrWarning = New System.Windows.Forms.Timer(Me.components)
        Me.timExamTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.richFileOrderd = New System.Windows.Forms.RichTextBox()
        Me.richFileTypied = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFinishExam = New System.Windows.Forms.Button()
        Me.btnRemainingTime = New System.Windows.Forms.Button()
        Me.tmrFinish = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPrintScreen = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.header
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Name = "Panel1"
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.lblExamName, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblCandNameVal, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 1, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'lblExamName
        '
        resources.ApplyResources(Me.lblExamName, "lblExamName")
        Me.lblExamName.ForeColor = System.Drawing.Color.White
        Me.lblExamName.Name = "lblExamName"
        '
        'lblCandNameVal
        '
        resources.ApplyResources(Me.lblCandNameVal, "lblCandNameVal")
        Me.lblCandNameVal.ForeColor = System.Drawing.Color.White
        Me.lblCandNameVal.Name = "lblCandNameVal"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.logo1
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'tmrWarning
        '
        Me.tmrWarning.Interval = 500
        '
        'timExamTimer
        '
        Me.timExamTimer.Interval = 1000
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.richFileOrderd, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.richFileTypied, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'richFileOrderd
        '
        resources.ApplyResources(Me.richFileOrderd, "richFileOrderd")
        Me.richFileOrderd.HideSelection = False
        Me.richFileOrderd.Name = "richFileOrderd"
        Me.richFileOrderd.ReadOnly = True
        Me.richFileOrderd.ShortcutsEnabled = False
        '
        'richFileTypied
        '
        resources.ApplyResources(Me.richFileTypied, "richFileTypied")
        Me.richFileTypied.Name = "richFileTypied"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackgroundImage = My.Resources.Resources.color2
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.btnFinishExam, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnRemainingTime, 2, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'btnFinishExam
        '
        resources.ApplyResources(Me.btnFinishExam, "btnFinishExam")
        Me.btnFinishExam.BackgroundImage = My.Resources.Resources.button1
        Me.btnFinishExam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinishExam.FlatAppearance.BorderSize = 0
        Me.btnFinishExam.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFinishExam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFinishExam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnFinishExam.Name = "btnFinishExam"
        Me.btnFinishExam.UseVisualStyleBackColor = True
        '
        'btnRemainingTime
        '
        resources.ApplyResources(Me.btnRemainingTime, "btnRemainingTime")
        Me.btnRemainingTime.BackgroundImage = My.Resources.Resources.button_time
        Me.btnRemainingTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemainingTime.FlatAppearance.BorderSize = 0
        Me.btnRemainingTime.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRemainingTime.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRemainingTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnRemainingTime.Name = "btnRemainingTime"
        Me.btnRemainingTime.UseVisualStyleBackColor = True
        '
        'tmrFinish
        '
        Me.tmrFinish.Interval = 7000
        '
        'tmrPrintScreen
        '
        Me.tmrPrintScreen.Enabled = True
        Me.tmrPrintScreen.Interval = 1
        '
        'frmTypingExam
        '
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTypingExam"
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tmrWarning As System.Windows.Forms.Timer
    Friend WithEvents timExamTimer As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents richFileOrderd As System.Windows.Forms.RichTextBox
    Friend WithEvents richFileTypied As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tmrFinish As System.Windows.Forms.Timer
    Friend WithEvents tmrPrintScreen As System.Windows.Forms.Timer
    Friend WithEvents btnFinishExam As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblExamName As System.Windows.Forms.Label
    Friend WithEvents lblCandNameVal As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemainingTime As System.Windows.Forms.Button
End Class
