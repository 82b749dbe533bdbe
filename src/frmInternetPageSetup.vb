''' <summary>
''' The browser's page setup: orientation, margins, background, shrink-to-fit and the header and
''' footer, read from and stored in the PageSetup row. The drop-downs follow
''' InternetDB.GetExplorerHeaderFooter.
''' </summary>
Public Class frmInternetPageSetup

    Private Sub frmInternetPageSetup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim tbl As DataTable = InternetDB.GetPageSetup()
        If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = tbl.Rows(0)
        rdLandscape.Checked = row("pagHorizantal")
        nudTop.Value = CheckNull(row("pagTopMargins"))
        nudBottom.Value = CheckNull(row("pagButtomMargins"))
        nudRight.Value = CheckNull(row("pagRightMargins"))
        nudLeft.Value = CheckNull(row("pagLeftMargins"))
        chkPrintBackground.Checked = row("pagPrintBackground")
        chkEnableShrink.Checked = row("pagEnableShrink")
        cmbHeader1.SelectedIndex = CheckNull(row("pagHeader1"))
        cmbHeader2.SelectedIndex = CheckNull(row("pagHeader2"))
        cmbHeader3.SelectedIndex = CheckNull(row("pagHeader3"))
        cmbFooter1.SelectedIndex = CheckNull(row("pagTail1"))
        cmbFooter2.SelectedIndex = CheckNull(row("pagTail2"))
        cmbFooter3.SelectedIndex = CheckNull(row("pagTail3"))
        txtHeader.Text = CheckNullToStr(row("pagHeader"))
        txtFooter.Text = CheckNullToStr(row("pagTail"))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        InternetDB.SetPageSetup(txtHeader.Text, txtFooter.Text, rdLandscape.Checked, nudTop.Value, nudBottom.Value, nudRight.Value, nudLeft.Value, _
                                chkPrintBackground.Checked, chkEnableShrink.Checked, cmbHeader1.SelectedIndex, cmbHeader2.SelectedIndex, _
                                cmbHeader3.SelectedIndex, cmbFooter1.SelectedIndex, cmbFooter2.SelectedIndex, cmbFooter3.SelectedIndex)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
