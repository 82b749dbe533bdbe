''' <summary>
''' Check Full Name: the parts of the name (title, first, middle, last, suffix) of the contact
''' open in the contact editor. OK writes them back and rebuilds the editor's full name.
''' </summary>
Public Class frmCreateContactsName
    Inherits Form

    ' The editor fields each box stands for, in display order.
    Private ReadOnly arrFields As String() = {"txtTitle", "txtFirst", "txtMiddle", "txtLast", "txtSubSequent"}
    Private arrBoxes(4) As TextBox
    Private objEditor As Form
    Private WithEvents btnOk As New Button
    Private WithEvents btnCancel As New Button

    Public Sub New()
        btnOk.Size = New Size(80, 25)
        btnCancel.Size = New Size(80, 25)
        btnCancel.DialogResult = DialogResult.Cancel
        Dim bolArabic As Boolean = objGlobalCandidate Is Nothing OrElse objGlobalCandidate.CAN_Language = Language.Arabic
        Dim arrLabels As String() = If(bolArabic, {"اللقب:", "الاسم الأول:", "الاسم الأوسط:", "اسم العائلة:", "اللاحقة:"},
                                                  {"Title:", "First:", "Middle:", "Last:", "Suffix:"})
        Me.Text = If(bolArabic, "التحقق من الاسم الكامل", "Check Full Name")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(360, 230)
        Me.RightToLeft = If(bolArabic, RightToLeft.Yes, RightToLeft.No)
        Me.RightToLeftLayout = bolArabic
        Dim tlpName As New TableLayoutPanel
        tlpName.Dock = DockStyle.Fill
        tlpName.ColumnCount = 2
        tlpName.RowCount = 6
        tlpName.Padding = New Padding(10)
        tlpName.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100))
        tlpName.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        For i = 0 To 4
            arrBoxes(i) = New TextBox
            arrBoxes(i).Dock = DockStyle.Fill
            Dim lblName As New Label
            lblName.Text = arrLabels(i)
            lblName.AutoSize = True
            lblName.Anchor = AnchorStyles.Left Or AnchorStyles.Right
            tlpName.Controls.Add(lblName, 0, i)
            tlpName.Controls.Add(arrBoxes(i), 1, i)
        Next
        btnOk.Text = If(bolArabic, "موافق", "OK")
        btnCancel.Text = If(bolArabic, "إلغاء الأمر", "Cancel")
        Dim pnlButtons As New FlowLayoutPanel
        pnlButtons.Dock = DockStyle.Fill
        pnlButtons.FlowDirection = FlowDirection.RightToLeft
        pnlButtons.Controls.AddRange({btnCancel, btnOk})
        tlpName.Controls.Add(pnlButtons, 0, 5)
        tlpName.SetColumnSpan(pnlButtons, 2)
        Me.Controls.Add(tlpName)
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel
    End Sub

    ''' <summary>The contact editor is the last open form that has the name fields.</summary>
    Private Sub frmCreateContactsName_Load(sender As Object, e As EventArgs) Handles Me.Load
        objEditor = Nothing
        For Each frm As Form In Application.OpenForms
            If frm IsNot Me AndAlso frm.Controls.Find("txtAllName", True).Length > 0 Then objEditor = frm
        Next
        For i = 0 To 4
            arrBoxes(i).Text = If(objEditor Is Nothing, "", EditorBox(arrFields(i)).Text)
        Next
    End Sub

    Private Function EditorBox(ByVal strName As String) As Control
        Return objEditor.Controls.Find(strName, True)(0)
    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If objEditor IsNot Nothing Then
            Dim strFull As String = ""
            For i = 0 To 4
                EditorBox(arrFields(i)).Text = arrBoxes(i).Text.Trim
                If arrBoxes(i).Text.Trim <> "" Then strFull &= arrBoxes(i).Text.Trim & " "
            Next
            EditorBox("txtAllName").Text = strFull.Trim
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
