<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemporaryInternetFilesAndHistorySettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpTempFiles As System.Windows.Forms.GroupBox
    Friend WithEvents rdEveryVisit As System.Windows.Forms.RadioButton
    Friend WithEvents rdEveryStart As System.Windows.Forms.RadioButton
    Friend WithEvents rdAutomatically As System.Windows.Forms.RadioButton
    Friend WithEvents rdNever As System.Windows.Forms.RadioButton
    Friend WithEvents lblDiskSpace As System.Windows.Forms.Label
    Friend WithEvents nudDiskSpace As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpHistory As System.Windows.Forms.GroupBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents nudDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpTempFiles = New System.Windows.Forms.GroupBox()
        Me.rdEveryVisit = New System.Windows.Forms.RadioButton()
        Me.rdEveryStart = New System.Windows.Forms.RadioButton()
        Me.rdAutomatically = New System.Windows.Forms.RadioButton()
        Me.rdNever = New System.Windows.Forms.RadioButton()
        Me.lblDiskSpace = New System.Windows.Forms.Label()
        Me.nudDiskSpace = New System.Windows.Forms.NumericUpDown()
        Me.grpHistory = New System.Windows.Forms.GroupBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.nudDays = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpTempFiles.SetBounds(12, 12, 400, 170)
        Me.grpTempFiles.Text = "Temporary Internet Files - Check for newer versions of stored pages:"
        Me.grpTempFiles.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdEveryVisit, Me.rdEveryStart, Me.rdAutomatically, Me.rdNever, Me.lblDiskSpace, Me.nudDiskSpace})
        Me.rdEveryVisit.SetBounds(16, 24, 360, 22)
        Me.rdEveryVisit.Text = "Every time I visit the webpage"
        Me.rdEveryStart.SetBounds(16, 48, 360, 22)
        Me.rdEveryStart.Text = "Every time I start Internet Explorer"
        Me.rdAutomatically.SetBounds(16, 72, 360, 22)
        Me.rdAutomatically.Text = "Automatically"
        Me.rdNever.SetBounds(16, 96, 360, 22)
        Me.rdNever.Text = "Never"
        Me.lblDiskSpace.SetBounds(16, 132, 220, 20)
        Me.lblDiskSpace.Text = "Disk space to use (MB):"
        Me.nudDiskSpace.SetBounds(250, 130, 80, 22)
        Me.nudDiskSpace.Minimum = 8
        Me.nudDiskSpace.Maximum = 1024
        Me.grpHistory.SetBounds(12, 190, 400, 60)
        Me.grpHistory.Text = "History"
        Me.grpHistory.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDays, Me.nudDays})
        Me.lblDays.SetBounds(16, 26, 220, 20)
        Me.lblDays.Text = "Days to keep pages in history:"
        Me.nudDays.SetBounds(250, 24, 80, 22)
        Me.nudDays.Maximum = 999
        Me.btnOK.SetBounds(256, 262, 75, 26)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(337, 262, 75, 26)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(426, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpTempFiles, Me.grpHistory, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Website Data Settings"
    End Sub
End Class
