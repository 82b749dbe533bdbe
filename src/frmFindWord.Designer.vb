<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindWord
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindWord))
        Me.btnFind = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.lblFindWhat = New System.Windows.Forms.Label
        Me.grpDirection = New System.Windows.Forms.GroupBox
        Me.rdDown = New System.Windows.Forms.RadioButton
        Me.rdUp = New System.Windows.Forms.RadioButton
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.chkMatchKashida = New System.Windows.Forms.CheckBox
        Me.chkMatchDiacritic = New System.Windows.Forms.CheckBox
        Me.chkMatchCase = New System.Windows.Forms.CheckBox
        Me.chkWholeWord = New System.Windows.Forms.CheckBox
        Me.grpDirection.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFind
        '
        Me.btnFind.AccessibleDescription = Nothing
        Me.btnFind.AccessibleName = Nothing
        resources.ApplyResources(Me.btnFind, "btnFind")
        Me.btnFind.BackgroundImage = Nothing
        Me.btnFind.Font = Nothing
        Me.btnFind.Name = "btnFind"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        '
        'txtWord
        '
        Me.txtWord.AccessibleDescription = Nothing
        Me.txtWord.AccessibleName = Nothing
        resources.ApplyResources(Me.txtWord, "txtWord")
        Me.txtWord.BackgroundImage = Nothing
        Me.txtWord.Font = Nothing
        Me.txtWord.Name = "txtWord"
        '
        'lblFindWhat
        '
        Me.lblFindWhat.AccessibleDescription = Nothing
        Me.lblFindWhat.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFindWhat, "lblFindWhat")
        Me.lblFindWhat.Font = Nothing
        Me.lblFindWhat.Name = "lblFindWhat"
        '
        'grpDirection
        '
        Me.grpDirection.AccessibleDescription = Nothing
        Me.grpDirection.AccessibleName = Nothing
        resources.ApplyResources(Me.grpDirection, "grpDirection")
        Me.grpDirection.BackgroundImage = Nothing
        Me.grpDirection.Controls.Add(Me.rdDown)
        Me.grpDirection.Controls.Add(Me.rdUp)
        Me.grpDirection.Font = Nothing
        Me.grpDirection.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDirection.Name = "grpDirection"
        Me.grpDirection.TabStop = False
        '
        'rdDown
        '
        Me.rdDown.AccessibleDescription = Nothing
        Me.rdDown.AccessibleName = Nothing
        resources.ApplyResources(Me.rdDown, "rdDown")
        Me.rdDown.BackgroundImage = Nothing
        Me.rdDown.Font = Nothing
        Me.rdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdDown.Name = "rdDown"
        '
        'rdUp
        '
        Me.rdUp.AccessibleDescription = Nothing
        Me.rdUp.AccessibleName = Nothing
        resources.ApplyResources(Me.rdUp, "rdUp")
        Me.rdUp.BackgroundImage = Nothing
        Me.rdUp.Font = Nothing
        Me.rdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdUp.Name = "rdUp"
        '
        'CheckBox5
        '
        Me.CheckBox5.AccessibleDescription = Nothing
        Me.CheckBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.BackgroundImage = Nothing
        Me.CheckBox5.Font = Nothing
        Me.CheckBox5.Name = "CheckBox5"
        '
        'chkMatchKashida
        '
        Me.chkMatchKashida.AccessibleDescription = Nothing
        Me.chkMatchKashida.AccessibleName = Nothing
        resources.ApplyResources(Me.chkMatchKashida, "chkMatchKashida")
        Me.chkMatchKashida.BackgroundImage = Nothing
        Me.chkMatchKashida.Font = Nothing
        Me.chkMatchKashida.Name = "chkMatchKashida"
        '
        'chkMatchDiacritic
        '
        Me.chkMatchDiacritic.AccessibleDescription = Nothing
        Me.chkMatchDiacritic.AccessibleName = Nothing
        resources.ApplyResources(Me.chkMatchDiacritic, "chkMatchDiacritic")
        Me.chkMatchDiacritic.BackgroundImage = Nothing
        Me.chkMatchDiacritic.Font = Nothing
        Me.chkMatchDiacritic.Name = "chkMatchDiacritic"
        '
        'chkMatchCase
        '
        Me.chkMatchCase.AccessibleDescription = Nothing
        Me.chkMatchCase.AccessibleName = Nothing
        resources.ApplyResources(Me.chkMatchCase, "chkMatchCase")
        Me.chkMatchCase.BackgroundImage = Nothing
        Me.chkMatchCase.Font = Nothing
        Me.chkMatchCase.Name = "chkMatchCase"
        '
        'chkWholeWord
        '
        Me.chkWholeWord.AccessibleDescription = Nothing
        Me.chkWholeWord.AccessibleName = Nothing
        resources.ApplyResources(Me.chkWholeWord, "chkWholeWord")
        Me.chkWholeWord.BackgroundImage = Nothing
        Me.chkWholeWord.Font = Nothing
        Me.chkWholeWord.Name = "chkWholeWord"
        '
        'frmFindWord
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.grpDirection)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.chkMatchKashida)
        Me.Controls.Add(Me.chkMatchDiacritic)
        Me.Controls.Add(Me.chkMatchCase)
        Me.Controls.Add(Me.chkWholeWord)
        Me.Controls.Add(Me.lblFindWhat)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFind)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = True
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindWord"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.grpDirection.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents lblFindWhat As System.Windows.Forms.Label
    Friend WithEvents grpDirection As System.Windows.Forms.GroupBox
    Friend WithEvents rdUp As System.Windows.Forms.RadioButton
    Friend WithEvents rdDown As System.Windows.Forms.RadioButton
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatchKashida As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatchDiacritic As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkWholeWord As System.Windows.Forms.CheckBox
End Class
