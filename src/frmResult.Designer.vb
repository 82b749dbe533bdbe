<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResult))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblDragMe = New System.Windows.Forms.Label()
        Me.lblCenterName = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblExamName = New System.Windows.Forms.Label()
        Me.lblCandMark = New System.Windows.Forms.Label()
        Me.lblPassMark = New System.Windows.Forms.Label()
        Me.lblExamNameVal = New System.Windows.Forms.Label()
        Me.lblCandMarkVal = New System.Windows.Forms.Label()
        Me.lblPassMarkVal = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCandNameVal = New System.Windows.Forms.Label()
        Me.lblCandName = New System.Windows.Forms.Label()
        Me.lblCopyrights = New System.Windows.Forms.Label()
        Me.lblResultDesc = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImage = My.Resources.Resources.close1
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(450, 35)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(32, 28)
        Me.btnClose.TabIndex = 24
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblDragMe
        '
        Me.lblDragMe.BackColor = System.Drawing.Color.Transparent
        Me.lblDragMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDragMe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDragMe.Location = New System.Drawing.Point(387, 9)
        Me.lblDragMe.Name = "lblDragMe"
        Me.lblDragMe.Size = New System.Drawing.Size(40, 39)
        Me.lblDragMe.TabIndex = 30
        '
        'lblCenterName
        '
        Me.lblCenterName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCenterName.BackColor = System.Drawing.Color.Transparent
        Me.lblCenterName.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCenterName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblCenterName.Location = New System.Drawing.Point(30, 106)
        Me.lblCenterName.Name = "lblCenterName"
        Me.lblCenterName.Size = New System.Drawing.Size(412, 35)
        Me.lblCenterName.TabIndex = 32
        Me.lblCenterName.Text = "Demo Test"
        Me.lblCenterName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblExamName, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCandMark, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPassMark, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblExamNameVal, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCandMarkVal, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPassMarkVal, 1, 2)
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(34, 230)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(393, 62)
        Me.TableLayoutPanel2.TabIndex = 34
        '
        'lblExamName
        '
        Me.lblExamName.AutoSize = True
        Me.lblExamName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExamName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamName.Location = New System.Drawing.Point(3, 0)
        Me.lblExamName.Name = "lblExamName"
        Me.lblExamName.Size = New System.Drawing.Size(99, 20)
        Me.lblExamName.TabIndex = 0
        Me.lblExamName.Text = "Exam Name :"
        Me.lblExamName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCandMark
        '
        Me.lblCandMark.AutoSize = True
        Me.lblCandMark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCandMark.Location = New System.Drawing.Point(3, 20)
        Me.lblCandMark.Name = "lblCandMark"
        Me.lblCandMark.Size = New System.Drawing.Size(99, 20)
        Me.lblCandMark.TabIndex = 1
        Me.lblCandMark.Text = "Your Mark : "
        Me.lblCandMark.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCandMark.Visible = False
        '
        'lblPassMark
        '
        Me.lblPassMark.AutoSize = True
        Me.lblPassMark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassMark.Location = New System.Drawing.Point(3, 40)
        Me.lblPassMark.Name = "lblPassMark"
        Me.lblPassMark.Size = New System.Drawing.Size(99, 22)
        Me.lblPassMark.TabIndex = 2
        Me.lblPassMark.Text = "Pass Mark : "
        Me.lblPassMark.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassMark.Visible = False
        '
        'lblExamNameVal
        '
        Me.lblExamNameVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExamNameVal.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamNameVal.Location = New System.Drawing.Point(108, 0)
        Me.lblExamNameVal.Name = "lblExamNameVal"
        Me.lblExamNameVal.Size = New System.Drawing.Size(282, 20)
        Me.lblExamNameVal.TabIndex = 3
        Me.lblExamNameVal.Text = "[No Name]"
        Me.lblExamNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCandMarkVal
        '
        Me.lblCandMarkVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCandMarkVal.Location = New System.Drawing.Point(108, 20)
        Me.lblCandMarkVal.Name = "lblCandMarkVal"
        Me.lblCandMarkVal.Size = New System.Drawing.Size(282, 20)
        Me.lblCandMarkVal.TabIndex = 4
        Me.lblCandMarkVal.Text = "[Zero]"
        Me.lblCandMarkVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCandMarkVal.Visible = False
        '
        'lblPassMarkVal
        '
        Me.lblPassMarkVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassMarkVal.Location = New System.Drawing.Point(108, 40)
        Me.lblPassMarkVal.Name = "lblPassMarkVal"
        Me.lblPassMarkVal.Size = New System.Drawing.Size(282, 22)
        Me.lblPassMarkVal.TabIndex = 5
        Me.lblPassMarkVal.Text = "[Zero]"
        Me.lblPassMarkVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassMarkVal.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 137.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblCandNameVal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCandName, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(38, 165)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(389, 30)
        Me.TableLayoutPanel1.TabIndex = 25
        '
        'lblCandNameVal
        '
        Me.lblCandNameVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCandNameVal.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCandNameVal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblCandNameVal.Location = New System.Drawing.Point(140, 0)
        Me.lblCandNameVal.Name = "lblCandNameVal"
        Me.lblCandNameVal.Size = New System.Drawing.Size(246, 30)
        Me.lblCandNameVal.TabIndex = 0
        Me.lblCandNameVal.Text = "[No Name]"
        Me.lblCandNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCandName
        '
        Me.lblCandName.AutoSize = True
        Me.lblCandName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCandName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCandName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblCandName.Location = New System.Drawing.Point(3, 0)
        Me.lblCandName.Name = "lblCandName"
        Me.lblCandName.Size = New System.Drawing.Size(131, 30)
        Me.lblCandName.TabIndex = 0
        Me.lblCandName.Text = "Candidate Name : "
        Me.lblCandName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyrights
        '
        Me.lblCopyrights.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyrights.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyrights.ForeColor = System.Drawing.Color.White
        Me.lblCopyrights.Location = New System.Drawing.Point(12, 474)
        Me.lblCopyrights.Name = "lblCopyrights"
        Me.lblCopyrights.Size = New System.Drawing.Size(447, 38)
        Me.lblCopyrights.TabIndex = 37
        Me.lblCopyrights.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResultDesc
        '
        Me.lblResultDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblResultDesc.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultDesc.ForeColor = System.Drawing.Color.White
        Me.lblResultDesc.Location = New System.Drawing.Point(39, 311)
        Me.lblResultDesc.Name = "lblResultDesc"
        Me.lblResultDesc.Size = New System.Drawing.Size(385, 48)
        Me.lblResultDesc.TabIndex = 38
        Me.lblResultDesc.Text = "Unfortunately"
        Me.lblResultDesc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Transparent
        Me.lblError.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.Maroon
        Me.lblError.Image = My.Resources.Resources.Exclamation_sm
        Me.lblError.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblError.Location = New System.Drawing.Point(39, 434)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(388, 22)
        Me.lblError.TabIndex = 39
        Me.lblError.Text = "        Network error has occured , Please contact the adminstrator."
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblError.Visible = False
        '
        'frmResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.result
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(482, 521)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.lblResultDesc)
        Me.Controls.Add(Me.lblCopyrights)
        Me.Controls.Add(Me.lblCenterName)
        Me.Controls.Add(Me.lblDragMe)
        Me.Controls.Add(Me.btnClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblDragMe As System.Windows.Forms.Label
    Friend WithEvents lblCenterName As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCandNameVal As System.Windows.Forms.Label
    Friend WithEvents lblCandName As System.Windows.Forms.Label
    Friend WithEvents lblExamName As System.Windows.Forms.Label
    Friend WithEvents lblCandMark As System.Windows.Forms.Label
    Friend WithEvents lblPassMark As System.Windows.Forms.Label
    Friend WithEvents lblExamNameVal As System.Windows.Forms.Label
    Friend WithEvents lblCandMarkVal As System.Windows.Forms.Label
    Friend WithEvents lblPassMarkVal As System.Windows.Forms.Label
    Friend WithEvents lblCopyrights As System.Windows.Forms.Label
    Friend WithEvents lblResultDesc As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label

End Class
