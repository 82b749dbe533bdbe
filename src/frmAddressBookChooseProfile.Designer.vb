<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressBookChooseProfile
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

    Friend WithEvents lstvProfile As System.Windows.Forms.ListView
    Friend WithEvents imglProfile As System.Windows.Forms.ImageList
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbNewEntry As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectExistingentry As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddressBookChooseProfile))
        Me.lstvProfile = New System.Windows.Forms.ListView()
        Me.imglProfile = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rbNewEntry = New System.Windows.Forms.RadioButton()
        Me.rbSelectExistingentry = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'lstvProfile
        '
        Me.lstvProfile.AccessibleDescription = Nothing
        Me.lstvProfile.AccessibleName = Nothing
        resources.ApplyResources(Me.lstvProfile, "lstvProfile")
        Me.lstvProfile.BackgroundImage = Nothing
        Me.lstvProfile.Font = Nothing
        Me.lstvProfile.LargeImageList = Me.imglProfile
        Me.lstvProfile.Name = "lstvProfile"
        Me.lstvProfile.SmallImageList = Me.imglProfile
        Me.lstvProfile.StateImageList = Me.imglProfile
        Me.lstvProfile.UseCompatibleStateImageBehavior = False
        Me.lstvProfile.View = System.Windows.Forms.View.SmallIcon
        '
        'imglProfile
        '
        Me.imglProfile.ImageStream = CType(resources.GetObject("imglProfile.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglProfile.TransparentColor = System.Drawing.Color.Transparent
        Me.imglProfile.Images.SetKeyName(0, "")
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.Font = Nothing
        Me.btnOk.Name = "btnOk"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        '
        'rbNewEntry
        '
        Me.rbNewEntry.AccessibleDescription = Nothing
        Me.rbNewEntry.AccessibleName = Nothing
        resources.ApplyResources(Me.rbNewEntry, "rbNewEntry")
        Me.rbNewEntry.BackgroundImage = Nothing
        Me.rbNewEntry.Font = Nothing
        Me.rbNewEntry.Name = "rbNewEntry"
        '
        'rbSelectExistingentry
        '
        Me.rbSelectExistingentry.AccessibleDescription = Nothing
        Me.rbSelectExistingentry.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSelectExistingentry, "rbSelectExistingentry")
        Me.rbSelectExistingentry.BackgroundImage = Nothing
        Me.rbSelectExistingentry.Font = Nothing
        Me.rbSelectExistingentry.Name = "rbSelectExistingentry"
        '
        'frmAddressBookChooseProfile
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.rbSelectExistingentry)
        Me.Controls.Add(Me.rbNewEntry)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lstvProfile)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddressBookChooseProfile"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
