''' <summary>
''' The browser's print dialog. Printing stores the job in PrintedPages against the history row of
''' the page (InternetMain11.intPageID), with the header and footer of the page setup.
''' </summary>
Public Class frmInternetPrint

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Dim strHeader As String = "", strFooter As String = ""
        Dim bolHorizental As Boolean
        Dim tblPageSetup As DataTable = InternetDB.GetPageSetup()
        If tblPageSetup IsNot Nothing AndAlso tblPageSetup.Rows.Count > 0 Then
            strHeader = CheckNullToStr(tblPageSetup.Rows(0)("pagHeader"))
            strFooter = CheckNullToStr(tblPageSetup.Rows(0)("pagTail"))
            bolHorizental = tblPageSetup.Rows(0)("pagHorizantal")
        End If
        Dim intRange As GetPrintedTypes = GetPrintedTypes.All
        If rdPages.Checked Then intRange = GetPrintedTypes.Pages
        If rdSelection.Checked Then intRange = GetPrintedTypes.Selection
        InternetDB.PrintPage(strHeader, strFooter, InternetMain11.intPageID, bolHorizental, nudCopies.Value, chkPrintToFile.Checked, _
                             intRange, txtPages.Text, chkLinkedDocuments.Checked, chkTableOfLinks.Checked, chkCollate.Checked)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
