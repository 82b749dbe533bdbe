Imports FenlaNia.TORVATEC.DataAccessLayer
' Tests of the Arabic Outlook simulator and the dialogs both languages share, each on
' a fresh copy of the Arabic database built from its schema and seed.
Public Class OutlookArabicTests
    Implements IDisposable

    Private ReadOnly strDBFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "outlookar-" & Guid.NewGuid.ToString("N") & ".db")

    Public Sub New()
        Dim strData As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(OutlookArabicTests).Assembly.Location), "data")
        objGlobalCandidate = New Candidate With {.CAN_Language = Language.Arabic}
        strGlobalOutlookDNS = strProvider & strDBFile
        IO.File.WriteAllBytes(strDBFile, {})
        DBClass.ExecuteNoneQuery(IO.File.ReadAllText(IO.Path.Combine(strData, "OutlookSchema.sql")) & IO.File.ReadAllText(IO.Path.Combine(strData, "04010105.sql")), strGlobalOutlookDNS)
        strEditCase = ""
        strEntryCase = ""
        intContactID = 0
        intMessageID = 0
        dateAppointment = Today
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            frm.Dispose()
        Next
        Global.FenlaNia.My.MyProject.Forms.frmOutLookMainSimulator = Nothing
        IO.File.Delete(strDBFile)
    End Sub

    Private Shared Function Main() As frmOutLookMainSimulator
        Dim frm As frmOutLookMainSimulator = Global.FenlaNia.My.MyProject.Forms.frmOutLookMainSimulator
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Selects the message with this subject in the main window's list.</summary>
    Private Shared Sub SelectMessage(frm As frmOutLookMainSimulator, strSubject As String)
        For Each itm As ListViewItem In frm.lstViewMessages.Items
            itm.Selected = itm.SubItems(1).Text = strSubject
        Next
        frm.lstViewMessages.Focus()
    End Sub

    ''' <summary>
    ''' Presses a button of the next form with this name once it is shown (a modal dialog blocks
    ''' the test until then).
    ''' </summary>
    Private Shared Sub AnswerNext(strForm As String, action As Action(Of Form))
        FormHelpers.AnswerNext(action, Function(f) f.Name = strForm)
    End Sub

    Private Shared Sub Press(frm As Form, strButton As String)
        CType(frm.Controls.Find(strButton, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function LastCompose() As frmCreateMessageSimulator
        Dim frmLast As frmCreateMessageSimulator = Nothing
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is frmCreateMessageSimulator Then frmLast = CType(frm, frmCreateMessageSimulator)
        Next
        Return frmLast
    End Function

    Private Function Message(ByVal strWhere As String, ByVal ParamArray arrValues() As Object) As DataTable
        Return DBClass.ExecuteSelect("select * from Messages where " & strWhere, strGlobalOutlookDNS, arrValues)
    End Function


    ''' <summary>Answers the next message box with the button of this result.</summary>
    Private Shared Sub AnswerMessageBox(ByVal enmResult As DialogResult)
        FormHelpers.AnswerNext(Of Form)(Sub(f) f.DialogResult = enmResult, Function(f) f.GetType().Name = "MessageBoxForm")
    End Sub

    Private Function Folders(ByVal strName As String) As DataTable
        Return DBClass.ExecuteSelect("select * from OutlookFolders where fld_Name = ?", strGlobalOutlookDNS, strName)
    End Function

    <Fact>
    Public Sub Open_ShowsTheInboxMessages()
        Dim frm = Main()
        Assert.Equal(5, frm.lstViewMessages.Items.Count)
        Assert.Contains("طلب السيرة الذاتية", frm.lstViewMessages.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub Open_MessageMarksItReadAndShowsIt()
        Dim frm = Main()
        SelectMessage(frm, "تقرير الشهر")
        frm.cmnuItemOpenMessage.PerformClick()
        Assert.True(CBool(OutlookDB.GetOneMessage(33).Rows(0)("msgRead")))
        Dim frmOpen = Application.OpenForms.OfType(Of frmOpenMessageSimulator).Single()
        Assert.Equal("asem@pelnevan.org", frmOpen.txtFrom.Text)
    End Sub

    <Fact>
    Public Sub Send_NewMessageGoesToSentItems()
        Main()
        Dim frmNew As New frmCreateMessageSimulator(eMessageState.[New])
        frmNew.Show()
        frmNew.txtTo.Text = "assistant@mail.example"
        frmNew.txtSubject.Text = "موعد"
        frmNew.rtbMessageBody.Text = "صباح الخير"
        frmNew.btnSendEmail.PerformClick()
        Dim tbl = Message("msgTo = ?", "assistant@mail.example")
        Assert.Equal(6, CInt(tbl.Rows(0)("msgFolder")))
        Assert.Equal("صباح الخير", tbl.Rows(0)("msgBody"))
    End Sub

    <Fact>
    Public Sub Spelling_ACheckThatWordCouldNotMakeIsNotReportedComplete()
        Main()
        Dim frmNew As New frmCreateMessageSimulator(eMessageState.[New])
        frmNew.Show()
        frmNew.rtbMessageBody.Text = "صباح الخير"
        ' The Word stand-in cannot add a document, so the check fails at its first step.
        Assert.Null(MessageShownBy(AddressOf frmNew.SpellDicWord))
    End Sub

    <Fact>
    Public Sub Reply_AnswersTheSenderAndMarksTheMessageReplied()
        Dim frm = Main()
        SelectMessage(frm, "طلب السيرة الذاتية")
        Press(frm, "btnReply")
        Dim frmReply = LastCompose()
        Assert.Equal("Re: طلب السيرة الذاتية", frmReply.txtSubject.Text)
        frmReply.rtbMessageBody.Text = "مرفق طيه السيرة الذاتية"
        frmReply.btnSendEmail.PerformClick()
        Assert.True(CBool(OutlookDB.GetOneMessage(34).Rows(0)("msgIsReplayed")))
        Assert.Equal(1, Message("msgTo like ? and msgFolder = 6", "info@solneren.com%").Rows.Count)
    End Sub

    <Fact>
    Public Sub Forward_SendsTheMessageOnAndMarksItForwarded()
        Dim frm = Main()
        SelectMessage(frm, "طلب السيرة الذاتية")
        Press(frm, "btnForward")
        Dim frmForward = LastCompose()
        frmForward.txtTo.Text = "EVVENIX@pelnevan.org"
        frmForward.btnSendEmail.PerformClick()
        Assert.True(CBool(OutlookDB.GetOneMessage(34).Rows(0)("msgIsForwarded")))
        Assert.Contains("طلب السيرة الذاتية", CStr(Message("msgTo = ?", "EVVENIX@pelnevan.org").Rows(0)("msgSubject")))
    End Sub

    <Fact>
    Public Sub Delete_MovesToDeletedItemsAndDeletingThereRemovesIt()
        Dim frm = Main()
        SelectMessage(frm, "جدول الدورات")
        AnswerNext("frmEVVENIXMessage", Sub(f) Press(f, "btnYes"))
        Press(frm, "btnDelete")
        Assert.Equal(7, CInt(OutlookDB.GetOneMessage(30).Rows(0)("msgFolder")))
        frm.FillMessages(7, 0)
        mdlVariables.intMessageFolder = 7
        SelectMessage(frm, "جدول الدورات")
        AnswerNext("frmEVVENIXMessage", Sub(f) Press(f, "btnYes"))
        Press(frm, "btnDelete")
        Assert.Equal(0, Message("msgID = 30").Rows.Count)
    End Sub

    <Fact>
    Public Sub Move_PutsTheSelectedMessageInTheChosenFolder()
        Dim frm = Main()
        SelectMessage(frm, "اجتماع الأسبوع")
        frm.cmnuItemMoveToFolder.PerformClick()
        Dim frmMove = Application.OpenForms.OfType(Of frmEdit).Single()
        frmMove.treeFolders.SelectedNode = FindNode(frmMove.treeFolders.Nodes, Function(n) CInt(n.Tag) = 9)
        frmMove.btnOK.PerformClick()
        Assert.Equal(9, CInt(OutlookDB.GetOneMessage(31).Rows(0)("msgFolder")))
    End Sub

    <Fact>
    Public Sub SaveAs_WritesTheSelectedMessageToTheChosenFile()
        Dim frm = Main()
        SelectMessage(frm, "اجتماع الأسبوع")
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "اجتماع الأسبوع.txt")
        AnswerNextSaveDialog(strFile)
        ' The button is on the File page, which is not shown, so its click is raised.
        Dim btnSaveAs As Control = frm.GetType().GetField("_btnSaveAs", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(btnSaveAs, {EventArgs.Empty})
        Assert.Equal("نذكركم بموعد اجتماع الأسبوع يوم الأحد الساعة العاشرة.", IO.File.ReadAllText(strFile))
    End Sub

    <Fact>
    Public Sub DragOverEmptyTreeSpace_TheNextChosenFolderIsStillListed()
        Dim frm = Main()
        Dim args As New DragEventArgs(New DataObject(DataFormats.StringFormat, "31;"), 0, -5000, -5000, DragDropEffects.Move, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragOver", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.treeViewMailFolders, {args})
        frm.treeViewMailFolders.SelectedNode = FindNode(frm.treeViewMailFolders.Nodes, Function(n) CInt(n.Tag) = 6)
        Assert.Equal(6, mdlVariables.intMessageFolder)
        Assert.Equal(1, frm.lstViewMessages.Items.Count)
    End Sub

    <Fact>
    Public Sub BlockSender_MovesEveryMessageOfTheSenderToJunk()
        Dim frm = Main()
        SelectMessage(frm, "موعد الدورة")
        Using objAnswerer As New MessageAnswerer
            frm.ToolStripcmsHomeCleanJunk1.PerformClick()
        End Using
        Assert.Equal(2, Message("msgFrom = ? and msgFolder = 9", "hala@solneren.com").Rows.Count)
        Assert.Equal(3, frm.lstViewMessages.Items.Count)
    End Sub

    <Fact>
    Public Sub EmptyDeletedItems_RemovesEveryMessageThere()
        Dim frm = Main()
        mdlVariables.intMessageFolder = 7
        frm.FillMessages(7, 0)
        AnswerNext("frmEVVENIXMessage", Sub(f) Press(f, "btnYes"))
        frm.tsMailEmptyItems.PerformClick()
        Assert.Equal(0, Message("msgFolder = 7").Rows.Count)
        Assert.Equal(5, Message("msgFolder = 4").Rows.Count)
    End Sub

    <Fact>
    Public Sub NewAppointment_IsStoredAndOpensAgain()
        Dim frmNew As New frmCreateNewِAppointment(0)
        frmNew.Show()
        frmNew.txtSubject.Text = "مراجعة الخطة"
        frmNew.txtLocation.Text = "القاعة الثانية"
        frmNew.cmbStartTime.Text = "10:00 ص"
        frmNew.btnSaveAndClose.PerformClick()
        Dim tbl = DBClass.ExecuteSelect("select app_ID from Appointments where app_Subject = ?", strGlobalOutlookDNS, "مراجعة الخطة")
        strEditCase = "Edit"
        Dim frmEdit As New frmCreateNewِAppointment(CInt(tbl.Rows(0)(0)))
        Assert.Equal("القاعة الثانية", frmEdit.txtLocation.Text)
        Assert.Equal("10:00 ص", frmEdit.cmbStartTime.Text)
    End Sub

    <Fact>
    Public Sub NewMeeting_IsStoredWithItsAttendees()
        Dim frmNew As New frmCreateNewِMeeting(0)
        frmNew.Show()
        frmNew.txtTo.Text = "asem@pelnevan.org"
        frmNew.txtSubject.Text = "اجتماع التقييم"
        frmNew.btnSendEmail.PerformClick()
        Dim tbl = DBClass.ExecuteSelect("select mee_To from Meetings where mee_Subject = ?", strGlobalOutlookDNS, "اجتماع التقييم")
        Assert.Equal("asem@pelnevan.org", tbl.Rows(0)(0))
    End Sub
    ''' <summary>Names a new folder in the Inbox through the new-folder dialog.</summary>
    Private Shared Sub NewFolderInInbox(ByVal strName As String)
        Using frm As New frmFolder
            ' As the window's New Folder button opens it: on the Inbox, for mail items.
            intNodeID = 4
            frm.cmbFolderContentsType.SelectedIndex = 3
            frm.Show()
            frm.txtFolderName.Text = strName
            frm.btnOK.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub NewFolder_IsCreatedUnderTheChosenFolder()
        NewFolderInInbox("تقارير")
        Assert.Equal(4, CInt(Folders("تقارير").Rows(0)("fld_Parent")))
    End Sub

    <Fact>
    Public Sub NewFolder_RefusesANameTheFolderAlreadyHolds()
        OutlookDB.InsertOutlookFolder("تقارير", 4, False)
        AnswerMessageBox(DialogResult.OK)
        NewFolderInInbox("تقارير")
        Assert.Equal(1, Folders("تقارير").Rows.Count)
    End Sub

    <Fact>
    Public Sub RenameFolder_RenamesAFolderOfTheCandidate()
        OutlookDB.InsertOutlookFolder("تقارير", 4, False)
        Dim frm = Main()
        frm.LoadFolders(False)
        Dim intID As Integer = CInt(Folders("تقارير").Rows(0)("fld_ID"))
        frm.treeViewMailFolders.SelectedNode = FindNode(frm.treeViewMailFolders.Nodes, Function(n) CInt(n.Tag) = intID)
        AnswerNext("frmNewOutlookFolder", Sub(f)
                                               f.Controls.Find("txtFolderName", True)(0).Text = "تقارير 2026"
                                               Press(f, "btnOK")
                                           End Sub)
        frm.cmnuItemRenameFolder.PerformClick()
        Assert.Equal(intID, CInt(Folders("تقارير 2026").Rows(0)("fld_ID")))
    End Sub

    <Fact>
    Public Sub RenameFolder_RefusesOutlooksOwnFolders()
        Dim frm = Main()
        frm.treeViewMailFolders.SelectedNode = FindNode(frm.treeViewMailFolders.Nodes, Function(n) CInt(n.Tag) = 4)
        AnswerNext("frmNewOutlookFolder", Sub(f)
                                               f.Controls.Find("txtFolderName", True)(0).Text = "الوارد"
                                               Press(f, "btnOK")
                                           End Sub)
        AnswerMessageBox(DialogResult.OK)
        frm.cmnuItemRenameFolder.PerformClick()
        Assert.Equal(1, Folders("علبة الوارد").Rows.Count)
        Assert.Equal(0, Folders("الوارد").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteFolder_MovesItToDeletedItems()
        OutlookDB.InsertOutlookFolder("تقارير", 4, False)
        Dim frm = Main()
        frm.LoadFolders(False)
        frm.treeViewMailFolders.SelectedNode = FindNode(frm.treeViewMailFolders.Nodes, Function(n) CInt(n.Tag) = CInt(Folders("تقارير").Rows(0)("fld_ID")))
        AnswerMessageBox(DialogResult.Yes)
        frm.cmnuItemDeleteFolder.PerformClick()
        Assert.Equal(7, CInt(Folders("تقارير").Rows(0)("fld_Parent")))
    End Sub

    <Fact>
    Public Sub NewTask_IsStored()
        Main()
        Dim frmTask As New frmCreateNewTasks(0)
        frmTask.Show()
        frmTask.txtSubject.Text = "تحضير العرض"
        Press(frmTask, "btnSaveAndClose")
        Assert.Equal(1, DBClass.ExecuteSelect("select * from Tasks where Task_Subject = ?", strGlobalOutlookDNS, "تحضير العرض").Rows.Count)
    End Sub

    <Fact>
    Public Sub NewNote_IsStoredWhenItsWindowCloses()
        Main()
        strEditCase = "New"
        Dim frmNote As New frmNotes
        frmNote.Show()
        frmNote.txtNoteText.Text = "شراء الورق"
        frmNote.Close()
        Assert.Equal(1, DBClass.ExecuteSelect("select * from Notes where Note_Text = ?", strGlobalOutlookDNS, "شراء الورق").Rows.Count)
    End Sub
    <Fact>
    Public Sub NotesByDate_ListsTheNoteWrittenYesterdayOnAnArabicWindows()
        Dim frm = Main()
        DBClass.ExecuteNoneQuery("insert into Notes (Note_Text, Note_Date, Note_StrDate) values (?, ?, ?)", strGlobalOutlookDNS, "حجز القاعة", Date.Today.AddDays(-1), "")
        ' The notes' third view (the last seven days, newest first), with the dates of ar-JO (day first).
        InDayFirstCulture(Sub()
                              frm.lstNoteCurrentView.SelectedItems.Clear()
                              frm.lstNoteCurrentView.Items(2).Selected = True
                              Application.DoEvents()
                              Dim uc = frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeNotesListNotes_Ar)().Single()
                              Assert.Contains("حجز القاعة", uc.lstvNotes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
                          End Sub)
    End Sub

    <Fact>
    Public Sub NewContact_IsStoredWithItsEmail()
        Main()
        strEditCase = "New"
        Dim frmContact = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactsSimulator
        frmContact.Show()
        frmContact.txtAllName.Text = "سامي علي حسن"
        frmContact.comCalsification.Text = "سامي علي حسن"
        frmContact.txtEmailAddress.Text = "sami@solneren.com"
        frmContact.txtEmailAddress.Focus()
        frmContact.txtAllName.Focus()
        Press(frmContact, "btnSaveAndClose")
        Dim tbl = DBClass.ExecuteSelect("select cnt_id, cnt_LastName from Contacts where cnt_FirstName = ?", strGlobalOutlookDNS, "سامي")
        Assert.Equal("حسن", tbl.Rows(0)("cnt_LastName"))
        Assert.Equal("sami@solneren.com", DBClass.ExecuteSelect("select eml_Address from ContactEmails where eml_cnt_id = ?", strGlobalOutlookDNS, tbl.Rows(0)("cnt_id")).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub NewContact_AsksBeforeKeepingAnInvalidEmail()
        Main()
        strEditCase = "New"
        Dim frmContact = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactsSimulator
        frmContact.Show()
        frmContact.txtEmailAddress.Text = "sami-at-solneren"
        AnswerMessageBox(DialogResult.No)
        frmContact.txtEmailAddress.Focus()
        frmContact.txtAllName.Focus()
        Assert.Equal(0, frmContact.lstEmails.Items.Count)
    End Sub

    <Fact>
    Public Sub NewGroup_IsStoredInTheChosenFolder()
        Dim frm = Main()
        strEntryCase = ""
        Dim frmGroup = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactGroupSimulator
        frmGroup.Show()
        frmGroup.txtGroupName.Text = "فريق المراجعة"
        Press(frmGroup, "btnSaveAndClose")
        Assert.Equal(1, DBClass.ExecuteSelect("select * from ContactGroups where grp_name = ?", strGlobalOutlookDNS, "فريق المراجعة").Rows.Count)
    End Sub

    <Fact>
    Public Sub EditGroup_MembersRemovedInTwoClicksAllLeaveTheGroup()
        Main()
        strEntryCase = "EditContactGroup"
        intContactID = -1
        Dim frmGroup = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactGroupSimulator
        frmGroup.Show()
        ' The group's two members, removed one at a time.
        For intClick As Integer = 1 To 2
            frmGroup.lstViewMembers.Items(0).Selected = True
            Press(frmGroup, "btnRemoveMember")
        Next
        Press(frmGroup, "btnSaveAndClose")
        Assert.Equal(0, DBClass.ExecuteSelect("select * from Contacts where cnt_grp_id = 1", strGlobalOutlookDNS).Rows.Count)
    End Sub

    ''' <summary>The names on the cards that the People module shows.</summary>
    Private Shared Function Cards(frm As frmOutLookMainSimulator) As List(Of String)
        Application.DoEvents()
        Dim lst As New List(Of String)
        Dim uc = frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeContactDetailButtons)().Single()
        For Each card In uc.tlpUserControlHomeContactDetailButtons_Sub.Controls.OfType(Of TableLayoutPanel)().Single().Controls.OfType(Of UserControlHomeContactDetailButtons2)()
            lst.Add(card.lblHome_Contacts_Details_Info_Header.Text)
        Next
        Return lst
    End Function

    <Fact>
    Public Sub People_GroupShowsItsMembersAndAfterTasksTheSearchBoxFindsTheTypedName()
        Dim frm = Main()
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        ' The group (tag -1) is in the tree under its folder.
        frm.trContactsFolders.SelectedNode = FindNode(frm.trContactsFolders.Nodes, Function(n) CInt(n.Tag) = -1)
        Assert.Equal({"سعيد محمود الخطيب", "عاصم يوسف النجار"}, Cards(frm))
        ' Tasks writes its own placeholder; People lists all contacts again and searches the typed name.
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageTasks
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        Assert.Equal(4, Cards(frm).Count)
        frm.txtSearch.Text = "هالة"
        Assert.Equal({"هالة سمير العلي"}, Cards(frm))
    End Sub

    <Fact>
    Public Sub CreateRule_StoresTheSenderOfTheSelectedMessage()
        Dim frm = Main()
        SelectMessage(frm, "تقرير الشهر")
        Dim frmRule = Global.FenlaNia.My.MyProject.Forms.frmCreateRule
        frmRule.Show()
        frmRule.chkbSenderEmail.Checked = True
        frmRule.chkbAlertWindows.Checked = True
        AnswerNext("frmEVVENIXMessage", Sub(f) Press(f, "btnOK"))
        Press(frmRule, "btnOk")
        Dim tbl = DBClass.ExecuteSelect("select * from Rules", strGlobalOutlookDNS)
        Assert.True(CBool(tbl.Rows(0)("rule_FromSender")))
        Assert.Equal(31, CInt(tbl.Rows(0)("rule_Sender_ID")))
    End Sub
    <Fact>
    Public Sub ContactProperties_OkStoresTheEditedContact()
        strEditCase = "Edit"
        intContactID = 32
        Using frm As New frmProperties
            frm.Show()
            Assert.Equal("هالة", frm.txtFirst.Text)
            frm.txtNickName.Text = "هلا"
            frm.btnOK.PerformClick()
        End Using
        Assert.Equal("هلا", DBClass.ExecuteSelect("select cnt_NickName from Contacts where cnt_id = 32", strGlobalOutlookDNS).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ContactProperties_SetAsDefaultStoresTheFormerDefaultAsItsPlainAddress()
        strEditCase = "Edit"
        intContactID = 32
        Using frm As New frmProperties
            frm.Show()
            frm.tabProperaties.SelectedTab = frm.pagName
            frm.txtEmailAddress.Text = "hala.work@solneren.com"
            frm.btnAdd.PerformClick()
            frm.lstEmails.Items(0).Selected = False
            frm.lstEmails.Items(1).Selected = True
            frm.btnSetAsDefault.PerformClick()
            frm.btnOK.PerformClick()
        End Using
        Dim tbl = DBClass.ExecuteSelect("select eml_Address, eml_Default from ContactEmails where eml_cnt_id = 32 order by eml_id", strGlobalOutlookDNS)
        Assert.Equal({"hala@solneren.com", "hala.work@solneren.com"}, tbl.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Assert.Equal({False, True}, tbl.Rows.Cast(Of DataRow)().Select(Function(r) CBool(r(1))))
    End Sub

    ''' <summary>The exam database and the report table the grading reads and fills.</summary>
    Private Shared Sub PrepareGrading()
        objGlobalExam = New Exam(0, "") With {.EXAM_PARTS_NO = 1}
        objGlobalCandidate.Can_Mark = 0
        If tblGlobalQuestionReport.Columns.Count = 0 Then
            For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
                tblGlobalQuestionReport.Columns.Add(strColumn, GetType(String))
            Next
        End If
        tblGlobalQuestionReport.Rows.Clear()
    End Sub

    ''' <summary>Grades part 45 on the database as it stands and returns the part's mark.</summary>
    Private Function GradePart45() As Integer
        PrepareGrading()
        Main()
        Call New Part_45().CorrectPart(45)
        Return objGlobalCandidate.Can_Part_Mark
    End Function

    <Fact>
    Public Sub Part45_OpensTheArabicWindowOnItsDatabaseAndGradingClosesIt()
        IO.File.Copy(strDBFile, IO.Path.Combine(IO.Path.GetTempPath(), "04010105.accdb"), True)
        Dim part As New Part_45
        part.StartPart(45)
        Dim frm As frmOutLookMainSimulator = Global.FenlaNia.My.MyProject.Forms.frmOutLookMainSimulator
        Assert.Equal(5, frm.lstViewMessages.Items.Count)
        PrepareGrading()
        part.CorrectPart(45)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmOutLookMainSimulator)
        ' The task not done: no mark, and the part's six sub-questions reported.
        Assert.Equal(0, objGlobalCandidate.Can_Part_Mark)
        Assert.Equal(6, tblGlobalQuestionReport.Rows.Count)
    End Sub

    <Fact>
    Public Sub Part45_GivesFullMarksWhenTheTaskIsDone()
        strArabicFolderPath = "C:\Exam"
        OutlookDB.ReadMsg(33)
        OutlookDB.ReadMsg(35)
        intMessageID = 34
        OutlookDB.ReplayMsg(34, "info@solneren.com", "", 6, "تحية وبعد، استلمت رسالتكم مع الشكر، مرفق طيه السيرة الذاتية للأستاذ سعيد وشكرا.", "Re: طلب السيرة الذاتية", False, "Black")
        OutlookDB.ForwardMsg(34, "EVVENIX@pelnevan.org", "", 6, "", "Fw: طلب السيرة الذاتية", False, "Black")
        OutlookDB.ForwardMsg(-1, "assistant@mail.example", "C:\Exam\المجمع العربي.docx;", 6, "صباح الخير، أرجو الرد على الأستاذ عاصم بالسرعة الممكنة.", "عاصم", False, "Black")
        Assert.Equal(100, GradePart45())
        Assert.Equal("True", CStr(tblGlobalQuestionReport.Rows(0)("rep_answer")))
    End Sub
End Class
