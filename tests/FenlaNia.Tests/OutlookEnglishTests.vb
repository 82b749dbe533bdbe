' Tests of the English Outlook simulator (the _En forms) and of its
' grading by Part_120, on a fresh English Outlook database for each test.
Public Class OutlookEnglishTests
    Implements IDisposable

    Private ReadOnly strDatabase As String = IO.Path.GetTempPath() & "04000102.accdb"

    Public Sub New()
        ' The part's database as its exam file unpacks it: the schema and the English seed.
        IO.File.WriteAllBytes(strDatabase, New Byte() {})
        For Each strFile As String In {"OutlookSchema.sql", "04000102.sql"}
            Dim strSql As String = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(OutlookEnglishTests).Assembly.Location), "data", strFile))
            Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSql, strProvider & strDatabase))
        Next
        objGlobalCandidate = New Candidate With {.CAN_Language = Language.English}
        objGlobalKeys = New AGCAkeys()
        strEditCase = ""
        intMessageID = 0
        If tblGlobalQuestionReport.Columns.Count = 0 Then
            For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
                tblGlobalQuestionReport.Columns.Add(strColumn, GetType(String))
            Next
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
    End Sub

    ''' <summary>Starts the part as the exam runner does and returns the window it shows.</summary>
    Private Shared Function StartOutlook() As frmOutLookMainSimulator_En
        Call New Part_120().StartPart(120)
        Application.DoEvents()
        Return Global.FenlaNia.My.MyProject.Forms.frmOutLookMainSimulator_En
    End Function

    ''' <summary>Clicks a ribbon button that the form keeps private.</summary>
    Private Shared Sub Click(frm As Form, strButton As String)
        CType(frm.GetType().GetField(strButton, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm), Button).PerformClick()
    End Sub

    Private Shared Sub Raise(ctl As Control, strOnEvent As String)
        GetType(Control).GetMethod(strOnEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Shared Sub SelectMessage(frm As frmOutLookMainSimulator_En, intMessageID As Integer)
        frm.lstViewMessages.SelectedItems.Clear()
        frm.lstViewMessages.Items.Cast(Of ListViewItem)().Single(Function(i) CInt(i.Tag) = intMessageID).Selected = True
    End Sub

    ''' <summary>Opens the move/copy dialog from the message's menu item, picks the folder and presses OK.</summary>
    Private Shared Sub ToFolder(mnuItem As ToolStripMenuItem, intFolder As Integer)
        mnuItem.PerformClick()
        Dim frmPick = Application.OpenForms.OfType(Of frmEdit)().Single()
        frmPick.treeFolders.SelectedNode = frmPick.getParentNode(intFolder, frmPick.treeFolders)
        frmPick.btnOK.PerformClick()
    End Sub

    Private Shared Function LastCompose() As frmCreateMessageSimulator_En
        Return Application.OpenForms.OfType(Of frmCreateMessageSimulator_En)().Last()
    End Function

    Private Shared Function Message(strTo As String) As DataRow
        Dim tbl As DataTable = OutlookDB.GetOneMessageByTo(strTo)
        Return If(tbl Is Nothing OrElse tbl.Rows.Count = 0, Nothing, tbl.Rows(0))
    End Function

    Private Shared Sub Send(frm As frmCreateMessageSimulator_En, strTo As String, strBody As String)
        frm.txtTo.Text &= strTo
        frm.rtbMessageBody.Text = strBody & frm.rtbMessageBody.Text
        frm.btnSendEmail.PerformClick()
    End Sub

    ''' <summary>The grid of contact cards that the People module shows.</summary>
    Private Shared Function CardGrid(frm As frmOutLookMainSimulator_En) As TableLayoutPanel
        Application.DoEvents()
        Dim uc = frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeContactDetailButtons_En)().Single()
        Return uc.tlpUserControlHomeContactDetailButtons_Sub.Controls.OfType(Of TableLayoutPanel)().Single()
    End Function

    Private Shared Function CardName(card As UserControlHomeContactDetailButtons2_En) As String
        Return card.lblHome_Contacts_Details_Info_Header.Text
    End Function

    ''' <summary>
    ''' Grades the part as the runner does.
    ''' </summary>
    Private Shared Function Grade() As Integer
        objGlobalExam = New Exam(3, "")
        objGlobalCandidate.Can_Part_Mark = 0
        Call New Part_120().CorrectPart(120)
        Return objGlobalCandidate.Can_Part_Mark
    End Function

    <Fact>
    Public Sub StartPart_OpensTheWindowWithTheInboxMessages()
        Dim frm = StartOutlook()
        Assert.True(frm.Visible)
        Dim subjects = frm.lstViewMessages.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToList()
        Assert.Equal({"Course date", "C.V. request", "Monthly report", "Weekly meeting", "Course schedule"}, subjects)
        Assert.Equal({"Inbox", "Outbox", "Sent Items", "Deleted Items", "Drafts", "Junk-Email"},
                     frm.treeViewMailFolders.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub NewMessage_SendStoresItInSentItems()
        StartOutlook()
        Dim frm As New frmCreateMessageSimulator_En(eMessageState.[New])
        frm.Show()
        frm.txtSubject.Text = "Plan"
        Send(frm, "hala@solneren.com", "The plan is attached.")
        Dim row = Message("hala@solneren.com")
        Assert.Equal(6, CInt(row("msgFolder")))
        Assert.Equal("Plan", row("msgSubject"))
        Assert.StartsWith("The plan is attached.", CStr(row("msgBody")))
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

    <Fact>
    Public Sub Spelling_ACheckThatWordCouldNotMakeIsNotReportedComplete()
        StartOutlook()
        Dim frm As New frmCreateMessageSimulator_En(eMessageState.[New])
        frm.Show()
        frm.rtbMessageBody.Text = "The plan is atached."
        ' The Word stand-in cannot add a document, so the check fails at its first step.
        Assert.Null(MessageShownBy(AddressOf frm.SpellDicWord))
    End Sub

    <Fact>
    Public Sub SelectNames_OpensOnTheContactsAndGivesTheChosenAddress()
        StartOutlook()
        strMessageTo = ""
        Dim frm = Global.FenlaNia.My.MyProject.Forms.FrmTo
        frm.Show()
        frm.lstContact.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text.StartsWith("Hala")).Selected = True
        frm.btnTo.PerformClick()
        frm.btnOk.PerformClick()
        Assert.Equal("hala@solneren.com", strMessageTo)
    End Sub

    <Fact>
    Public Sub SelectNames_PropertiesOfTheSecondContactListOnlyItsOwnAddresses()
        StartOutlook()
        Dim frm = Global.FenlaNia.My.MyProject.Forms.FrmTo
        frm.Show()
        Dim lstAddresses As New List(Of String)
        For Each strName As String In {"Hala", "Asem"}
            frm.lstContact.SelectedItems.Clear()
            frm.lstContact.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text.StartsWith(strName)).Selected = True
            AnswerNext(Of frmProperties)(Sub(f)
                                             lstAddresses = f.lstEmails.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
                                             f.btnCancel.PerformClick()
                                         End Sub)
            frm.cmnuItemPropertiesContact.PerformClick()
        Next
        Assert.Equal({"asem@pelnevan.org (Default E-Mail)"}, lstAddresses)
    End Sub

    <Fact>
    Public Sub OpenMessage_ShowsItAndRepliesFromIt()
        StartOutlook()
        Dim viewer As New frmOpenMessageSimulator_En(4, 35)
        Assert.Equal("hala@solneren.com", viewer.txtFrom.Text)
        Assert.Equal("Course date", viewer.txtSubject.Text)
        viewer.btnReply.PerformClick()
        Dim reply = LastCompose()
        Assert.Equal("hala@solneren.com", reply.txtTo.Text)
        Assert.Equal("Re: Course date", reply.txtSubject.Text)
        Assert.Contains("The new course starts next Monday", reply.rtbMessageBody.Text)
    End Sub

    <Fact>
    Public Sub NewTask_SaveAndCloseStoresTheTask()
        StartOutlook()
        Dim frm As New frmCreateNewTasks_En(0)
        frm.txtSubject.Text = "Book the second hall"
        ' A new task starts at normal priority, not started.
        Assert.Equal("Normal", frm.cmbPriority.Text)
        frm.btnSaveAndClose.PerformClick()
        Dim row = OutlookDB.GetAllTaks().Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("Task_Subject")) = "Book the second hall")
        Assert.Equal({2, 1}, {CInt(row("Task_PriorityID")), CInt(row("Task_StatusID"))})
    End Sub

    <Fact>
    Public Sub ArabicTaskEditor_ShowsTheEnglishTaskListsForAnEnglishCandidate()
        Dim frm = StartOutlook()
        Dim frmTask As New frmCreateNewTasks(0)
        frmTask.LoadTasksList(False)
        Assert.Single(frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeTasksListTasks_En)())
        frmTask.LoadTasksListSimple(False)
        Assert.Single(frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeTasksListTasks_Simple_En)())
    End Sub

    <Fact>
    Public Sub TasksLast7Days_ListsTheTaskStartedYesterdayOnAnArabicWindows()
        Dim frm = StartOutlook()
        TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("insert into Tasks (Task_Subject, Task_StartDate, Task_DueDate) values (?, ?, ?)", strGlobalOutlookDNS, "Print the handouts", Date.Today.AddDays(-1), Date.Today.AddDays(2))
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageTasks
        ' The Tasks pane's third view (the last seven days), on a machine whose dates are day-first (ar-JO).
        InDayFirstCulture(Sub()
                              frm.ListViewTasks.SelectedItems.Clear()
                              frm.ListViewTasks.Items(2).Selected = True
                              Application.DoEvents()
                              Dim uc = frm.pnlListViewMessages.Controls.OfType(Of UserControlHomeTasksListTasks_En)().Single()
                              Assert.Contains("Print the handouts", uc.lstvTask.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
                          End Sub)
    End Sub

    <Fact>
    Public Sub NewContact_SaveAndCloseStoresTheContact()
        StartOutlook()
        Dim frm = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactsSimulator_En
        frm.Show()
        ' The full name, as typed; leaving the box offers the display names to file it under.
        frm.txtAllName.Text = "Omar Saleh"
        Raise(frm.txtAllName, "OnLostFocus")
        Assert.Equal("Omar Saleh", frm.comCalsification.Text)
        frm.btnSaveAndClose.PerformClick()
        Assert.Single(OutlookDB.GetAllContacts().Rows.Cast(Of DataRow)(), Function(r) CStr(r("cnt_FirstName")) = "Omar" AndAlso CStr(r("cnt_LastName")) = "Saleh")
    End Sub

    <Fact>
    Public Sub NewContact_SaveAndNewStartsTheNextContactWithoutTheEmail()
        StartOutlook()
        Dim frm = Global.FenlaNia.My.MyProject.Forms.frmCreateNewContactsSimulator_En
        frm.Show()
        frm.txtAllName.Text = "Omar Saleh"
        Raise(frm.txtAllName, "OnLostFocus")
        frm.txtEmailAddress.Text = "omar@solneren.com"
        Raise(frm.txtEmailAddress, "OnLostFocus")
        frm.btnSaveAndNew.PerformClick()
        ' The next contact, with no email of its own.
        frm.txtAllName.Text = "Sara Nabil"
        Raise(frm.txtAllName, "OnLostFocus")
        frm.btnSaveAndClose.PerformClick()
        Dim row = OutlookDB.GetAllContacts().Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("cnt_FirstName")) = "Sara")
        Dim objContact As New OutlookContacts
        OutlookDB.GetEmails(CInt(row("cnt_id")), objContact)
        Assert.Empty(objContact.EmailAddress)
    End Sub

    <Fact>
    Public Sub People_ShowsTheCardsAgainAfterMail()
        Dim frm = StartOutlook()
        ' People, Mail, People: the second visit lists the contacts again.
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonNavigatorMain.Pages(0)
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        Assert.Equal({"Saeed Mahmoud Khatib", "Asem Yousef Najjar", "Hala Samir Ali", "Layla Ahmad Khalil"}, CardGrid(frm).Controls.Cast(Of UserControlHomeContactDetailButtons2_En)().Select(AddressOf CardName))
    End Sub

    <Fact>
    Public Sub People_AfterTasksListsAllContactsAndTheSearchBoxFindsTheTypedName()
        Dim frm = StartOutlook()
        ' A group browsed, then Tasks (which writes its own placeholder) and People again.
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        frm.trContactsFolders.SelectedNode = frm.trContactsFolders.Nodes(0).Nodes(0).Nodes(0)
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageTasks
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        Assert.Equal(4, CardGrid(frm).Controls.Count)
        Raise(frm.txtSearch, "OnGotFocus")
        frm.txtSearch.Text &= "Hala"
        Assert.Equal("Hala", frm.txtSearch.Text)
        Assert.Equal({"Hala Samir Ali"}, CardGrid(frm).Controls.Cast(Of UserControlHomeContactDetailButtons2_En)().Select(AddressOf CardName))
    End Sub

    <Fact>
    Public Sub People_FolderTreeHoldsTheGroupAndSelectingItShowsItsMembers()
        Dim frm = StartOutlook()
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        Assert.False(frm.txtContactFolderName.Visible)
        Dim group = frm.trContactsFolders.Nodes(0).Nodes(0).Nodes(0)
        Assert.Equal("Training Team", group.Text)
        frm.trContactsFolders.SelectedNode = group
        Assert.Equal({"Saeed Mahmoud Khatib", "Asem Yousef Najjar"}, CardGrid(frm).Controls.Cast(Of UserControlHomeContactDetailButtons2_En)().Select(AddressOf CardName))
    End Sub

    <Fact>
    Public Sub People_NewSubfolderShowsTheGroupFiledInIt()
        Dim frm = StartOutlook()
        OutlookDB.insertFolder("Trainers", 2)
        OutlookDB.insertGroup("Course team", CInt(OutlookDB.getFolders().Select("fld_name = 'Trainers'")(0)("fld_id")))
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        frm.trContactsFolders.SelectedNode = frm.trContactsFolders.Nodes(0).Nodes(0).Nodes(0)
        Assert.Equal({"Course team"}, CardGrid(frm).Controls.Cast(Of UserControlHomeContactDetailButtons2_En)().Select(AddressOf CardName))
    End Sub

    <Fact>
    Public Sub NewAppointment_SaveAndCloseStoresItOnTheDay()
        StartOutlook()
        dateAppointment = "12/16/2026"
        Dim frm As New frmCreateNewِAppointment_En(WindowsFormType.OutlookSimulator)
        frm.Show()
        frm.txtSubject.Text = "Course opening"
        frm.btnSaveAndClose.PerformClick()
        Dim tbl As DataTable = OutlookDB.getAppointments(Nothing, #12/16/2026#)
        Assert.Equal("Course opening", tbl.Rows(0)("app_Subject"))
    End Sub

    <Fact>
    Public Sub NewMeeting_SendStoresItWithItsAttendees()
        StartOutlook()
        dateAppointment = "12/17/2026"
        Dim frm As New frmCreateNewِMeeting_En(WindowsFormType.OutlookSimulator)
        frm.Show()
        frm.txtTo.Text = "asem@pelnevan.org"
        frm.txtSubject.Text = "Plan review"
        ' The place and the times are fields of the window, below the subject.
        Assert.All({frm.txtLocation, frm.cmbStartTime, frm.cmbEndTime}, Sub(c) Assert.Same(frm, c.FindForm()))
        frm.txtLocation.Text = "First hall"
        frm.btnSendEmail.PerformClick()
        Dim tbl As DataTable = OutlookDB.getMeeting(Nothing, #12/17/2026#)
        Assert.Equal("asem@pelnevan.org", tbl.Rows(0)("mee_To"))
        Assert.Equal("First hall", tbl.Rows(0)("mee_Location"))
    End Sub

    <Fact>
    Public Sub NewNote_ClosingSavesItAndShowsItsCardInTheEnglishWindow()
        Dim frm = StartOutlook()
        strEditCase = "New"
        Dim note = Global.FenlaNia.My.MyProject.Forms.frmNotes
        note.Show()
        note.txtNoteText.Text = "Call the print shop"
        note.Close()
        Assert.Contains("Call the print shop", OutlookDB.GetAllNotes().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Note_Text"))))
        Dim cards = frm.pnlListViewMessages.Controls.OfType(Of TableLayoutPanel)().SelectMany(Function(t) t.Controls.OfType(Of UserControlHomeNoteDetailsButton_En)())
        Assert.Equal(3, cards.Count())
    End Sub

    <Fact>
    Public Sub NewContactGroup_MemberPickedInTheAddressBookIsFiledUnderIt()
        Dim frm = StartOutlook()
        strEntryCase = ""
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        AnswerNext(Of frmCreateNewContactGroupSimulator_En)(Sub(frmGroup)
                                                              frmGroup.txtGroupName.Text = "Course team"
                                                              ' In the address book: Hala (contact 32), Members ->, OK.
                                                              AnswerNext(Of frmAddressBook)(Sub(book)
                                                                                                book.lstContacts.Items.Cast(Of ListViewItem)().Single(Function(i) CInt(i.Tag) = 32).Selected = True
                                                                                                book.btnMembers.PerformClick()
                                                                                                book.btnOk.PerformClick()
                                                                                            End Sub)
                                                              frmGroup.tsAddressBook.PerformClick()
                                                              frmGroup.btnSaveAndClose.PerformClick()
                                                          End Sub)
        Click(frm, "_btnHomeContactNewGroup")
        Dim intGroupID As Integer = OutlookDB.getLastGroup()
        Assert.Equal("Course team", OutlookDB.getGroups().Select("grp_ID = " & intGroupID)(0)("grp_Name"))
        Assert.Equal(32, CInt(OutlookDB.GetByGroup(intGroupID).Rows(0)("cnt_id")))
    End Sub

    <Fact>
    Public Sub NewContactGroup_SavedInTheSelectedFolderShowsItsCardInTheEnglishWindow()
        Dim frm = StartOutlook()
        strEntryCase = ""
        frm.kryptonNavigatorMain.SelectedPage = frm.kryptonPageContacts
        frm.trContactsFolders.SelectedNode = frm.trContactsFolders.Nodes(0).Nodes(0)
        AnswerNext(Of frmCreateNewContactGroupSimulator_En)(Sub(f)
                                                              f.txtGroupName.Text = "Course team"
                                                              f.btnSaveAndClose.PerformClick()
                                                          End Sub)
        Click(frm, "_btnHomeContactNewGroup")
        Assert.Contains("Course team", CardGrid(frm).Controls.Cast(Of UserControlHomeContactDetailButtons2_En)().Select(AddressOf CardName))
    End Sub

    <Fact>
    Public Sub NewMailFolder_NamedInTheTreeIsStoredUnderTheSelectedFolder()
        Dim frm = StartOutlook()
        frm.treeViewMailFolders.SelectedNode = frm.treeViewMailFolders.Nodes(0).Nodes(0).Nodes(0)
        frm.tsMailNewFolder.PerformClick()
        frm.txtFolderName.Text = "Courses"
        Raise(frm.txtFolderName, "OnLostFocus")
        Dim row = OutlookDB.GetOutFolders(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("fld_Name")) = "Courses")
        Assert.Equal(4, CInt(row("fld_Parent")))
    End Sub

    <Fact>
    Public Sub NewFolderDialog_OpensOnTheSelectedFolderAndStoresTheFolderUnderIt()
        Dim frm = StartOutlook()
        frm.treeViewMailFolders.SelectedNode = frm.treeViewMailFolders.Nodes(0).Nodes(0).Nodes(0)
        AnswerNext(Of frmFolder)(Sub(f)
                                     Application.DoEvents()
                                     If f.trFolderSelect.SelectedNode Is Nothing Then
                                         f.btnCancle.PerformClick()
                                     Else
                                         f.txtFolderName.Text = "Projects"
                                         f.btnOK.PerformClick()
                                     End If
                                 End Sub)
        Raise(frm.btnNewFolder, "OnClick")
        Assert.Equal(4, CInt(OutlookDB.GetOutFolders(0).Select("fld_Name = 'Projects'")(0)("fld_Parent")))
    End Sub

    <Fact>
    Public Sub Signatures_NewKeepsTheChosenDefaultsAndRenameRenamesTheStoredOne()
        StartOutlook()
        Dim frmSign As New frmSignature
        frmSign.Show()
        frmSign.cmbNewMessages.SelectedValue = "My signature"
        AnswerNext(Of frmSignatureName)(Sub(f)
                                            f.txtSignatureName.Text = "Work"
                                            f.btnOk.PerformClick()
                                        End Sub)
        frmSign.btnNew.PerformClick()
        Assert.Equal("My signature", frmSign.cmbNewMessages.SelectedValue)
        Assert.Equal("(none)", frmSign.cmbRepliesAndForwards.SelectedValue)
        frmSign.lstSignatures.SelectedItem = "My signature"
        AnswerNext(Of frmSignatureName)(Sub(f)
                                            f.txtSignatureName.Text = "Personal"
                                            f.btnOk.PerformClick()
                                        End Sub)
        frmSign.btnRename.PerformClick()
        Assert.Equal(1, OutlookDB.getSignatureDetailsBySignatureName("Personal").Rows.Count)
        Assert.Equal("Personal", frmSign.cmbNewMessages.SelectedValue)
    End Sub

    <Fact>
    Public Sub Signatures_ANameInUseLeavesTheNameDialogOpenForAnother()
        StartOutlook()
        Dim frmSign As New frmSignature
        frmSign.Show()
        Dim bolStillOpen As Boolean
        AnswerNext(Of frmSignatureName)(Sub(f)
                                            f.txtSignatureName.Text = "My signature"
                                            AnswerNext(Of Form)(Sub(m) m.Close(), Function(m) m.GetType().Name = "MessageBoxForm")
                                            f.btnOk.PerformClick()
                                            Application.DoEvents()
                                            bolStillOpen = f.Visible
                                            f.txtSignatureName.Text = "Work"
                                            f.btnOk.PerformClick()
                                        End Sub)
        frmSign.btnNew.PerformClick()
        Assert.True(bolStillOpen)
        Assert.Equal(1, OutlookDB.getSignatureDetailsBySignatureName("Work").Rows.Count)
    End Sub

    <Fact>
    Public Sub Signatures_RenameCancelledKeepsTheNameListed()
        StartOutlook()
        OutlookDB.insertSignature("Work", "user@mail.example", "", "", "")
        Dim frmSign As New frmSignature
        frmSign.Show()
        frmSign.lstSignatures.SelectedItem = "My signature"
        AnswerNext(Of frmSignatureName)(Sub(f)
                                            f.txtSignatureName.Text = "Work"
                                            f.btnCancel.PerformClick()
                                        End Sub)
        frmSign.btnRename.PerformClick()
        Assert.Equal({"My signature", "Work"}, frmSign.lstSignatures.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ManageRules_ListsTheRuleMadeWithNewRule()
        Dim frm = StartOutlook()
        SelectMessage(frm, 35)
        Dim frmRules As New frmMessageRules
        frmRules.Show()
        AnswerNext(Of frmCreateRule)(Sub(f)
                                         f.chkbSenderEmail.Checked = True
                                         f.chkbAlertWindows.Checked = True
                                         Using objAnswerer As New MessageAnswerer
                                             CType(f.Controls.Find("btnOk", True)(0), Button).PerformClick()
                                         End Using
                                     End Sub)
        frmRules.btnNewRule.PerformClick()
        Assert.Equal({"from Hala Samir Ali: display an alert"}, frmRules.lstRules.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SaveAs_WritesTheSelectedMessageToTheChosenFile()
        Dim frm = StartOutlook()
        SelectMessage(frm, 31)
        Dim strFile As String = IO.Path.GetTempPath() & "Weekly meeting.txt"
        AnswerNextSaveDialog(strFile)
        ' The button is on the File page, which is not shown, so its click is raised.
        Raise(CType(frm.GetType().GetField("_btnSaveAs", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm), Control), "OnClick")
        Assert.Equal("A reminder of the weekly meeting on Sunday at ten.", IO.File.ReadAllText(strFile))
    End Sub

    <Fact>
    Public Sub RenameFolder_TheNameTypedInTheDialogRenamesTheFolder()
        Dim frm = StartOutlook()
        OutlookDB.InsertOutlookFolder("Reports", 4, False)
        frm.LoadFolders(False)
        frm.treeViewMailFolders.SelectedNode = frm.treeViewMailFolders.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
        Dim bolBoxShown As Boolean
        AnswerNext(Of frmNewOutlookFolder)(Sub(f)
                                               bolBoxShown = f.txtFolderName.Visible
                                               f.txtFolderName.Text = "Reports 2026"
                                               f.btnOK.PerformClick()
                                           End Sub)
        frm.cmnuItemRenameFolder.PerformClick()
        Assert.True(bolBoxShown)
        Assert.Equal(1, OutlookDB.GetOutFolders(0).Select("fld_Name = 'Reports 2026'").Length)
    End Sub

    <Fact>
    Public Sub NewSearchFolder_IsStoredUnderTheEnglishNameOfTheChosenKind()
        StartOutlook()
        ' The English resources, as the login sets them for an English candidate.
        Dim objCulture = Threading.Thread.CurrentThread.CurrentUICulture
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
        Try
            Dim frm As New frmOutlookSearchFolder
            frm.Show()
            frm.lstvOutlookSearchFolder.Items(0).Selected = True
            frm.btnOk.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = objCulture
        End Try
        Assert.Contains("Unread mail", OutlookDB.GetOutFoldersSearch(True, 0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("fld_Name"))))
    End Sub

    <Fact>
    Public Sub Delete_MovesToDeletedItemsAndDeletingThereRemovesIt()
        Dim frm = StartOutlook()
        Dim intID As Integer = CInt(frm.lstViewMessages.Items(0).Tag)
        SelectMessage(frm, intID)
        Using objAnswerer As New MessageAnswerer
            Click(frm, "_btnDelete")
        End Using
        Assert.Equal(7, CInt(OutlookDB.GetOneMessage(intID).Rows(0)("msgFolder")))
        intMessageFolder = 7
        frm.FillMessages(7)
        SelectMessage(frm, intID)
        Using objAnswerer As New MessageAnswerer
            Click(frm, "_btnDelete")
        End Using
        Assert.Equal(0, OutlookDB.GetOneMessage(intID).Rows.Count)
    End Sub

    <Fact>
    Public Sub MoveToFolder_PutsTheSelectedMessageInTheChosenFolder()
        Dim frm = StartOutlook()
        SelectMessage(frm, 31)
        ToFolder(frm.cmnuItemMoveToFolder, 9)
        Assert.Equal(9, CInt(OutlookDB.GetOneMessage(31).Rows(0)("msgFolder")))
    End Sub

    <Fact>
    Public Sub MoveToFolder_AFolderMadeInTheDialogTakesTheMessage()
        Dim frm = StartOutlook()
        SelectMessage(frm, 31)
        frm.cmnuItemMoveToFolder.PerformClick()
        Dim frmPick = Application.OpenForms.OfType(Of frmEdit)().Single()
        frmPick.treeFolders.SelectedNode = frmPick.getParentNode(4, frmPick.treeFolders)
        AnswerNext(Of frmNewOutlookFolder)(Sub(f)
                                               f.txtFolderName.Text = "Reports"
                                               f.btnOK.PerformClick()
                                           End Sub)
        frmPick.btnNewFolder.PerformClick()
        frmPick.treeFolders.SelectedNode = frmPick.treeFolders.SelectedNode.LastNode
        frmPick.btnOK.PerformClick()
        Assert.Equal(CInt(OutlookDB.GetOutFolders(0).Select("fld_Name = 'Reports'")(0)("fld_ID")), CInt(OutlookDB.GetOneMessage(31).Rows(0)("msgFolder")))
    End Sub

    <Fact>
    Public Sub CopyToFolder_PutsACopyInTheChosenFolderAndKeepsTheMessage()
        Dim frm = StartOutlook()
        SelectMessage(frm, 31)
        ToFolder(frm.cmnuItemCopyToFolder, 9)
        Assert.Equal(4, CInt(OutlookDB.GetOneMessage(31).Rows(0)("msgFolder")))
        Assert.Equal("Weekly meeting", CStr(OutlookDB.GetMessages(9).Rows(0)("msgSubject")))
    End Sub

    <Fact>
    Public Sub BlockSender_MovesEveryMessageOfTheSenderToJunkEmail()
        Dim frm = StartOutlook()
        SelectMessage(frm, 35)
        Using objAnswerer As New MessageAnswerer
            frm.ToolStripcmsHomeCleanJunk1.PerformClick()
        End Using
        ' Course date (35) and Course schedule (30) are both from hala@solneren.com.
        Assert.Equal({9, 9}, {CInt(OutlookDB.GetOneMessage(35).Rows(0)("msgFolder")), CInt(OutlookDB.GetOneMessage(30).Rows(0)("msgFolder"))})
        Assert.Equal(3, frm.lstViewMessages.Items.Count)
    End Sub

    <Fact>
    Public Sub Part120_GivesNoMarkWhenNothingWasDone()
        StartOutlook()
        Assert.Equal(0, Grade())
    End Sub

    <Fact>
    Public Sub Part120_GivesFullMarkForTheWholeTaskDoneInTheWindow()
        Dim frm = StartOutlook()
        ' Read messages 33 and 35.
        For Each intID As Integer In {33, 35}
            SelectMessage(frm, intID)
            Click(frm, "_btnUnreadRead")
        Next
        ' Reply to message 34 with the sentence, then forward it.
        SelectMessage(frm, 34)
        Click(frm, "_btnReply")
        Send(LastCompose(), "", "Greetings, I received your message with gratitude. Enclosed therewith is the C.V. of Mr. Saeed. Thank you.")
        SelectMessage(frm, 34)
        Click(frm, "_btnForward")
        Send(LastCompose(), "EVVENIX@pelnevan.org", "")
        ' A new message to the assistant's default address, with the file the dialog would give.
        Dim msg As New frmCreateMessageSimulator_En(eMessageState.[New])
        msg.Show()
        GetType(frmCreateMessageSimulator_En).GetField("strAttachment", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(msg, strEnglishFolderPath & "\Arab Society.docx;")
        Send(msg, "assistant@mail.example", "Good morning, please respond to Mr. Asem as soon as possible.")

        Assert.True(CBool(OutlookDB.GetOneMessage(34).Rows(0)("msgIsReplayed")))
        Assert.Equal(100, Grade())
    End Sub

End Class
