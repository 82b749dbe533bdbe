''' <summary>
''' The program's message box: the text, an icon and the buttons, right to left for Arabic
''' candidates, placed as the caller asks. Returns the button the candidate pressed.
''' </summary>
Public Class EVVENIXMessage
    Public Shared Function Show(ByVal strText As String, ByVal enmButtons As MessageBoxButtons, ByVal enmIcon As MessageBoxIcon, ByVal enmStartPosition As FormStartPosition, Optional ByVal bolTopMost As Boolean = False) As DialogResult
        Return ShowMessage(strText, My.Application.Info.Title, enmButtons, enmIcon, enmStartPosition, bolTopMost)
    End Function

    ''' <summary>
    ''' With a caption: the buttons and the icon are taken by their numbers (MessageBoxButtons and
    ''' MessageBoxIcon values), as the Outlook windows pass them.
    ''' </summary>
    Public Shared Function Show(ByVal strText As String, ByVal strCaption As String, ByVal intButtons As Integer, ByVal intIcon As Integer, ByVal bolTopMost As Boolean) As DialogResult
        Return ShowMessage(strText, strCaption, intButtons, intIcon, FormStartPosition.CenterScreen, bolTopMost)
    End Function

    Private Shared Function ShowMessage(ByVal strText As String, ByVal strCaption As String, ByVal enmButtons As MessageBoxButtons, ByVal enmIcon As MessageBoxIcon, ByVal enmStartPosition As FormStartPosition, ByVal bolTopMost As Boolean) As DialogResult
        Dim bolArabic As Boolean = If(objGlobalCandidate Is Nothing, LanguageID = Language.Arabic, objGlobalCandidate.CAN_Language = Language.Arabic)
        Using frm As New Form
            frm.Name = "frmEVVENIXMessage"
            frm.Text = strCaption
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.MinimizeBox = False
            frm.MaximizeBox = False
            frm.ShowInTaskbar = False
            frm.TopMost = bolTopMost
            frm.StartPosition = If(enmStartPosition = FormStartPosition.CenterParent AndAlso Form.ActiveForm Is Nothing, FormStartPosition.CenterScreen, enmStartPosition)
            frm.RightToLeft = If(bolArabic, RightToLeft.Yes, RightToLeft.No)
            frm.RightToLeftLayout = bolArabic
            frm.AutoSize = True
            frm.AutoSizeMode = AutoSizeMode.GrowAndShrink
            frm.Padding = New Padding(12)

            Dim pnlLayout As New TableLayoutPanel
            pnlLayout.AutoSize = True
            pnlLayout.ColumnCount = 2
            pnlLayout.RowCount = 2
            Dim imgIcon As Icon = GetIcon(enmIcon)
            If Not imgIcon Is Nothing Then
                Dim picIcon As New PictureBox
                picIcon.Image = imgIcon.ToBitmap
                picIcon.Size = New Size(36, 36)
                picIcon.SizeMode = PictureBoxSizeMode.CenterImage
                pnlLayout.Controls.Add(picIcon, 0, 0)
            End If
            Dim lblText As New Label
            lblText.Name = "lblText"
            lblText.Text = strText
            lblText.AutoSize = True
            lblText.MaximumSize = New Size(420, 0)
            lblText.Margin = New Padding(8, 10, 8, 16)
            pnlLayout.Controls.Add(lblText, 1, 0)

            Dim pnlButtons As New FlowLayoutPanel
            pnlButtons.AutoSize = True
            pnlButtons.FlowDirection = FlowDirection.RightToLeft
            pnlButtons.Dock = DockStyle.Fill
            Dim arrResults() As DialogResult = GetResults(enmButtons)
            For intIndex As Integer = arrResults.Length - 1 To 0 Step -1
                Dim btn As New Button
                btn.Name = "btn" & arrResults(intIndex).ToString
                btn.Text = GetButtonText(arrResults(intIndex), bolArabic)
                btn.DialogResult = arrResults(intIndex)
                btn.Size = New Size(80, 26)
                pnlButtons.Controls.Add(btn)
                ' The first button takes the focus, as in a message box.
                btn.TabIndex = intIndex
                If intIndex = 0 Then frm.AcceptButton = btn
            Next
            pnlLayout.Controls.Add(pnlButtons, 0, 1)
            pnlLayout.SetColumnSpan(pnlButtons, 2)
            frm.Controls.Add(pnlLayout)
            Return frm.ShowDialog()
        End Using
    End Function

    Private Shared Function GetIcon(ByVal enmIcon As MessageBoxIcon) As Icon
        Select Case enmIcon
            Case MessageBoxIcon.Error
                Return SystemIcons.Error
            Case MessageBoxIcon.Question
                Return SystemIcons.Question
            Case MessageBoxIcon.Exclamation
                Return SystemIcons.Exclamation
            Case MessageBoxIcon.Information
                Return SystemIcons.Information
        End Select
        Return Nothing
    End Function

    Private Shared Function GetResults(ByVal enmButtons As MessageBoxButtons) As DialogResult()
        Select Case enmButtons
            Case MessageBoxButtons.OKCancel
                Return {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo
                Return {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.YesNoCancel
                Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.RetryCancel
                Return {DialogResult.Retry, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore
                Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
        End Select
        Return {DialogResult.OK}
    End Function

    Private Shared Function GetButtonText(ByVal enmResult As DialogResult, ByVal bolArabic As Boolean) As String
        If Not bolArabic Then Return enmResult.ToString
        Select Case enmResult
            Case DialogResult.OK
                Return "موافق"
            Case DialogResult.Yes
                Return "نعم"
            Case DialogResult.No
                Return "لا"
            Case DialogResult.Cancel
                Return "إلغاء"
            Case DialogResult.Retry
                Return "إعادة"
            Case DialogResult.Abort
                Return "إيقاف"
        End Select
        Return "تجاهل"
    End Function
End Class
