<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.ddlLanguage = New System.Windows.Forms.ComboBox()
        Me.lblCandidateCode = New System.Windows.Forms.Label()
        Me.txtCandidateCode = New System.Windows.Forms.TextBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnTestParts = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(20, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(360, 28)
        Me.lblTitle.Text = "Candidate login"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(20, 62)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(120, 21)
        Me.lblLanguage.Text = "Language:"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ddlLanguage
        '
        Me.ddlLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlLanguage.Items.AddRange(New Object() {"English", "العربية"})
        Me.ddlLanguage.Location = New System.Drawing.Point(150, 62)
        Me.ddlLanguage.Name = "ddlLanguage"
        Me.ddlLanguage.Size = New System.Drawing.Size(230, 21)
        Me.ddlLanguage.TabIndex = 0
        '
        'lblCandidateCode
        '
        Me.lblCandidateCode.Location = New System.Drawing.Point(20, 100)
        Me.lblCandidateCode.Name = "lblCandidateCode"
        Me.lblCandidateCode.Size = New System.Drawing.Size(120, 21)
        Me.lblCandidateCode.Text = "Candidate code:"
        Me.lblCandidateCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCandidateCode
        '
        Me.txtCandidateCode.Location = New System.Drawing.Point(150, 100)
        Me.txtCandidateCode.Name = "txtCandidateCode"
        Me.txtCandidateCode.Size = New System.Drawing.Size(230, 20)
        Me.txtCandidateCode.TabIndex = 1
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(150, 145)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(110, 28)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Log in"
        '
        'btnTestParts
        '
        Me.btnTestParts.Location = New System.Drawing.Point(270, 145)
        Me.btnTestParts.Name = "btnTestParts"
        Me.btnTestParts.Size = New System.Drawing.Size(110, 28)
        Me.btnTestParts.TabIndex = 3
        Me.btnTestParts.Text = "Test parts"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(20, 145)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 28)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(400, 195)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.ddlLanguage)
        Me.Controls.Add(Me.lblCandidateCode)
        Me.Controls.Add(Me.txtCandidateCode)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnTestParts)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents ddlLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblCandidateCode As System.Windows.Forms.Label
    Friend WithEvents txtCandidateCode As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnTestParts As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
