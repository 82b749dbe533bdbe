<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestParts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestParts))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblPartNo = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddlExams = New System.Windows.Forms.ComboBox()
        Me.ddlLanguages = New System.Windows.Forms.ComboBox()
        Me.ddlParts = New System.Windows.Forms.ComboBox()
        Me.lstSelectedParts = New System.Windows.Forms.ListBox()
        Me.btnStartExam = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImage = My.Resources.Resources.close1
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(387, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(32, 28)
        Me.btnClose.TabIndex = 0
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblMsg.ForeColor = System.Drawing.Color.White
        Me.lblMsg.Location = New System.Drawing.Point(22, 27)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(372, 45)
        Me.lblMsg.TabIndex = 15
        Me.lblMsg.Text = "This page aims to help the administrators to test the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "exams a" & _
    "nd thier parts as your needs."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPartNo
        '
        Me.lblPartNo.AutoSize = True
        Me.lblPartNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPartNo.Location = New System.Drawing.Point(22, 149)
        Me.lblPartNo.Name = "lblPartNo"
        Me.lblPartNo.Size = New System.Drawing.Size(77, 13)
        Me.lblPartNo.TabIndex = 18
        Me.lblPartNo.Text = "Part Number  :"
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguage.Location = New System.Drawing.Point(22, 121)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(67, 13)
        Me.lblLanguage.TabIndex = 19
        Me.lblLanguage.Text = "Language  : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(22, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Exam Name  :"
        '
        'ddlExams
        '
        Me.ddlExams.DisplayMember = "texi_nameEN"
        Me.ddlExams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlExams.DropDownWidth = 243
        Me.ddlExams.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ddlExams.FormattingEnabled = True
        Me.ddlExams.Location = New System.Drawing.Point(101, 93)
        Me.ddlExams.Name = "ddlExams"
        Me.ddlExams.Size = New System.Drawing.Size(213, 21)
        Me.ddlExams.TabIndex = 36
        Me.ddlExams.ValueMember = "texi_id"
        '
        'ddlLanguages
        '
        Me.ddlLanguages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlLanguages.DropDownWidth = 243
        Me.ddlLanguages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ddlLanguages.FormattingEnabled = True
        Me.ddlLanguages.Items.AddRange(New Object() {"Arabic", "English"})
        Me.ddlLanguages.Location = New System.Drawing.Point(101, 118)
        Me.ddlLanguages.Name = "ddlLanguages"
        Me.ddlLanguages.Size = New System.Drawing.Size(213, 21)
        Me.ddlLanguages.TabIndex = 37
        '
        'ddlParts
        '
        Me.ddlParts.DisplayMember = "texp_id"
        Me.ddlParts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlParts.DropDownWidth = 243
        Me.ddlParts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ddlParts.FormattingEnabled = True
        Me.ddlParts.Location = New System.Drawing.Point(101, 145)
        Me.ddlParts.Name = "ddlParts"
        Me.ddlParts.Size = New System.Drawing.Size(213, 21)
        Me.ddlParts.TabIndex = 38
        Me.ddlParts.ValueMember = "texp_id"
        '
        'lstSelectedParts
        '
        Me.lstSelectedParts.BackColor = System.Drawing.SystemColors.Window
        Me.lstSelectedParts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lstSelectedParts.FormattingEnabled = True
        Me.lstSelectedParts.Location = New System.Drawing.Point(101, 179)
        Me.lstSelectedParts.Name = "lstSelectedParts"
        Me.lstSelectedParts.Size = New System.Drawing.Size(213, 95)
        Me.lstSelectedParts.TabIndex = 39
        '
        'btnStartExam
        '
        Me.btnStartExam.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnStartExam.BackColor = System.Drawing.Color.Transparent
        Me.btnStartExam.BackgroundImage = My.Resources.Resources.button1
        Me.btnStartExam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStartExam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartExam.FlatAppearance.BorderSize = 0
        Me.btnStartExam.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnStartExam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnStartExam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartExam.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnStartExam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnStartExam.Location = New System.Drawing.Point(218, 290)
        Me.btnStartExam.Name = "btnStartExam"
        Me.btnStartExam.Size = New System.Drawing.Size(96, 33)
        Me.btnStartExam.TabIndex = 40
        Me.btnStartExam.Text = "Start Exam"
        Me.btnStartExam.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.BackgroundImage = My.Resources.Resources.button2
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.FlatAppearance.BorderSize = 0
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnAdd.Location = New System.Drawing.Point(332, 143)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 21)
        Me.btnAdd.TabIndex = 41
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.Transparent
        Me.btnRemove.BackgroundImage = My.Resources.Resources.button2
        Me.btnRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemove.FlatAppearance.BorderSize = 0
        Me.btnRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnRemove.Location = New System.Drawing.Point(332, 251)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(65, 21)
        Me.btnRemove.TabIndex = 42
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'frmTestParts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(419, 345)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnStartExam)
        Me.Controls.Add(Me.lstSelectedParts)
        Me.Controls.Add(Me.ddlParts)
        Me.Controls.Add(Me.ddlLanguages)
        Me.Controls.Add(Me.ddlExams)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.lblPartNo)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnClose)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTestParts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Parts"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblPartNo As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddlExams As System.Windows.Forms.ComboBox
    Friend WithEvents ddlLanguages As System.Windows.Forms.ComboBox
    Friend WithEvents ddlParts As System.Windows.Forms.ComboBox
    Friend WithEvents lstSelectedParts As System.Windows.Forms.ListBox
    Friend WithEvents btnStartExam As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
End Class
