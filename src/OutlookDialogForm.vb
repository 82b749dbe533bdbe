''' <summary>
''' The frame of the small Outlook dialogs written in code: fixed dialog in the candidate's
''' language and direction, a body table and an OK / Cancel row at the bottom.
''' </summary>
Public Class OutlookDialogForm
    Inherits Form

    Protected ReadOnly bolArabic As Boolean = objGlobalCandidate Is Nothing OrElse objGlobalCandidate.CAN_Language = Language.Arabic
    Protected tlpBody As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(10)}
    Protected WithEvents btnOk As New Button With {.Size = New Size(85, 25)}
    Protected WithEvents btnCancel As New Button With {.Size = New Size(85, 25), .DialogResult = DialogResult.Cancel}
    Protected pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(6)}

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
        tlpBody.Controls.Add(New Label With {.Text = Tr(strLabelAr, strLabelEn), .AutoSize = True, .Anchor = AnchorStyles.Left Or AnchorStyles.Right}, 0, intRow)
        ctl.Dock = DockStyle.Fill
        tlpBody.Controls.Add(ctl, 1, intRow)
    End Sub

    Protected Overridable Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
