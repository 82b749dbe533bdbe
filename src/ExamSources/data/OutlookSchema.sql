-- Schema of the Outlook simulator's databases (04010105.accdb Arabic, 04000102.accdb English; SQLite), run before each one's seed.
-- Mail folders 4 to 9 are Inbox, Outbox, Sent Items, Deleted Items, Drafts and Junk-Email; 12 is the root of the search folders.
CREATE TABLE OutlookFolders (fld_ID INTEGER PRIMARY KEY AUTOINCREMENT, fld_Name TEXT, fld_Parent INTEGER DEFAULT 0, fld_img INTEGER DEFAULT 1, fld_IsSearch BOOLEAN DEFAULT 0);
CREATE TABLE Messages (msgID INTEGER PRIMARY KEY AUTOINCREMENT, msgFrom TEXT, msgFromContact_ID INTEGER DEFAULT 0, msgTo TEXT, msgSubject TEXT, msgBody TEXT, msgAttachment TEXT,
  msgFolder INTEGER, msgRead BOOLEAN DEFAULT 0, msgIsReplayed BOOLEAN DEFAULT 0, msgIsForwarded BOOLEAN DEFAULT 0, msgfollowup_ID INTEGER DEFAULT 1, msgProirity TEXT DEFAULT '',
  msfFalg BOOLEAN DEFAULT 0, msgRecieved DATETIME, msgAccount TEXT, msgSize TEXT, msgSent DATETIME, msgWatchIgnor TEXT DEFAULT '', msgTextColor TEXT DEFAULT 'Black', msgPrinted BOOLEAN DEFAULT 0);
CREATE TABLE ContactFolders (fld_id INTEGER PRIMARY KEY AUTOINCREMENT, fld_name TEXT, fld_parent_id INTEGER DEFAULT 0);
CREATE TABLE ContactGroups (grp_id INTEGER PRIMARY KEY AUTOINCREMENT, grp_name TEXT, grp_fld_id INTEGER);
CREATE TABLE Contacts (cnt_id INTEGER PRIMARY KEY AUTOINCREMENT, cnt_FirstName TEXT, cnt_middleName TEXT, cnt_LastName TEXT, cnt_Title TEXT, cnt_NickName TEXT, cnt_SubSequent TEXT,
  cnt_ShowWebPageAs TEXT, cnt_IM TEXT, cnt_Spouse TEXT, cnt_Gender TEXT, cnt_Birthday DATETIME, cnt_Anniversary DATETIME, cnt_notes TEXT, cnt_HomeStreet TEXT, cnt_HomeCity TEXT,
  cnt_HomeState TEXT, cnt_HomeZipCode TEXT, cnt_HomeCountry TEXT, cnt_HomePhon TEXT, cnt_homeFax TEXT, cnt_HomeMobile TEXT, cnt_HomeWebPage TEXT, cnt_Company TEXT,
  cnt_BusinessStreet TEXT, cnt_BusinessCity TEXT, cnt_BusinessState TEXT, cnt_BusinessZipCode TEXT, cnt_BusinessCountry TEXT, cnt_JobTitle TEXT, cnt_Departmant TEXT, cnt_Office TEXT,
  cnt_BusinessPhone TEXT, cnt_BusinessFax TEXT, cnt_Pager TEXT, cnt_BusinessIpPager TEXT, cnt_BusinessWebPage TEXT, cnt_JobDetail TEXT, cnt_ManagerName TEXT,
  cnt_AssistantManagerName TEXT, cnt_TitleDetail TEXT, cnt_SubsequentDetail TEXT, cnt_fld_id INTEGER DEFAULT 2, cnt_grp_id INTEGER DEFAULT 0);
CREATE TABLE ContactEmails (eml_id INTEGER PRIMARY KEY AUTOINCREMENT, eml_cnt_id INTEGER, eml_Address TEXT, eml_Default BOOLEAN DEFAULT 0);
CREATE TABLE ContactChildren (chl_id INTEGER PRIMARY KEY AUTOINCREMENT, chl_cnt_id INTEGER, chl_Name TEXT);
CREATE TABLE ContactDigitalIDs (dig_id INTEGER PRIMARY KEY AUTOINCREMENT, dig_cnt_id INTEGER, dig_Name TEXT);
CREATE TABLE ContactNetMeetings (net_id INTEGER PRIMARY KEY AUTOINCREMENT, net_cnt_id INTEGER, net_Name TEXT, net_Server TEXT);
CREATE TABLE TaskStatus (Status_ID INTEGER PRIMARY KEY, Status_Name TEXT, Status_NameAr TEXT);
CREATE TABLE TaskPriority (priority_ID INTEGER PRIMARY KEY, Priority_Name TEXT, Priority_NameAr TEXT);
CREATE TABLE Tasks (Task_ID INTEGER PRIMARY KEY AUTOINCREMENT, Task_Subject TEXT, Task_StartDate DATETIME, Task_DueDate DATETIME, Task_StatusID INTEGER DEFAULT 1,
  Task_PriorityID INTEGER DEFAULT 2, Task_Complete REAL DEFAULT 0, Task_Description TEXT DEFAULT '', Task_IsReminder BOOLEAN DEFAULT 0, Task_ReminderDate DATETIME,
  Task_ReminderTime TEXT, Task_ReminderSound INTEGER DEFAULT 0, Task_ModifiedDate DATETIME, Task_CompletedDate DATETIME, Task_DayReminderState TEXT);
CREATE TABLE Notes (Note_ID INTEGER PRIMARY KEY AUTOINCREMENT, Note_Text TEXT, Note_Date DATETIME, Note_StrDate TEXT);
CREATE TABLE Appointments (app_ID INTEGER PRIMARY KEY AUTOINCREMENT, app_Subject TEXT, app_Location TEXT, app_StartDate DATETIME, app_EndDate DATETIME, app_StartTime TEXT,
  app_EndTime TEXT, app_Description TEXT);
CREATE TABLE Meetings (mee_ID INTEGER PRIMARY KEY AUTOINCREMENT, mee_Subject TEXT, mee_Location TEXT, mee_To TEXT, mee_StartDate DATETIME, mee_EndDate DATETIME, mee_StartTime TEXT,
  mee_EndTime TEXT, mee_Description TEXT);
CREATE TABLE Options (opt_ID INTEGER PRIMARY KEY, opt_Account TEXT, opt_Tasks_View INTEGER DEFAULT 0, opt_Notes_View INTEGER DEFAULT 0, opt_ShowAsConversation BOOLEAN DEFAULT 0);
CREATE TABLE Layout (layout_id INTEGER PRIMARY KEY, layout_name TEXT, layout_status BOOLEAN);
CREATE TABLE Signatures (Sig_ID INTEGER PRIMARY KEY AUTOINCREMENT, Sig_Name TEXT COLLATE NOCASE, Sig_Account TEXT, Sig_Text TEXT, Sig_NewMessages TEXT, Sig_RepliesForwards TEXT);
CREATE TABLE Rules (rule_ID INTEGER PRIMARY KEY AUTOINCREMENT, rule_FromSender BOOLEAN, rule_Sender_ID INTEGER, rule_CheckSubject BOOLEAN, rule_Subject TEXT, rule_CheckSentTo BOOLEAN,
  rule_SentTo_ID INTEGER, rule_Alert BOOLEAN, rule_Sound BOOLEAN, rule_Move BOOLEAN, rule_Folder_ID INTEGER);
CREATE TABLE Tips (tip_ID INTEGER PRIMARY KEY AUTOINCREMENT, tip_Text TEXT);
INSERT INTO TaskStatus VALUES (1, 'Not Started', 'لم تبدأ'), (2, 'In Progress', 'قيد التقدم'), (3, 'Completed', 'مكتملة'), (4, 'Waiting on someone else', 'في انتظار شخص آخر'), (5, 'Deferred', 'مؤجلة');
INSERT INTO TaskPriority VALUES (1, 'Low', 'منخفضة'), (2, 'Normal', 'عادية'), (3, 'High', 'عالية');
INSERT INTO Layout VALUES (1, 'Contacts', 1), (2, 'Outlook Bar', 1), (3, 'Views Bar', 0), (4, 'Folder Bar', 1), (5, 'Status Bar', 1), (6, 'Folder List', 1), (7, 'Toolbar', 1);
