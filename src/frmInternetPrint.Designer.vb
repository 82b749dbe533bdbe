<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInternetPrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpRange As System.Windows.Forms.GroupBox
    Friend WithEvents rdAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdSelection As System.Windows.Forms.RadioButton
    Friend WithEvents rdPages As System.Windows.Forms.RadioButton
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents nudCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkCollate As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkLinkedDocuments As System.Windows.Forms.CheckBox
    Friend WithEvents chkTableOfLinks As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpRange = New System.Windows.Forms.GroupBox()
        Me.rdAll = New System.Windows.Forms.RadioButton()
        Me.rdSelection = New System.Windows.Forms.RadioButton()
        Me.rdPages = New System.Windows.Forms.RadioButton()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.lblCopies = New System.Windows.Forms.Label()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.chkCollate = New System.Windows.Forms.CheckBox()
        Me.chkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.chkLinkedDocuments = New System.Windows.Forms.CheckBox()
        Me.chkTableOfLinks = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpRange.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdAll, Me.rdSelection, Me.rdPages, Me.txtPages})
        Me.grpRange.SetBounds(12, 12, 220, 120)
        Me.grpRange.Text = "Page Range"
        Me.rdAll.SetBounds(12, 22, 190, 22)
        Me.rdAll.Text = "All"
        Me.rdAll.Checked = True
        Me.rdSelection.SetBounds(12, 46, 190, 22)
        Me.rdSelection.Text = "Selection"
        Me.rdPages.SetBounds(12, 70, 80, 22)
        Me.rdPages.Text = "Pages:"
        Me.txtPages.SetBounds(96, 70, 110, 22)
        Me.txtPages.Text = "1"
        Me.lblCopies.SetBounds(250, 22, 120, 20)
        Me.lblCopies.Text = "Number of copies:"
        Me.nudCopies.SetBounds(376, 20, 60, 22)
        Me.nudCopies.Minimum = 1
        Me.nudCopies.Maximum = 999
        Me.chkCollate.SetBounds(250, 52, 190, 22)
        Me.chkCollate.Text = "Collate"
        Me.chkPrintToFile.SetBounds(250, 78, 190, 22)
        Me.chkPrintToFile.Text = "Print to file"
        Me.chkLinkedDocuments.SetBounds(12, 142, 300, 22)
        Me.chkLinkedDocuments.Text = "Print all linked documents"
        Me.chkTableOfLinks.SetBounds(12, 166, 300, 22)
        Me.chkTableOfLinks.Text = "Print table of links"
        Me.btnPrint.SetBounds(280, 200, 75, 26)
        Me.btnPrint.Text = "Print"
        Me.btnCancel.SetBounds(362, 200, 75, 26)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnPrint
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(452, 238)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpRange, Me.lblCopies, Me.nudCopies, Me.chkCollate, Me.chkPrintToFile, Me.chkLinkedDocuments, Me.chkTableOfLinks, Me.btnPrint, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print"
    End Sub
End Class
