''' <summary>
''' The Print dialog of the Outlook windows: printer, print style and number of copies.
''' </summary>
Public Class frmOutlookPrint
    Inherits OutlookDialogForm

    Friend cmbPrinter As New ComboBox
    Friend cmbStyle As New ComboBox
    Friend nudCopies As New NumericUpDown

    Public Sub New()
        MyBase.New("طباعة", "Print", New Size(400, 170))
        cmbPrinter.DropDownStyle = ComboBoxStyle.DropDownList
        cmbStyle.DropDownStyle = ComboBoxStyle.DropDownList
        nudCopies.Minimum = 1
        nudCopies.Maximum = 99
        nudCopies.Value = 1
        For Each strPrinter As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbPrinter.Items.Add(strPrinter)
        Next
        If cmbPrinter.Items.Count > 0 Then cmbPrinter.SelectedIndex = 0
        cmbStyle.Items.AddRange({Tr("نمط الجدول", "Table Style"), Tr("نمط المذكرة", "Memo Style")})
        cmbStyle.SelectedIndex = 1
        AddRow("الطابعة:", "Printer:", cmbPrinter)
        AddRow("نمط الطباعة:", "Print style:", cmbStyle)
        AddRow("عدد النسخ:", "Number of copies:", nudCopies)
        btnOk.Text = Tr("طباعة", "Print")
    End Sub
End Class
