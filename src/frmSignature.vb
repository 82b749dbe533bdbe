''' <summary>
''' Signatures and Stationery: the signature text and the account and defaults it is stored
''' with. New and Rename open frmSignatureName, which stores the values of this form.
''' </summary>
Public Class frmSignature
    Inherits OutlookDialogForm

    Friend WithEvents lstSignatures As New ListBox
    Friend WithEvents btnNew As New Button
    Friend WithEvents btnRename As New Button
    Friend txtSigtxt As New TextBox
    Friend cmbMailACount As New ComboBox
    Friend cmbNewMessages As New ComboBox
    Friend cmbRepliesAndForwards As New ComboBox
    ' The signature names offered as defaults; "(none)" first.
    Private tblDefaults As New DataTable

    Public Sub New()
        MyBase.New("التوقيعات والورق الخاص", "Signatures and Stationery", New Size(520, 380))
        txtSigtxt.Multiline = True
        txtSigtxt.ScrollBars = ScrollBars.Vertical
        cmbMailACount.DropDownStyle = ComboBoxStyle.DropDownList
        cmbNewMessages.DropDownStyle = ComboBoxStyle.DropDownList
        cmbRepliesAndForwards.DropDownStyle = ComboBoxStyle.DropDownList
        btnNew.Text = Tr("جديد", "New")
        btnRename.Text = Tr("إعادة تسمية", "Rename")
        Dim pnlSignButtons As New FlowLayoutPanel
        pnlSignButtons.Controls.AddRange({btnNew, btnRename})
        AddRow("تحديد توقيع لتحريره:", "Select signature to edit:", lstSignatures, 90)
        AddRow("", "", pnlSignButtons, 34)
        AddRow("تحرير التوقيع:", "Edit signature:", txtSigtxt, 90)
        cmbMailACount.Items.Add(Tr("حساب البريد الإلكتروني", "E-mail account"))
        cmbMailACount.SelectedIndex = 0
        AddRow("حساب البريد الإلكتروني:", "E-mail account:", cmbMailACount)
        tblDefaults.Columns.Add("SigName")
        tblDefaults.Rows.Add(Tr("(بلا)", "(none)"))
        For Each row As DataRow In OutlookDB.getSignatures().Rows
            lstSignatures.Items.Add(CStr(row("Sig_Name")))
            tblDefaults.Rows.Add(CStr(row("Sig_Name")))
        Next
        For Each cmb In {cmbNewMessages, cmbRepliesAndForwards}
            cmb.DataSource = New DataView(tblDefaults)
            cmb.DisplayMember = "SigName"
            cmb.ValueMember = "SigName"
        Next
        AddRow("الرسائل الجديدة:", "New messages:", cmbNewMessages)
        AddRow("الردود/إعادة التوجيه:", "Replies/forwards:", cmbRepliesAndForwards)
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        OpenSignatureName("New", "")
    End Sub

    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        If lstSignatures.SelectedItem Is Nothing Then Exit Sub
        Dim strName As String = CStr(lstSignatures.SelectedItem)
        Dim tblSign As DataTable = OutlookDB.getSignatureDetailsBySignatureName(strName)
        If tblSign.Rows.Count = 0 Then Exit Sub
        frmSignatureName.SignatureID = CInt(tblSign.Rows(0)("Sig_ID"))
        OpenSignatureName("Rename", strName)
    End Sub

    ''' <summary>
    ''' Shows the name dialog and lists the name it stored, if the store has it.
    ''' </summary>
    Private Sub OpenSignatureName(ByVal strOp As String, ByVal strOldName As String)
        frmSignatureName.StrOp = strOp
        frmSignatureName.SignatureName = strOldName
        frmSignatureName.ShowDialog()
        Dim strName As String = frmSignatureName.txtSignatureName.Text.Trim
        frmSignatureName.Dispose()
        If strName = "" OrElse OutlookDB.getSignatureDetailsBySignatureName(strName).Rows.Count = 0 Then Exit Sub
        ' A change of the bound list clears the combos' choice under Mono, so it is put back after.
        Dim arrCombos() As ComboBox = {cmbNewMessages, cmbRepliesAndForwards}
        Dim arrDefaults() As Object = {cmbNewMessages.SelectedValue, cmbRepliesAndForwards.SelectedValue}
        If strOldName <> "" Then
            lstSignatures.Items.Remove(strOldName)
            For Each row As DataRow In tblDefaults.Rows
                If CStr(row("SigName")) = strOldName Then row("SigName") = strName
            Next
        End If
        If Not lstSignatures.Items.Contains(strName) Then
            lstSignatures.Items.Add(strName)
            If strOldName = "" Then tblDefaults.Rows.Add(strName)
        End If
        lstSignatures.SelectedItem = strName
        For i As Integer = 0 To 1
            arrCombos(i).SelectedIndex = -1
            arrCombos(i).SelectedValue = If(strOldName <> "" AndAlso strOldName.Equals(arrDefaults(i)), strName, arrDefaults(i))
        Next
    End Sub
End Class
