<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlayout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlayout))
        Me.rbBelowMessage = New System.Windows.Forms.RadioButton()
        Me.lblinfoPreviewPAne = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Sp2 = New System.Windows.Forms.Label()
        Me.lblPreviewPane = New System.Windows.Forms.Label()
        Me.chbContacts = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picBasic = New System.Windows.Forms.PictureBox()
        Me.Sp = New System.Windows.Forms.Label()
        Me.lblBasic = New System.Windows.Forms.Label()
        Me.chbViewsBar = New System.Windows.Forms.CheckBox()
        Me.chbOutlookBar = New System.Windows.Forms.CheckBox()
        Me.chbFolderBar = New System.Windows.Forms.CheckBox()
        Me.chbStatusbar = New System.Windows.Forms.CheckBox()
        Me.chbFolderlist = New System.Windows.Forms.CheckBox()
        Me.chbToolbar = New System.Windows.Forms.CheckBox()
        Me.btnCustomizeToolbar = New System.Windows.Forms.Button()
        Me.chbPreviewpane = New System.Windows.Forms.CheckBox()
        Me.rbBesideMessage = New System.Windows.Forms.RadioButton()
        Me.chbShowPreviewPaneHeader = New System.Windows.Forms.CheckBox()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBasic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbBelowMessage
        '
        resources.ApplyResources(Me.rbBelowMessage, "rbBelowMessage")
        Me.rbBelowMessage.Name = "rbBelowMessage"
        '
        'lblinfoPreviewPAne
        '
        resources.ApplyResources(Me.lblinfoPreviewPAne, "lblinfoPreviewPAne")
        Me.lblinfoPreviewPAne.Name = "lblinfoPreviewPAne"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Sp2
        '
        Me.Sp2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Sp2, "Sp2")
        Me.Sp2.Name = "Sp2"
        '
        'lblPreviewPane
        '
        resources.ApplyResources(Me.lblPreviewPane, "lblPreviewPane")
        Me.lblPreviewPane.Name = "lblPreviewPane"
        '
        'chbContacts
        '
        resources.ApplyResources(Me.chbContacts, "chbContacts")
        Me.chbContacts.Name = "chbContacts"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'picBasic
        '
        resources.ApplyResources(Me.picBasic, "picBasic")
        Me.picBasic.Name = "picBasic"
        Me.picBasic.TabStop = False
        '
        'Sp
        '
        Me.Sp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Sp, "Sp")
        Me.Sp.Name = "Sp"
        '
        'lblBasic
        '
        resources.ApplyResources(Me.lblBasic, "lblBasic")
        Me.lblBasic.Name = "lblBasic"
        '
        'chbViewsBar
        '
        resources.ApplyResources(Me.chbViewsBar, "chbViewsBar")
        Me.chbViewsBar.Name = "chbViewsBar"
        '
        'chbOutlookBar
        '
        resources.ApplyResources(Me.chbOutlookBar, "chbOutlookBar")
        Me.chbOutlookBar.Name = "chbOutlookBar"
        '
        'chbFolderBar
        '
        resources.ApplyResources(Me.chbFolderBar, "chbFolderBar")
        Me.chbFolderBar.Name = "chbFolderBar"
        '
        'chbStatusbar
        '
        resources.ApplyResources(Me.chbStatusbar, "chbStatusbar")
        Me.chbStatusbar.Name = "chbStatusbar"
        '
        'chbFolderlist
        '
        resources.ApplyResources(Me.chbFolderlist, "chbFolderlist")
        Me.chbFolderlist.Name = "chbFolderlist"
        '
        'chbToolbar
        '
        resources.ApplyResources(Me.chbToolbar, "chbToolbar")
        Me.chbToolbar.Name = "chbToolbar"
        '
        'btnCustomizeToolbar
        '
        resources.ApplyResources(Me.btnCustomizeToolbar, "btnCustomizeToolbar")
        Me.btnCustomizeToolbar.Name = "btnCustomizeToolbar"
        '
        'chbPreviewpane
        '
        resources.ApplyResources(Me.chbPreviewpane, "chbPreviewpane")
        Me.chbPreviewpane.Name = "chbPreviewpane"
        '
        'rbBesideMessage
        '
        resources.ApplyResources(Me.rbBesideMessage, "rbBesideMessage")
        Me.rbBesideMessage.Name = "rbBesideMessage"
        '
        'chbShowPreviewPaneHeader
        '
        resources.ApplyResources(Me.chbShowPreviewPaneHeader, "chbShowPreviewPaneHeader")
        Me.chbShowPreviewPaneHeader.Name = "chbShowPreviewPaneHeader"
        '
        'btnapply
        '
        resources.ApplyResources(Me.btnapply, "btnapply")
        Me.btnapply.Name = "btnapply"
        '
        'btncancel
        '
        resources.ApplyResources(Me.btncancel, "btncancel")
        Me.btncancel.Name = "btncancel"
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        '
        'frmlayout
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnapply)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBasic, Me.Sp, Me.picBasic, Me.Label1, Me.chbContacts, Me.chbOutlookBar, Me.chbViewsBar, Me.chbFolderBar, Me.chbFolderlist, Me.chbStatusbar, Me.chbToolbar, Me.btnCustomizeToolbar, Me.lblPreviewPane, Me.Sp2, Me.PictureBox1, Me.lblinfoPreviewPAne, Me.chbPreviewpane, Me.rbBelowMessage, Me.rbBesideMessage, Me.chbShowPreviewPaneHeader})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmlayout"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBasic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblBasic As System.Windows.Forms.Label
    Friend WithEvents Sp As System.Windows.Forms.Label
    Friend WithEvents picBasic As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chbContacts As System.Windows.Forms.CheckBox
    Friend WithEvents chbViewsBar As System.Windows.Forms.CheckBox
    Friend WithEvents chbFolderBar As System.Windows.Forms.CheckBox
    Friend WithEvents chbStatusbar As System.Windows.Forms.CheckBox
    Friend WithEvents chbFolderlist As System.Windows.Forms.CheckBox
    Friend WithEvents chbToolbar As System.Windows.Forms.CheckBox
    Friend WithEvents btnCustomizeToolbar As System.Windows.Forms.Button
    Friend WithEvents Sp2 As System.Windows.Forms.Label
    Friend WithEvents lblPreviewPane As System.Windows.Forms.Label
    Friend WithEvents lblinfoPreviewPAne As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chbPreviewpane As System.Windows.Forms.CheckBox
    Friend WithEvents rbBelowMessage As System.Windows.Forms.RadioButton
    Friend WithEvents rbBesideMessage As System.Windows.Forms.RadioButton
    Friend WithEvents chbShowPreviewPaneHeader As System.Windows.Forms.CheckBox
    Friend WithEvents btnapply As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chbOutlookBar As System.Windows.Forms.CheckBox
End Class
