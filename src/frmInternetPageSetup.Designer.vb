<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInternetPageSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpOrientation As System.Windows.Forms.GroupBox
    Friend WithEvents rdPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents rdLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents chkPrintBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableShrink As System.Windows.Forms.CheckBox
    Friend WithEvents grpMargins As System.Windows.Forms.GroupBox
    Friend WithEvents nudLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents lblBottom As System.Windows.Forms.Label
    Friend WithEvents grpHeaderFooter As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHeader1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHeader2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHeader3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFooter1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFooter2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFooter3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpOrientation = New System.Windows.Forms.GroupBox()
        Me.rdPortrait = New System.Windows.Forms.RadioButton()
        Me.rdLandscape = New System.Windows.Forms.RadioButton()
        Me.chkPrintBackground = New System.Windows.Forms.CheckBox()
        Me.chkEnableShrink = New System.Windows.Forms.CheckBox()
        Me.grpMargins = New System.Windows.Forms.GroupBox()
        Me.nudLeft = New System.Windows.Forms.NumericUpDown()
        Me.nudRight = New System.Windows.Forms.NumericUpDown()
        Me.nudTop = New System.Windows.Forms.NumericUpDown()
        Me.nudBottom = New System.Windows.Forms.NumericUpDown()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.lblBottom = New System.Windows.Forms.Label()
        Me.grpHeaderFooter = New System.Windows.Forms.GroupBox()
        Me.cmbHeader1 = New System.Windows.Forms.ComboBox()
        Me.cmbHeader2 = New System.Windows.Forms.ComboBox()
        Me.cmbHeader3 = New System.Windows.Forms.ComboBox()
        Me.cmbFooter1 = New System.Windows.Forms.ComboBox()
        Me.cmbFooter2 = New System.Windows.Forms.ComboBox()
        Me.cmbFooter3 = New System.Windows.Forms.ComboBox()
        Me.txtHeader = New System.Windows.Forms.TextBox()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpOrientation.SetBounds(12, 12, 200, 80)
        Me.grpOrientation.Text = "Orientation"
        Me.grpOrientation.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdPortrait, Me.rdLandscape})
        Me.rdPortrait.SetBounds(12, 22, 170, 22)
        Me.rdPortrait.Text = "Portrait"
        Me.rdPortrait.Checked = True
        Me.rdLandscape.SetBounds(12, 46, 170, 22)
        Me.rdLandscape.Text = "Landscape"
        Me.chkPrintBackground.SetBounds(12, 100, 418, 22)
        Me.chkPrintBackground.Text = "Print background colours and images"
        Me.chkEnableShrink.SetBounds(12, 124, 418, 22)
        Me.chkEnableShrink.Text = "Enable Shrink-to-Fit"
        Me.grpMargins.SetBounds(230, 12, 200, 80)
        Me.grpMargins.Text = "Margins (millimetres)"
        Me.grpMargins.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblLeft, Me.nudLeft, Me.lblRight, Me.nudRight, Me.lblTop, Me.nudTop, Me.lblBottom, Me.nudBottom})
        Me.lblLeft.SetBounds(8, 24, 44, 20)
        Me.lblLeft.Text = "Left:"
        Me.nudLeft.SetBounds(52, 22, 46, 22)
        Me.lblRight.SetBounds(102, 24, 44, 20)
        Me.lblRight.Text = "Right:"
        Me.nudRight.SetBounds(146, 22, 46, 22)
        Me.lblTop.SetBounds(8, 52, 44, 20)
        Me.lblTop.Text = "Top:"
        Me.nudTop.SetBounds(52, 50, 46, 22)
        Me.lblBottom.SetBounds(102, 52, 44, 20)
        Me.lblBottom.Text = "Bottom:"
        Me.nudBottom.SetBounds(146, 50, 46, 22)
        Me.grpHeaderFooter.SetBounds(12, 156, 418, 130)
        Me.grpHeaderFooter.Text = "Headers and Footers"
        Me.grpHeaderFooter.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbHeader1, Me.cmbHeader2, Me.cmbHeader3, Me.txtHeader, Me.cmbFooter1, Me.cmbFooter2, Me.cmbFooter3, Me.txtFooter})
        Me.cmbHeader1.SetBounds(12, 22, 126, 22)
        Me.cmbHeader2.SetBounds(144, 22, 126, 22)
        Me.cmbHeader3.SetBounds(276, 22, 126, 22)
        Me.txtHeader.SetBounds(12, 48, 390, 22)
        Me.cmbFooter1.SetBounds(12, 74, 126, 22)
        Me.cmbFooter2.SetBounds(144, 74, 126, 22)
        Me.cmbFooter3.SetBounds(276, 74, 126, 22)
        Me.txtFooter.SetBounds(12, 100, 390, 22)
        For Each cmb As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.cmbHeader1, Me.cmbHeader2, Me.cmbHeader3, Me.cmbFooter1, Me.cmbFooter2, Me.cmbFooter3}
            cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            cmb.Items.AddRange(New Object() {"-Empty-", "Title", "URL", "Page #", "Page # of total pages", "Total pages", "Date in short format", "Date in long format", "Time", "Time in 24-hour format", "-Custom-"})
        Next
        Me.btnOK.SetBounds(274, 296, 75, 26)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(355, 296, 75, 26)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(444, 334)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpOrientation, Me.chkPrintBackground, Me.chkEnableShrink, Me.grpMargins, Me.grpHeaderFooter, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Page Setup"
    End Sub
End Class
