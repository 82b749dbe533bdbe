''' <summary>
''' The frame of the small Outlook dialogs written in code: fixed dialog in the candidate's
''' language and direction, a body table and an OK / Cancel row at the bottom.
''' </summary>
Public Class OutlookDialogForm
    Inherits Form

    Protected ReadOnly bolArabic As Boolean = objGlobalCandidate Is Nothing OrElse objGlobalCandidate.CAN_Language = Language.Arabic
    Protected tlpBody As New TableLayoutPanel
    Protected WithEvents btnOk As New Button
    Protected WithEvents btnCancel As New Button
    Protected pnlButtons As New FlowLayoutPanel

    Protected Sub New(ByVal strTitleAr As String, ByVal strTitleEn As String, ByVal szClient As Size)
        Me.Text = Tr(strTitleAr, strTitleEn)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = szClient
        Me.RightToLeft = If(bolArabic, RightToLeft.Yes, RightToLeft.No)
        Me.RightToLeftLayout = bolArabic
        tlpBody.Dock = DockStyle.Fill
        tlpBody.ColumnCount = 2
        tlpBody.Padding = New Padding(10)
        btnOk.Size = New Size(85, 25)
        btnCancel.Size = New Size(85, 25)
        btnCancel.DialogResult = DialogResult.Cancel
        pnlButtons.Dock = DockStyle.Bottom
        pnlButtons.Height = 38
        pnlButtons.FlowDirection = FlowDirection.RightToLeft
        pnlButtons.Padding = New Padding(6)
        btnOk.Text = Tr("موافق", "OK")
        btnCancel.Text = Tr("إلغاء الأمر", "Cancel")
        pnlButtons.Controls.AddRange({btnCancel, btnOk})
        tlpBody.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 120))
        tlpBody.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Me.Controls.Add(tlpBody)
        Me.Controls.Add(pnlButtons)
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel
    End Sub

    Protected Function Tr(ByVal strArabic As String, ByVal strEnglish As String) As String
        Return If(bolArabic, strArabic, strEnglish)
    End Function

    ''' <summary>Adds a row of the body: a label and the control beside it.</summary>
    Protected Sub AddRow(ByVal strLabelAr As String, ByVal strLabelEn As String, ByVal ctl As Control, Optional ByVal intHeight As Integer = 30)
        Dim intRow As Integer = tlpBody.RowStyles.Count
        tlpBody.RowStyles.Add(New RowStyle(SizeType.Absolute, intHeight))
        Dim lblRow As New Label
        lblRow.Text = Tr(strLabelAr, strLabelEn)
        lblRow.AutoSize = True
        lblRow.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        tlpBody.Controls.Add(lblRow, 0, intRow)
        ctl.Dock = DockStyle.Fill
        tlpBody.Controls.Add(ctl, 1, intRow)
    End Sub

    Protected Overridable Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
