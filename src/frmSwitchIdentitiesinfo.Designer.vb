<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSwitchIdentitiesinfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSwitchIdentitiesinfo))
        Me.picSwitchIdentity = New System.Windows.Forms.PictureBox()
        Me.lblCurrentIdentity = New System.Windows.Forms.Label()
        Me.lblSwitchIdentity = New System.Windows.Forms.Label()
        Me.lstvSwithIdentity = New System.Windows.Forms.ListView()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblspSwitch = New System.Windows.Forms.Label()
        Me.lblSpswitch2 = New System.Windows.Forms.Label()
        Me.btnLogOff = New System.Windows.Forms.Button()
        Me.btnManageIdentity = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.picSwitchIdentity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSwitchIdentity
        '
        resources.ApplyResources(Me.picSwitchIdentity, "picSwitchIdentity")
        Me.picSwitchIdentity.Name = "picSwitchIdentity"
        Me.picSwitchIdentity.TabStop = False
        '
        'lblCurrentIdentity
        '
        resources.ApplyResources(Me.lblCurrentIdentity, "lblCurrentIdentity")
        Me.lblCurrentIdentity.Name = "lblCurrentIdentity"
        '
        'lblSwitchIdentity
        '
        resources.ApplyResources(Me.lblSwitchIdentity, "lblSwitchIdentity")
        Me.lblSwitchIdentity.Name = "lblSwitchIdentity"
        '
        'lstvSwithIdentity
        '
        resources.ApplyResources(Me.lstvSwithIdentity, "lstvSwithIdentity")
        Me.lstvSwithIdentity.Name = "lstvSwithIdentity"
        Me.lstvSwithIdentity.UseCompatibleStateImageBehavior = False
        '
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.ReadOnly = True
        '
        'lblspSwitch
        '
        Me.lblspSwitch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblspSwitch, "lblspSwitch")
        Me.lblspSwitch.Name = "lblspSwitch"
        '
        'lblSpswitch2
        '
        Me.lblSpswitch2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblSpswitch2, "lblSpswitch2")
        Me.lblSpswitch2.Name = "lblSpswitch2"
        '
        'btnLogOff
        '
        resources.ApplyResources(Me.btnLogOff, "btnLogOff")
        Me.btnLogOff.Name = "btnLogOff"
        '
        'btnManageIdentity
        '
        resources.ApplyResources(Me.btnManageIdentity, "btnManageIdentity")
        Me.btnManageIdentity.Name = "btnManageIdentity"
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'frmSwitchIdentitiesinfo
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnManageIdentity)
        Me.Controls.Add(Me.btnLogOff)
        Me.Controls.Add(Me.lblSpswitch2)
        Me.Controls.Add(Me.lblspSwitch)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lstvSwithIdentity)
        Me.Controls.Add(Me.lblSwitchIdentity)
        Me.Controls.Add(Me.lblCurrentIdentity)
        Me.Controls.Add(Me.picSwitchIdentity)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSwitchIdentitiesinfo"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picSwitchIdentity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSwitchIdentity As System.Windows.Forms.PictureBox
    Friend WithEvents lblCurrentIdentity As System.Windows.Forms.Label
    Friend WithEvents lblSwitchIdentity As System.Windows.Forms.Label
    Friend WithEvents lstvSwithIdentity As System.Windows.Forms.ListView
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblspSwitch As System.Windows.Forms.Label
    Friend WithEvents lblSpswitch2 As System.Windows.Forms.Label
    Friend WithEvents btnLogOff As System.Windows.Forms.Button
    Friend WithEvents btnManageIdentity As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
