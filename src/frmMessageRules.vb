''' <summary>
''' Rules and Alerts: lists the rules stored in the Outlook database, one line each (its
''' conditions, then its actions), and creates a new rule through the rule wizard.
''' </summary>
Public Class frmMessageRules
    Inherits OutlookDialogForm

    Friend lstRules As New ListBox
    Friend WithEvents btnNewRule As New Button

    Public Sub New()
        MyBase.New("القواعد والتنبيهات", "Rules and Alerts", New Size(560, 280))
        lstRules.HorizontalScrollbar = True
        btnNewRule.AutoSize = True
        btnNewRule.Text = Tr("قاعدة جديدة...", "New Rule...")
        Dim pnlRuleButtons As New FlowLayoutPanel
        pnlRuleButtons.Controls.Add(btnNewRule)
        AddRow("", "", pnlRuleButtons, 36)
        AddRow("قواعد البريد الإلكتروني", "E-mail Rules", lstRules, 180)
    End Sub

    ' Rules are also made from the Rules menu, so the list is read each time the dialog shows.
    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible Then LoadRules()
    End Sub

    Private Sub LoadRules()
        lstRules.Items.Clear()
        For Each row As DataRow In OutlookDB.getRules().Rows
            Dim lstConditions As New List(Of String)
            If CBool(row("rule_FromSender")) Then lstConditions.Add(Tr("من ", "from ") & ContactName(CInt(row("rule_Sender_ID"))))
            If CBool(row("rule_CheckSubject")) Then lstConditions.Add(Tr("الموضوع يحتوي على """, "subject contains """) & CStr(row("rule_Subject")) & """")
            If CBool(row("rule_CheckSentTo")) Then lstConditions.Add(Tr("مرسلة إلى ", "sent to ") & ContactName(CInt(row("rule_SentTo_ID"))))
            Dim lstActions As New List(Of String)
            If CBool(row("rule_Alert")) Then lstActions.Add(Tr("عرض تنبيه", "display an alert"))
            If CBool(row("rule_Sound")) Then lstActions.Add(Tr("تشغيل صوت", "play a sound"))
            If CBool(row("rule_Move")) Then
                Dim tblFolder As DataTable = OutlookDB.GetOutFolders(CInt(row("rule_Folder_ID")))
                lstActions.Add(Tr("نقل إلى ", "move to ") & If(CInt(row("rule_Folder_ID")) > 0 AndAlso tblFolder.Rows.Count > 0, CStr(tblFolder.Rows(0)("fld_Name")), ""))
            End If
            lstRules.Items.Add(String.Join(Tr("، ", ", "), lstConditions) & ": " & String.Join(Tr("، ", ", "), lstActions))
        Next
    End Sub

    ''' <summary>The name as the rule wizard shows it, "Sample User" for a sender that is no contact.</summary>
    Private Function ContactName(ByVal intContactID As Integer) As String
        Dim tblContact As DataTable = OutlookDB.GetContactByID(intContactID)
        If tblContact.Rows.Count <> 1 Then Return "Sample User"
        Return tblContact.Rows(0)("cnt_FirstName") & " " & tblContact.Rows(0)("cnt_middleName") & " " & tblContact.Rows(0)("cnt_LastName")
    End Function

    Private Sub btnNewRule_Click(sender As Object, e As EventArgs) Handles btnNewRule.Click
        frmCreateRule.ShowDialog()
        frmCreateRule.Dispose()
        LoadRules()
    End Sub
End Class
