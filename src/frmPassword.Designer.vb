<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassword))
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblConPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtConPassword = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblOldPassword = New System.Windows.Forms.Label()
        Me.txtOldPassword = New System.Windows.Forms.TextBox()
        Me.pnlOldPassword = New System.Windows.Forms.Panel()
        Me.pnlNewPassword = New System.Windows.Forms.Panel()
        Me.pnlCoPassword = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pnlOldPassword.SuspendLayout()
        Me.pnlNewPassword.SuspendLayout()
        Me.pnlCoPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'lblConPassword
        '
        resources.ApplyResources(Me.lblConPassword, "lblConPassword")
        Me.lblConPassword.Name = "lblConPassword"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        '
        'txtConPassword
        '
        resources.ApplyResources(Me.txtConPassword, "txtConPassword")
        Me.txtConPassword.Name = "txtConPassword"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        '
        'lblOldPassword
        '
        resources.ApplyResources(Me.lblOldPassword, "lblOldPassword")
        Me.lblOldPassword.Name = "lblOldPassword"
        '
        'txtOldPassword
        '
        resources.ApplyResources(Me.txtOldPassword, "txtOldPassword")
        Me.txtOldPassword.Name = "txtOldPassword"
        '
        'pnlOldPassword
        '
        Me.pnlOldPassword.Controls.Add(Me.lblOldPassword)
        Me.pnlOldPassword.Controls.Add(Me.txtOldPassword)
        resources.ApplyResources(Me.pnlOldPassword, "pnlOldPassword")
        Me.pnlOldPassword.Name = "pnlOldPassword"
        '
        'pnlNewPassword
        '
        Me.pnlNewPassword.Controls.Add(Me.lblPassword)
        Me.pnlNewPassword.Controls.Add(Me.txtConPassword)
        resources.ApplyResources(Me.pnlNewPassword, "pnlNewPassword")
        Me.pnlNewPassword.Name = "pnlNewPassword"
        '
        'pnlCoPassword
        '
        Me.pnlCoPassword.Controls.Add(Me.lblConPassword)
        Me.pnlCoPassword.Controls.Add(Me.txtPassword)
        resources.ApplyResources(Me.pnlCoPassword, "pnlCoPassword")
        Me.pnlCoPassword.Name = "pnlCoPassword"
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        '
        'frmPassword
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.pnlCoPassword)
        Me.Controls.Add(Me.pnlNewPassword)
        Me.Controls.Add(Me.pnlOldPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.pnlOldPassword.ResumeLayout(False)
        Me.pnlOldPassword.PerformLayout()
        Me.pnlNewPassword.ResumeLayout(False)
        Me.pnlNewPassword.PerformLayout()
        Me.pnlCoPassword.ResumeLayout(False)
        Me.pnlCoPassword.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblConPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtConPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblOldPassword As System.Windows.Forms.Label
    Friend WithEvents pnlOldPassword As System.Windows.Forms.Panel
    Friend WithEvents pnlNewPassword As System.Windows.Forms.Panel
    Friend WithEvents pnlCoPassword As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
End Class
