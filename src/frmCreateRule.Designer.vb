<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateRule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateRule))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbSentTo = New System.Windows.Forms.ComboBox
        Me.txtSubjectEmail = New System.Windows.Forms.TextBox
        Me.chkbSentTo = New System.Windows.Forms.CheckBox
        Me.chkbSubject = New System.Windows.Forms.CheckBox
        Me.chkbSenderEmail = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnStop = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnPlay = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.btnSelectFolder = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.lblMoveToFolder = New System.Windows.Forms.Label
        Me.lblWindows = New System.Windows.Forms.Label
        Me.chkbMoveItemFolder = New System.Windows.Forms.CheckBox
        Me.chkbPlaySound = New System.Windows.Forms.CheckBox
        Me.chkbAlertWindows = New System.Windows.Forms.CheckBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAdvancedOptions = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.cmbSentTo)
        Me.GroupBox1.Controls.Add(Me.txtSubjectEmail)
        Me.GroupBox1.Controls.Add(Me.chkbSentTo)
        Me.GroupBox1.Controls.Add(Me.chkbSubject)
        Me.GroupBox1.Controls.Add(Me.chkbSenderEmail)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmbSentTo
        '
        Me.cmbSentTo.AccessibleDescription = Nothing
        Me.cmbSentTo.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbSentTo, "cmbSentTo")
        Me.cmbSentTo.BackgroundImage = Nothing
        Me.cmbSentTo.Font = Nothing
        Me.cmbSentTo.FormattingEnabled = True
        Me.cmbSentTo.Name = "cmbSentTo"
        '
        'txtSubjectEmail
        '
        Me.txtSubjectEmail.AccessibleDescription = Nothing
        Me.txtSubjectEmail.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSubjectEmail, "txtSubjectEmail")
        Me.txtSubjectEmail.BackgroundImage = Nothing
        Me.txtSubjectEmail.Font = Nothing
        Me.txtSubjectEmail.Name = "txtSubjectEmail"
        Me.txtSubjectEmail.ReadOnly = True
        '
        'chkbSentTo
        '
        Me.chkbSentTo.AccessibleDescription = Nothing
        Me.chkbSentTo.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbSentTo, "chkbSentTo")
        Me.chkbSentTo.BackgroundImage = Nothing
        Me.chkbSentTo.Font = Nothing
        Me.chkbSentTo.Name = "chkbSentTo"
        Me.chkbSentTo.UseVisualStyleBackColor = True
        '
        'chkbSubject
        '
        Me.chkbSubject.AccessibleDescription = Nothing
        Me.chkbSubject.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbSubject, "chkbSubject")
        Me.chkbSubject.BackgroundImage = Nothing
        Me.chkbSubject.Font = Nothing
        Me.chkbSubject.Name = "chkbSubject"
        Me.chkbSubject.UseVisualStyleBackColor = True
        '
        'chkbSenderEmail
        '
        Me.chkbSenderEmail.AccessibleDescription = Nothing
        Me.chkbSenderEmail.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbSenderEmail, "chkbSenderEmail")
        Me.chkbSenderEmail.BackgroundImage = Nothing
        Me.chkbSenderEmail.Font = Nothing
        Me.chkbSenderEmail.Name = "chkbSenderEmail"
        Me.chkbSenderEmail.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.btnStop)
        Me.GroupBox2.Controls.Add(Me.btnPlay)
        Me.GroupBox2.Controls.Add(Me.btnSelectFolder)
        Me.GroupBox2.Controls.Add(Me.btnBrowse)
        Me.GroupBox2.Controls.Add(Me.lblMoveToFolder)
        Me.GroupBox2.Controls.Add(Me.lblWindows)
        Me.GroupBox2.Controls.Add(Me.chkbMoveItemFolder)
        Me.GroupBox2.Controls.Add(Me.chkbPlaySound)
        Me.GroupBox2.Controls.Add(Me.chkbAlertWindows)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btnStop
        '
        Me.btnStop.AccessibleDescription = Nothing
        Me.btnStop.AccessibleName = Nothing
        resources.ApplyResources(Me.btnStop, "btnStop")
        Me.btnStop.BackgroundImage = Nothing
        Me.btnStop.Font = Nothing
        Me.btnStop.Name = "btnStop"
        Me.btnStop.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStop.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStop.StateCommon.Content.ShortText.Image = My.Resources.Resources.Add1
        Me.btnStop.StateCommon.Content.ShortText.ImageAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Control
        Me.btnStop.Values.ExtraText = resources.GetString("btnStop.Values.ExtraText")
        Me.btnStop.Values.Image = My.Resources.Resources.Add1
        Me.btnStop.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnStop.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnStop.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnStop.Values.ImageStates.ImageDisabled = My.Resources.Resources.Add1
        Me.btnStop.Values.ImageStates.ImageNormal = Nothing
        Me.btnStop.Values.ImageStates.ImagePressed = Nothing
        Me.btnStop.Values.ImageStates.ImageTracking = Nothing
        Me.btnStop.Values.ImageTransparentColor = CType(resources.GetObject("btnStop.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.btnStop.Values.Text = resources.GetString("btnStop.Values.Text")
        '
        'btnPlay
        '
        Me.btnPlay.AccessibleDescription = Nothing
        Me.btnPlay.AccessibleName = Nothing
        resources.ApplyResources(Me.btnPlay, "btnPlay")
        Me.btnPlay.BackgroundImage = Nothing
        Me.btnPlay.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnPlay.DropDownOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.btnPlay.Font = Nothing
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPlay.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlay.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnPlay.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlay.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPlay.Values.ExtraText = resources.GetString("btnPlay.Values.ExtraText")
        Me.btnPlay.Values.ImageTransparentColor = CType(resources.GetObject("btnPlay.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.btnPlay.Values.Text = resources.GetString("btnPlay.Values.Text")
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.AccessibleDescription = Nothing
        Me.btnSelectFolder.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSelectFolder, "btnSelectFolder")
        Me.btnSelectFolder.BackgroundImage = Nothing
        Me.btnSelectFolder.Font = Nothing
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = Nothing
        Me.btnBrowse.AccessibleName = Nothing
        resources.ApplyResources(Me.btnBrowse, "btnBrowse")
        Me.btnBrowse.BackgroundImage = Nothing
        Me.btnBrowse.Font = Nothing
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblMoveToFolder
        '
        Me.lblMoveToFolder.AccessibleDescription = Nothing
        Me.lblMoveToFolder.AccessibleName = Nothing
        resources.ApplyResources(Me.lblMoveToFolder, "lblMoveToFolder")
        Me.lblMoveToFolder.Font = Nothing
        Me.lblMoveToFolder.Name = "lblMoveToFolder"
        '
        'lblWindows
        '
        Me.lblWindows.AccessibleDescription = Nothing
        Me.lblWindows.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWindows, "lblWindows")
        Me.lblWindows.Font = Nothing
        Me.lblWindows.Name = "lblWindows"
        '
        'chkbMoveItemFolder
        '
        Me.chkbMoveItemFolder.AccessibleDescription = Nothing
        Me.chkbMoveItemFolder.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbMoveItemFolder, "chkbMoveItemFolder")
        Me.chkbMoveItemFolder.BackgroundImage = Nothing
        Me.chkbMoveItemFolder.Font = Nothing
        Me.chkbMoveItemFolder.Name = "chkbMoveItemFolder"
        Me.chkbMoveItemFolder.UseVisualStyleBackColor = True
        '
        'chkbPlaySound
        '
        Me.chkbPlaySound.AccessibleDescription = Nothing
        Me.chkbPlaySound.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbPlaySound, "chkbPlaySound")
        Me.chkbPlaySound.BackgroundImage = Nothing
        Me.chkbPlaySound.Font = Nothing
        Me.chkbPlaySound.Name = "chkbPlaySound"
        Me.chkbPlaySound.UseVisualStyleBackColor = True
        '
        'chkbAlertWindows
        '
        Me.chkbAlertWindows.AccessibleDescription = Nothing
        Me.chkbAlertWindows.AccessibleName = Nothing
        resources.ApplyResources(Me.chkbAlertWindows, "chkbAlertWindows")
        Me.chkbAlertWindows.BackgroundImage = Nothing
        Me.chkbAlertWindows.Font = Nothing
        Me.chkbAlertWindows.Name = "chkbAlertWindows"
        Me.chkbAlertWindows.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.Font = Nothing
        Me.btnOk.Name = "btnOk"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdvancedOptions
        '
        Me.btnAdvancedOptions.AccessibleDescription = Nothing
        Me.btnAdvancedOptions.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAdvancedOptions, "btnAdvancedOptions")
        Me.btnAdvancedOptions.BackgroundImage = Nothing
        Me.btnAdvancedOptions.Font = Nothing
        Me.btnAdvancedOptions.Name = "btnAdvancedOptions"
        Me.btnAdvancedOptions.UseVisualStyleBackColor = True
        '
        'frmCreateRule
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnAdvancedOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.Name = "frmCreateRule"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbSentTo As System.Windows.Forms.CheckBox
    Friend WithEvents chkbSubject As System.Windows.Forms.CheckBox
    Friend WithEvents chkbSenderEmail As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbMoveItemFolder As System.Windows.Forms.CheckBox
    Friend WithEvents chkbPlaySound As System.Windows.Forms.CheckBox
    Friend WithEvents chkbAlertWindows As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSentTo As System.Windows.Forms.ComboBox
    Friend WithEvents txtSubjectEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblMoveToFolder As System.Windows.Forms.Label
    Friend WithEvents lblWindows As System.Windows.Forms.Label
    Friend WithEvents btnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdvancedOptions As System.Windows.Forms.Button
    Private WithEvents btnPlay As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnStop As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
