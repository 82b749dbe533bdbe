''' <summary>
''' Advanced Find: the messages of the shown folder (intMessageFolder) whose subject, sender or
''' body contains the words; double-click opens one.
''' </summary>
Public Class frmFindMessage
    Inherits OutlookDialogForm

    Private txtWords As New TextBox
    Private WithEvents btnFindNow As New Button
    Private WithEvents lstResults As New ListView

    Public Sub New()
        MyBase.New("بحث متقدم", "Advanced Find", New Size(560, 360))
        lstResults.View = View.Details
        lstResults.FullRowSelect = True
        btnFindNow.Text = Tr("بحث الآن", "Find Now")
        AddRow("البحث عن الكلمات:", "Search for the word(s):", txtWords)
        AddRow("", "", btnFindNow)
        lstResults.Columns.Add(Tr("من", "From"), 160)
        lstResults.Columns.Add(Tr("الموضوع", "Subject"), 300)
        AddRow("النتائج:", "Results:", lstResults, 220)
        btnOk.Visible = False
        btnCancel.Text = Tr("إغلاق", "Close")
        Me.AcceptButton = btnFindNow
    End Sub

    Private Sub btnFindNow_Click(sender As Object, e As EventArgs) Handles btnFindNow.Click
        Dim strWords As String = txtWords.Text.Trim.ToLower
        lstResults.Items.Clear()
        For Each row As DataRow In OutlookDB.getMessages(intMessageFolder).Rows
            Dim strText As String = (CheckNullToStr(row("msgFrom")) & " " & CheckNullToStr(row("msgSubject")) & " " & CheckNullToStr(row("msgBody"))).ToLower
            If strWords = "" OrElse strText.Contains(strWords) Then
                Dim itm As ListViewItem = lstResults.Items.Add(CheckNullToStr(row("msgFrom")))
                itm.SubItems.Add(CheckNullToStr(row("msgSubject")))
                itm.Tag = CInt(row("msgID"))
            End If
        Next
    End Sub

    Private Sub lstResults_DoubleClick(sender As Object, e As EventArgs) Handles lstResults.DoubleClick
        If lstResults.SelectedItems.Count = 0 Then Exit Sub
        Dim intMsgID As Integer = CInt(lstResults.SelectedItems(0).Tag)
        OutlookDB.ReadMsg(intMsgID)
        If bolArabic Then
            Dim frmMessage As New frmOpenMessageSimulator(intMessageFolder, intMsgID)
        Else
            ' The English viewer is looked up by name, so this shared dialog builds without it.
            Activator.CreateInstance(Type.GetType(GetType(frmFindMessage).Namespace & ".frmOpenMessageSimulator_En"), intMessageFolder, intMsgID)
        End If
    End Sub
End Class
