Imports FenlaNia.TORVATEC.DataAccessLayer
''' <summary>
''' Shared data access for the Outlook simulator's database (strGlobalOutlookDNS): mail folders and
''' messages, contacts with their folders and groups, tasks, notes, calendar items, options,
''' layout, signatures, rules and tips. Mail folder ids 4 to 9 are Inbox, Outbox, Sent Items,
''' Deleted Items, Drafts and Junk-Email; 12 is the root of the search folders.
''' Readers return Nothing when the query fails; the single-row readers of tasks, notes, task
''' states and options also return Nothing when no row matches.
''' </summary>
Public Class OutlookDB

    Public Enum TaskStatus
        Not_Started = 1
        NotStarted = 1
        In_Progress = 2
        Completed = 3
        Waiting = 4
        Deferred = 5
    End Enum

    Public Enum TaskPriorities
        Low = 1
        Normal = 2
        High = 3
    End Enum

    ''' <summary>
    ''' The kind of calendar item in a calendar grid row.
    ''' </summary>
    Public Enum OperatorType
        AppointmentOper = 1
        MeetingOper = 2
    End Enum

    ''' <summary>
    ''' Stored in opt_Tasks_View.
    ''' </summary>
    Public Enum TasksView
        ListView = 0
        ListSimpleView = 1
        Last7DaysView = 2
    End Enum

    Private Const DeletedItemsFolder As Integer = 7

    ''' <summary>
    ''' Properties of OutlookContacts stored one to a column named "cnt_" and the property name
    ''' (HomePhone is stored in cnt_HomePhon).
    ''' </summary>
    Private Shared ReadOnly arrContactFields() As String = {"FirstName", "MiddleName", "LastName", "title", "NickName", "SubSequent", "ShowWebPageAs", "IM", "Spouse",
        "Gender", "Birthday", "Anniversary", "notes", "HomeStreet", "HomeCity", "HomeState", "HomeZipCode", "HomeCountry", "HomePhone", "homeFax", "HomeMobile",
        "HomeWebPage", "Company", "BusinessStreet", "BusinessCity", "BusinessState", "BusinessZipCode", "BusinessCountry", "JobTitle", "Departmant", "Office",
        "BusinessPhone", "BusinessFax", "Pager", "BusinessIpPager", "BusinessWebPage", "JobDetail", "ManagerName", "AssistantManagerName", "TitleDetail",
        "SubsequentDetail", "FolderID", "GroupID"}

#Region "Helpers"
    Private Shared Function SelectRows(ByVal strSQL As String, ByVal ParamArray arrParameters() As Object) As DataTable
        Try
            Return DBClass.ExecuteSelect(strSQL, strGlobalOutlookDNS, arrParameters)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Shared Function SelectOne(ByVal strSQL As String, ByVal ParamArray arrParameters() As Object) As DataTable
        Dim tbl As DataTable = SelectRows(strSQL, arrParameters)
        If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then Return Nothing
        Return tbl
    End Function

    Private Shared Sub Execute(ByVal strSQL As String, ByVal ParamArray arrParameters() As Object)
        DBClass.ExecuteNoneQuery(strSQL, strGlobalOutlookDNS, arrParameters)
    End Sub

    Private Shared Function ContactColumn(ByVal strProperty As String) As String
        If strProperty = "HomePhone" Then Return "cnt_HomePhon"
        If strProperty = "FolderID" Then Return "cnt_fld_id"
        If strProperty = "GroupID" Then Return "cnt_grp_id"
        Return "cnt_" & strProperty
    End Function

    ''' <summary>
    ''' The editors pass dates as text, sometimes led by the weekday name ("Monday 12/14/2026").
    ''' Text that holds no date is stored as null.
    ''' </summary>
    Private Shared Function ToDate(ByVal objValue As Object) As Object
        If TypeOf objValue Is Date Then Return objValue
        Dim strValue As String = ("" & objValue).Trim
        If IsDate(strValue) Then Return CDate(strValue)
        Dim intSpace As Integer = strValue.IndexOf(" "c)
        If intSpace > 0 AndAlso IsDate(strValue.Substring(intSpace + 1)) Then Return CDate(strValue.Substring(intSpace + 1))
        Return DBNull.Value
    End Function
#End Region

#Region "Messages"
    Public Shared Function getMessages(ByVal intFolderID As Integer) As DataTable
        Return SelectRows("select * from Messages where msgFolder = ? order by msgID desc", intFolderID)
    End Function

    Public Shared Function GetOneMessage(ByVal intMessageID As Integer) As DataTable
        Return SelectRows("select * from Messages where msgID = ?", intMessageID)
    End Function

    ''' <summary>
    ''' The newest message whose recipients include strTo.
    ''' </summary>
    Public Shared Function GetOneMessageByTo(ByVal strTo As String) As DataTable
        Return SelectRows("select * from Messages where instr(lower(msgTo), lower(?)) > 0 order by msgID desc limit 1", strTo)
    End Function

    Public Shared Function GetUnreadedMessages(ByVal intFolderID As Integer) As DataTable
        Return SelectRows("select * from Messages where msgFolder = ? and msgRead = 0", intFolderID)
    End Function

    ''' <summary>
    ''' Messages carrying a follow-up flag (any value but 1, FollowUpClear).
    ''' </summary>
    Public Shared Function getFollowUpMessages() As DataTable
        Return SelectRows("select * from Messages where msgfollowup_ID > 1 order by msgID desc")
    End Function

    Public Shared Sub ReadMsg(ByVal intMessageID As Integer)
        Execute("update Messages set msgRead = 1 where msgID = ?", intMessageID)
    End Sub

    Public Shared Sub MarkAsUnread(ByVal intMessageID As Integer)
        Execute("update Messages set msgRead = 0 where msgID = ?", intMessageID)
    End Sub

    ''' <summary>
    ''' bolPermanent removes the message for good; otherwise it goes to Deleted Items.
    ''' </summary>
    Public Shared Sub DeleteMsg(ByVal intMessageID As Integer, ByVal bolPermanent As Boolean)
        If bolPermanent Then
            Execute("delete from Messages where msgID = ?", intMessageID)
        Else
            MoveMsg(intMessageID, DeletedItemsFolder)
        End If
    End Sub

    Public Shared Sub MoveMsg(ByVal intMessageID As Integer, ByVal intFolderID As Integer)
        Execute("update Messages set msgFolder = ? where msgID = ?", intFolderID, intMessageID)
    End Sub

    Public Shared Sub ChangeMsgFolder(ByVal intFolderID As Integer, ByVal intMessageID As Integer)
        MoveMsg(intMessageID, intFolderID)
    End Sub

    Public Shared Sub CopyMsg(ByVal strTo As String, ByVal strAttachment As String, ByVal intFolderID As Integer, ByVal strBody As String, ByVal strSubject As String)
        Execute("insert into Messages (msgFrom, msgTo, msgAttachment, msgFolder, msgBody, msgSubject, msgRead, msgRecieved, msgSent) " &
                "values ((select opt_Account from Options limit 1), ?, ?, ?, ?, ?, 1, ?, ?)", strTo, strAttachment, intFolderID, strBody, strSubject, Now, Now)
    End Sub

    ''' <summary>
    ''' Stores a message from the candidate's account in intFolderID (6 Sent Items when sent) and,
    ''' unless intSourceID is -1 (a new message), marks the source message as forwarded.
    ''' </summary>
    Public Shared Sub ForwardMsg(ByVal intSourceID As Integer, ByVal strTo As String, ByVal strAttachment As String, ByVal intFolderID As Integer, ByVal strBody As String,
                                 ByVal strSubject As String, ByVal bolFlag As Boolean, ByVal strTextColor As String)
        SendMsg(strTo, strAttachment, intFolderID, strBody, strSubject, bolFlag, strTextColor)
        If intSourceID <> -1 Then Execute("update Messages set msgIsForwarded = 1 where msgID = ?", intSourceID)
    End Sub

    ''' <summary>
    ''' As ForwardMsg, marking the source message as replied to.
    ''' </summary>
    Public Shared Sub ReplayMsg(ByVal intSourceID As Integer, ByVal strTo As String, ByVal strAttachment As String, ByVal intFolderID As Integer, ByVal strBody As String,
                                ByVal strSubject As String, ByVal bolFlag As Boolean, ByVal strTextColor As String)
        SendMsg(strTo, strAttachment, intFolderID, strBody, strSubject, bolFlag, strTextColor)
        Execute("update Messages set msgIsReplayed = 1 where msgID = ?", intSourceID)
    End Sub

    Private Shared Sub SendMsg(ByVal strTo As String, ByVal strAttachment As String, ByVal intFolderID As Integer, ByVal strBody As String,
                               ByVal strSubject As String, ByVal bolFlag As Boolean, ByVal strTextColor As String)
        Execute("insert into Messages (msgFrom, msgAccount, msgTo, msgAttachment, msgFolder, msgBody, msgSubject, msfFalg, msgTextColor, msgRead, msgRecieved, msgSent) " &
                "values ((select opt_Account from Options limit 1), (select opt_Account from Options limit 1), ?, ?, ?, ?, ?, ?, ?, 1, ?, ?)",
                strTo, strAttachment, intFolderID, strBody, strSubject, bolFlag, strTextColor, Now, Now)
    End Sub

    ''' <summary>
    ''' Rewrites a stored message (a draft) and puts it in intFolderID: 8 Drafts when saved, 6 Sent
    ''' Items when sent.
    ''' </summary>
    Public Shared Sub UpdateMessage(ByVal intMessageID As Integer, ByVal strTo As String, ByVal strAttachment As String, ByVal intFolderID As Integer, ByVal strBody As String,
                                    ByVal strSubject As String, ByVal bolFlag As Boolean, ByVal strTextColor As String)
        Execute("update Messages set msgTo = ?, msgAttachment = ?, msgFolder = ?, msgBody = ?, msgSubject = ?, msfFalg = ?, msgTextColor = ?, msgSent = ? where msgID = ?",
                strTo, strAttachment, intFolderID, strBody, strSubject, bolFlag, strTextColor, Now, intMessageID)
    End Sub

    Public Shared Sub FollowUpMsg(ByVal intMessageID As Integer, ByVal intFollowUp As Integer)
        Execute("update Messages set msgfollowup_ID = ? where msgID = ?", intFollowUp, intMessageID)
    End Sub

    Public Shared Sub PrintMsg(ByVal intMessageID As Integer)
        Execute("update Messages set msgPrinted = 1 where msgID = ?", intMessageID)
    End Sub

    Public Shared Sub ShowAsConversation(ByVal bolShow As Boolean)
        Execute("update Options set opt_ShowAsConversation = ?", bolShow)
    End Sub
#End Region

#Region "Mail folders"
    ''' <summary>
    ''' 0 gives every folder, parents before children; another id gives that folder's row.
    ''' </summary>
    Public Shared Function GetOutFolders(ByVal intFolderID As Integer) As DataTable
        Return SelectRows("select * from OutlookFolders where ? in (0, fld_ID) order by fld_ID", intFolderID)
    End Function

    ''' <summary>
    ''' As GetOutFolders, keeping only the search folders (bolSearch True) or only the others.
    ''' </summary>
    Public Shared Function GetOutFoldersSearch(ByVal bolSearch As Boolean, ByVal intFolderID As Integer) As DataTable
        Return SelectRows("select * from OutlookFolders where fld_IsSearch = ? and ? in (0, fld_ID) order by fld_ID", bolSearch, intFolderID)
    End Function

    Public Shared Sub InsertOutlookFolder(ByVal strName As String, ByVal intParentID As Integer, ByVal bolSearch As Boolean)
        Execute("insert into OutlookFolders (fld_Name, fld_Parent, fld_img, fld_IsSearch) values (?, ?, 1, ?)", strName, intParentID, bolSearch)
    End Sub

    Public Shared Sub RenameFolder(ByVal intFolderID As Integer, ByVal strName As String)
        Execute("update OutlookFolders set fld_Name = ? where fld_ID = ?", strName, intFolderID)
    End Sub

    Public Shared Sub MoveFolder(ByVal intFolderID As Integer, ByVal intParentID As Integer)
        Execute("update OutlookFolders set fld_Parent = ? where fld_ID = ?", intParentID, intFolderID)
    End Sub

    ''' <summary>
    ''' Removes the folder with its subfolders and their messages.
    ''' </summary>
    Public Shared Sub DeleteOutFolder(ByVal intFolderID As Integer)
        Const strTree As String = "with recursive tree(id) as (select ? union all select fld_ID from OutlookFolders join tree on fld_Parent = tree.id) "
        Execute(strTree & "delete from Messages where msgFolder in tree", intFolderID)
        Execute(strTree & "delete from OutlookFolders where fld_ID in tree", intFolderID)
    End Sub
#End Region

#Region "Contact folders and groups"
    Public Shared Function getFolders() As DataTable
        Return SelectRows("select * from ContactFolders order by fld_id")
    End Function

    Public Shared Sub insertFolder(ByVal strName As String, ByVal intParentID As Integer)
        Execute("insert into ContactFolders (fld_name, fld_parent_id) values (?, ?)", strName, intParentID)
    End Sub

    Public Shared Sub RenameContactFolder(ByVal intFolderID As Integer, ByVal strName As String)
        Execute("update ContactFolders set fld_name = ? where fld_id = ?", strName, intFolderID)
    End Sub

    ''' <summary>
    ''' Removes the folder with the contacts and groups in it.
    ''' </summary>
    Public Shared Sub DeleteContactFolder(ByVal intFolderID As Integer)
        For Each row As DataRow In GetByFolder(intFolderID).Rows
            DeleteData(row("cnt_id"))
        Next
        Execute("delete from ContactGroups where grp_fld_id = ?", intFolderID)
        Execute("delete from ContactFolders where fld_id = ?", intFolderID)
    End Sub

    Public Shared Function getGroups() As DataTable
        Return SelectRows("select * from ContactGroups order by grp_id")
    End Function

    Public Shared Sub insertGroup(ByVal strName As String, ByVal intFolderID As Integer)
        Execute("insert into ContactGroups (grp_name, grp_fld_id) values (?, ?)", strName, intFolderID)
    End Sub

    ''' <summary>
    ''' The id of the newest group, 0 when there is none.
    ''' </summary>
    Public Shared Function getLastGroup() As Integer
        Dim tbl As DataTable = SelectRows("select ifnull(max(grp_id), 0) from ContactGroups")
        If tbl Is Nothing Then Return 0
        Return CInt(tbl.Rows(0)(0))
    End Function

    Public Shared Sub RenameGroup(ByVal intGroupID As Integer, ByVal strName As String)
        Execute("update ContactGroups set grp_name = ? where grp_id = ?", strName, intGroupID)
    End Sub

    ''' <summary>
    ''' Removes the group; its members stay, without a group.
    ''' </summary>
    Public Shared Sub deleteGroup(ByVal intGroupID As Integer)
        Execute("update Contacts set cnt_grp_id = 0 where cnt_grp_id = ?", intGroupID)
        Execute("delete from ContactGroups where grp_id = ?", intGroupID)
    End Sub

    Public Shared Sub ChangeGroupFolder(ByVal intGroupID As Integer, ByVal intFolderID As Integer)
        Execute("update ContactGroups set grp_fld_id = ? where grp_id = ?", intFolderID, intGroupID)
    End Sub
#End Region

#Region "Contacts"
    Public Shared Function GetAllContacts() As DataTable
        Return SelectRows("select * from Contacts order by cnt_id")
    End Function

    Public Shared Function GetContactByID(ByVal intContactID As Integer) As DataTable
        Return SelectRows("select * from Contacts where cnt_id = ?", intContactID)
    End Function

    Public Shared Function GetByFolder(ByVal intFolderID As Integer) As DataTable
        Return SelectRows("select * from Contacts where cnt_fld_id = ? order by cnt_id", intFolderID)
    End Function

    Public Shared Function GetByGroup(ByVal intGroupID As Integer) As DataTable
        Return SelectRows("select * from Contacts where cnt_grp_id = ? order by cnt_id", intGroupID)
    End Function

    ''' <summary>
    ''' Contacts whose first, middle or last name contains the matching text.
    ''' </summary>
    Public Shared Function GetContactsByName(ByVal strFirstName As String, ByVal strMiddleName As String, ByVal strLastName As String) As DataTable
        Return SelectRows("select * from Contacts where instr(ifnull(cnt_FirstName, ''), ?) > 0 or instr(ifnull(cnt_middleName, ''), ?) > 0 " &
                          "or instr(ifnull(cnt_LastName, ''), ?) > 0 order by cnt_id", strFirstName, strMiddleName, strLastName)
    End Function

    ''' <summary>
    ''' Contacts matching every criterion given (an empty one is ignored): the name in any name
    ''' field, the e-mail in any of the contact's addresses, the address in the home or business
    ''' address, the phone in any number, the other text in the company, job, notes or nickname.
    ''' </summary>
    Public Shared Function FindContact(ByVal strName As String, ByVal strEmail As String, ByVal strAddress As String, ByVal strPhone As String, ByVal strOther As String) As DataTable
        Return SelectRows("select * from Contacts where " &
            "instr(ifnull(cnt_FirstName, '') || ' ' || ifnull(cnt_middleName, '') || ' ' || ifnull(cnt_LastName, '') || ' ' || ifnull(cnt_NickName, ''), ?) > 0 " &
            "and (? = '' or cnt_id in (select eml_cnt_id from ContactEmails where instr(eml_Address, ?) > 0)) " &
            "and instr(ifnull(cnt_HomeStreet, '') || ' ' || ifnull(cnt_HomeCity, '') || ' ' || ifnull(cnt_HomeState, '') || ' ' || ifnull(cnt_HomeCountry, '') || ' ' || " &
            "ifnull(cnt_BusinessStreet, '') || ' ' || ifnull(cnt_BusinessCity, '') || ' ' || ifnull(cnt_BusinessState, '') || ' ' || ifnull(cnt_BusinessCountry, ''), ?) > 0 " &
            "and instr(ifnull(cnt_HomePhon, '') || ' ' || ifnull(cnt_HomeMobile, '') || ' ' || ifnull(cnt_homeFax, '') || ' ' || ifnull(cnt_BusinessPhone, '') || ' ' || " &
            "ifnull(cnt_BusinessFax, '') || ' ' || ifnull(cnt_Pager, ''), ?) > 0 " &
            "and instr(ifnull(cnt_Company, '') || ' ' || ifnull(cnt_JobTitle, '') || ' ' || ifnull(cnt_notes, '') || ' ' || ifnull(cnt_Office, ''), ?) > 0 order by cnt_id",
            strName, strEmail, strEmail, strAddress, strPhone, strOther)
    End Function

    ''' <summary>
    ''' Fills objContact with the stored contact, its e-mails, children, digital IDs and NetMeeting
    ''' servers; sets it to Nothing when there is no such contact.
    ''' </summary>
    Public Shared Sub GetContact(ByVal intContactID As Integer, ByRef objContact As OutlookContacts)
        Dim tbl As DataTable = GetContactByID(intContactID)
        If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then
            objContact = Nothing
            Exit Sub
        End If
        objContact.ID = intContactID
        For Each strProperty As String In arrContactFields
            Dim objValue As Object = tbl.Rows(0)(ContactColumn(strProperty))
            If Not IsDBNull(objValue) Then CallByName(objContact, strProperty, CallType.Let, objValue)
        Next
        GetEmails(intContactID, objContact)
        For Each row As DataRow In SelectRows("select chl_Name from ContactChildren where chl_cnt_id = ? order by chl_id", intContactID).Rows
            objContact.Children.Add(row(0))
        Next
        For Each row As DataRow In SelectRows("select dig_Name from ContactDigitalIDs where dig_cnt_id = ? order by dig_id", intContactID).Rows
            objContact.DigitalIDs.Add(row(0))
        Next
        For Each row As DataRow In SelectRows("select net_Name, net_Server from ContactNetMeetings where net_cnt_id = ? order by net_id", intContactID).Rows
            objContact.NetMeetings.Add(New OutlookNetMeeting(row(0), row(1)))
        Next
    End Sub

    Public Shared Sub GetEmails(ByVal intContactID As Integer, ByRef objContact As OutlookContacts)
        For Each row As DataRow In SelectRows("select eml_Address, eml_Default from ContactEmails where eml_cnt_id = ? order by eml_id", intContactID).Rows
            objContact.EmailAddress.Add(New OutlookEmails(row(0), CBool(row(1))))
        Next
    End Sub

    Public Shared Sub Add(ByVal objContact As OutlookContacts)
        Dim arrValues(arrContactFields.Length - 1) As Object
        For i As Integer = 0 To arrContactFields.Length - 1
            arrValues(i) = CallByName(objContact, arrContactFields(i), CallType.Get)
        Next
        Execute("insert into Contacts (" & String.Join(", ", Array.ConvertAll(arrContactFields, AddressOf ContactColumn)) & ") values (" &
                String.Join(", ", Linq.Enumerable.Repeat("?", arrContactFields.Length)) & ")", arrValues)
        SaveContactLists(CInt(SelectRows("select max(cnt_id) from Contacts").Rows(0)(0)), objContact)
    End Sub

    Public Shared Sub UpdateContact(ByVal intContactID As Integer, ByVal objContact As OutlookContacts)
        Dim arrValues(arrContactFields.Length) As Object
        For i As Integer = 0 To arrContactFields.Length - 1
            arrValues(i) = CallByName(objContact, arrContactFields(i), CallType.Get)
        Next
        arrValues(arrContactFields.Length) = intContactID
        Execute("update Contacts set " & String.Join(" = ?, ", Array.ConvertAll(arrContactFields, AddressOf ContactColumn)) & " = ? where cnt_id = ?", arrValues)
        DeleteContactLists(intContactID)
        SaveContactLists(intContactID, objContact)
    End Sub

    Public Shared Sub DeleteData(ByVal intContactID As Integer)
        DeleteContactLists(intContactID)
        Execute("delete from Contacts where cnt_id = ?", intContactID)
    End Sub

    Public Shared Sub ChangeContactFolder(ByVal intContactID As Integer, ByVal intFolderID As Integer)
        Execute("update Contacts set cnt_fld_id = ? where cnt_id = ?", intFolderID, intContactID)
    End Sub

    Public Shared Sub ChangeGroup(ByVal intContactID As Integer, ByVal intGroupID As Integer)
        Execute("update Contacts set cnt_grp_id = ? where cnt_id = ?", intGroupID, intContactID)
    End Sub

    Private Shared Sub SaveContactLists(ByVal intContactID As Integer, ByVal objContact As OutlookContacts)
        For Each objEmail As OutlookEmails In objContact.EmailAddress
            Execute("insert into ContactEmails (eml_cnt_id, eml_Address, eml_Default) values (?, ?, ?)", intContactID, objEmail.Email, CBool(objEmail.default))
        Next
        For Each objChild As Object In objContact.Children
            Execute("insert into ContactChildren (chl_cnt_id, chl_Name) values (?, ?)", intContactID, CStr(objChild))
        Next
        ' The properties dialog hands its list items over as they are.
        For Each objID As Object In objContact.DigitalIDs
            Execute("insert into ContactDigitalIDs (dig_cnt_id, dig_Name) values (?, ?)", intContactID, If(TypeOf objID Is ListViewItem, DirectCast(objID, ListViewItem).Text, CStr(objID)))
        Next
        For Each objServer As OutlookNetMeeting In objContact.NetMeetings
            Execute("insert into ContactNetMeetings (net_cnt_id, net_Name, net_Server) values (?, ?, ?)", intContactID, objServer.ConfranceName, objServer.ConfranceIP)
        Next
    End Sub

    Private Shared Sub DeleteContactLists(ByVal intContactID As Integer)
        For Each strTable As String In {"ContactEmails eml", "ContactChildren chl", "ContactDigitalIDs dig", "ContactNetMeetings net"}
            Dim arrNames() As String = strTable.Split(" "c)
            Execute("delete from " & arrNames(0) & " where " & arrNames(1) & "_cnt_id = ?", intContactID)
        Next
    End Sub
#End Region

#Region "Tasks"
    Public Shared Function GetAllTaks() As DataTable
        Return SelectRows("select * from Tasks order by Task_ID")
    End Function

    Public Shared Function getOneTask(ByVal intTaskID As Integer) As DataTable
        Return SelectOne("select * from Tasks where Task_ID = ?", intTaskID)
    End Function

    Public Shared Function getTaskByTaskID(ByVal intTaskID As Integer) As DataTable
        Return getOneTask(intTaskID)
    End Function

    ''' <summary>
    ''' Tasks starting in the seven days after datFrom, newest first.
    ''' </summary>
    Public Shared Function getTasksByOneWeek(ByVal datFrom As Date) As DataTable
        Return SelectRows("select * from Tasks where Task_StartDate > ? and Task_StartDate < ? order by Task_StartDate desc", datFrom, datFrom.Date.AddDays(8))
    End Function

    Public Shared Sub NewTask(ByVal strSubject As String, ByVal strStartDate As String, ByVal strDueDate As String, ByVal bolReminder As Boolean, ByVal intReminderSound As Integer,
                              ByVal strReminderDate As String, ByVal strReminderTime As String, ByVal intStatusID As Integer, ByVal intPriorityID As Integer, ByVal strDescription As String,
                              ByVal dblComplete As Double, ByVal datModified As Date, ByVal datCompleted As Date, ByVal strDayReminderState As String)
        Execute("insert into Tasks (Task_Subject, Task_StartDate, Task_DueDate, Task_IsReminder, Task_ReminderSound, Task_ReminderDate, Task_ReminderTime, Task_StatusID, " &
                "Task_PriorityID, Task_Description, Task_Complete, Task_ModifiedDate, Task_CompletedDate, Task_DayReminderState) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                strSubject, ToDate(strStartDate), ToDate(strDueDate), bolReminder, intReminderSound, ToDate(strReminderDate), strReminderTime, intStatusID, intPriorityID,
                strDescription, dblComplete, datModified, datCompleted, strDayReminderState)
    End Sub

    Public Shared Sub UpdateTask(ByVal intTaskID As Integer, ByVal strSubject As String, ByVal dblComplete As Double, ByVal bolReminder As Boolean, ByVal strReminderDate As String,
                                 ByVal strReminderTime As String, ByVal strStartDate As String, ByVal strDueDate As String, ByVal intStatusID As Integer, ByVal intPriorityID As Integer,
                                 ByVal strDescription As String, ByVal datModified As Date, ByVal datCompleted As Date, ByVal strDayReminderState As String)
        Execute("update Tasks set Task_Subject = ?, Task_Complete = ?, Task_IsReminder = ?, Task_ReminderDate = ?, Task_ReminderTime = ?, Task_StartDate = ?, Task_DueDate = ?, " &
                "Task_StatusID = ?, Task_PriorityID = ?, Task_Description = ?, Task_ModifiedDate = ?, Task_CompletedDate = ?, Task_DayReminderState = ? where Task_ID = ?",
                strSubject, dblComplete, bolReminder, ToDate(strReminderDate), strReminderTime, ToDate(strStartDate), ToDate(strDueDate), intStatusID, intPriorityID,
                strDescription, datModified, datCompleted, strDayReminderState, intTaskID)
    End Sub

    Public Shared Sub UpdateTaskStatus(ByVal intTaskID As Integer, ByVal intStatusID As Integer)
        Execute("update Tasks set Task_StatusID = ?, Task_ModifiedDate = ? where Task_ID = ?", intStatusID, Today, intTaskID)
    End Sub

    Public Shared Sub DeleteTask(ByVal intTaskID As Integer)
        Execute("delete from Tasks where Task_ID = ?", intTaskID)
    End Sub

    Public Shared Function getTaskStates() As DataTable
        Return SelectRows("select * from TaskStatus order by Status_ID")
    End Function

    Public Shared Function getTaskStatesByID(ByVal intStatusID As Integer) As DataTable
        Return SelectOne("select * from TaskStatus where Status_ID = ?", intStatusID)
    End Function

    Public Shared Function getTaskPriorities() As DataTable
        Return SelectRows("select * from TaskPriority order by priority_ID")
    End Function
#End Region

#Region "Notes"
    Public Shared Function GetAllNotes() As DataTable
        Return SelectRows("select * from Notes order by Note_ID")
    End Function

    Public Shared Function getNotesByText(ByVal strText As String) As DataTable
        Return SelectRows("select * from Notes where instr(Note_Text, ?) > 0 order by Note_ID", strText)
    End Function

    ''' <summary>
    ''' Notes written in the seven days after datFrom, newest first.
    ''' </summary>
    Public Shared Function getNotesByOneWeek(ByVal datFrom As Date) As DataTable
        Return SelectRows("select * from Notes where Note_Date > ? and Note_Date < ? order by Note_Date desc", datFrom, datFrom.Date.AddDays(8))
    End Function

    Public Shared Function getNoteByNoteID(ByVal intNoteID As Integer) As DataTable
        Return SelectOne("select * from Notes where Note_ID = ?", intNoteID)
    End Function

    Public Shared Sub insertNote(ByVal strText As String, ByVal datNote As Date, ByVal strDate As String)
        Execute("insert into Notes (Note_Text, Note_Date, Note_StrDate) values (?, ?, ?)", strText, datNote, strDate)
    End Sub

    Public Shared Sub UpdateNote(ByVal strText As String, ByVal datNote As Date, ByVal strDate As String, ByVal intNoteID As Integer)
        Execute("update Notes set Note_Text = ?, Note_Date = ?, Note_StrDate = ? where Note_ID = ?", strText, datNote, strDate, intNoteID)
    End Sub

    Public Shared Sub deleteNote(ByVal intNoteID As Integer)
        Execute("delete from Notes where Note_ID = ?", intNoteID)
    End Sub
#End Region

#Region "Calendar"
    ''' <summary>
    ''' The day's appointments: id, subject, location, start, end, start time text ("9:00 AM" or
    ''' "9:00 ص"), end time text. The calendar grid is the caller's and is not read here.
    ''' </summary>
    Public Shared Function getAppointments(ByVal objGrid As Object, ByVal datDay As Date) As DataTable
        Return SelectRows("select app_ID, app_Subject, app_Location, app_StartDate, app_EndDate, app_StartTime, app_EndTime from Appointments " &
                          "where app_StartDate >= ? and app_StartDate < ? order by app_StartDate", datDay.Date, datDay.Date.AddDays(1))
    End Function

    ''' <summary>
    ''' The day's meetings: id, subject, location, attendees, start, end, start time text.
    ''' </summary>
    Public Shared Function getMeeting(ByVal objGrid As Object, ByVal datDay As Date) As DataTable
        Return SelectRows("select mee_ID, mee_Subject, mee_Location, mee_To, mee_StartDate, mee_EndDate, mee_StartTime, mee_EndTime from Meetings " &
                          "where mee_StartDate >= ? and mee_StartDate < ? order by mee_StartDate", datDay.Date, datDay.Date.AddDays(1))
    End Function
#End Region

#Region "Options, layout, signatures, rules and tips"
    Public Shared Function GetGeneralOptions(ByVal intOptionsID As Integer) As DataTable
        Return SelectOne("select * from Options where opt_ID = ?", intOptionsID)
    End Function

    Public Shared Sub UpdateTasksView(ByVal intView As Integer)
        Execute("update Options set opt_Tasks_View = ?", intView)
    End Sub

    Public Shared Sub UpdateNotesView(ByVal intView As Integer)
        Execute("update Options set opt_Notes_View = ?", intView)
    End Sub

    ''' <summary>
    ''' The seven layout flags in id order: contacts, Outlook bar, views bar, folder bar, status
    ''' bar, folder list, toolbar.
    ''' </summary>
    Public Shared Function getLayout() As DataTable
        Return SelectRows("select * from Layout order by layout_id")
    End Function

    Public Shared Sub updatlayout(ByVal bolStatus As Boolean, ByVal intLayoutID As Integer)
        Execute("update Layout set layout_status = ? where layout_id = ?", bolStatus, intLayoutID)
    End Sub

    Public Shared Function getSignatures() As DataTable
        Return SelectRows("select * from Signatures order by Sig_ID")
    End Function

    Public Shared Function getSignatureDetailsBySignatureName(ByVal strName As String) As DataTable
        Return SelectRows("select * from Signatures where Sig_Name = ?", strName)
    End Function

    Public Shared Sub insertSignature(ByVal strName As String, ByVal strAccount As String, ByVal strText As String, ByVal strNewMessages As String, ByVal strRepliesForwards As String)
        Execute("insert into Signatures (Sig_Name, Sig_Account, Sig_Text, Sig_NewMessages, Sig_RepliesForwards) values (?, ?, ?, ?, ?)",
                strName, strAccount, strText, strNewMessages, strRepliesForwards)
    End Sub

    Public Shared Sub ChangeSignatureName(ByVal strName As String, ByVal intSignatureID As Integer)
        Execute("update Signatures set Sig_Name = ? where Sig_ID = ?", strName, intSignatureID)
    End Sub

    Public Shared Sub NewRule(ByVal bolFromSender As Boolean, ByVal intSenderContactID As Integer, ByVal bolSubject As Boolean, ByVal strSubject As String,
                              ByVal bolSentTo As Boolean, ByVal intSentToContactID As Integer, ByVal bolAlert As Boolean, ByVal bolSound As Boolean,
                              ByVal bolMove As Boolean, ByVal intFolderID As Integer)
        Execute("insert into Rules (rule_FromSender, rule_Sender_ID, rule_CheckSubject, rule_Subject, rule_CheckSentTo, rule_SentTo_ID, rule_Alert, rule_Sound, rule_Move, rule_Folder_ID) " &
                "values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", bolFromSender, intSenderContactID, bolSubject, strSubject, bolSentTo, intSentToContactID, bolAlert, bolSound, bolMove, intFolderID)
    End Sub

    Public Shared Function getRules() As DataTable
        Return SelectRows("select * from Rules order by rule_ID")
    End Function

    Public Shared Function getTip() As DataTable
        Return SelectRows("select * from Tips order by tip_ID")
    End Function
#End Region
End Class
