-- Outlook simulator database, English (file 04000102.accdb, a SQLite database). Seed, run after OutlookSchema.sql; read by OutlookDB.
INSERT INTO Options VALUES (0, 'user@mail.example', 0, 0, 0);
INSERT INTO OutlookFolders VALUES (2, 'Outlook', 0, 0, 0), (3, 'Local Folders', 2, 0, 0), (4, 'Inbox', 3, 2, 0), (5, 'Outbox', 3, 3, 0), (6, 'Sent Items', 3, 4, 0),
  (7, 'Deleted Items', 3, 5, 0), (8, 'Drafts', 3, 6, 0), (9, 'Junk-Email', 3, 7, 0), (12, 'Search Folders', 2, 0, 1);
INSERT INTO ContactFolders VALUES (1, 'My Contacts', 0), (2, 'Contacts', 1);
INSERT INTO ContactGroups VALUES (1, 'Training Team', 2);
INSERT INTO Contacts (cnt_id, cnt_FirstName, cnt_middleName, cnt_LastName, cnt_Title, cnt_Company, cnt_JobTitle, cnt_HomePhon, cnt_HomeMobile, cnt_homeFax, cnt_BusinessCity, cnt_fld_id, cnt_grp_id) VALUES
  (30, 'Saeed', 'Mahmoud', 'Khatib', 'Trainer', 'Solneren', 'IT Trainer', '065551234', '0795551234', '065551235', 'Amman', 2, 1),
  (31, 'Asem', 'Yousef', 'Najjar', 'Manager', 'Pelnevan', 'Training Manager', '065552345', '0795552345', '', 'Amman', 2, 1),
  (32, 'Hala', 'Samir', 'Ali', 'Coordinator', 'Solneren', 'Programme Coordinator', '065553456', '0795553456', '', 'Irbid', 2, 0),
  (33, 'Layla', 'Ahmad', 'Khalil', 'Assistant Manager', 'Pelnevan', 'Assistant Manager', '065554567', '0795554567', '065554568', 'Amman', 2, 0);
INSERT INTO ContactEmails (eml_cnt_id, eml_Address, eml_Default) VALUES (30, 'saeed@solneren.com', 1), (31, 'asem@pelnevan.org', 1), (32, 'hala@solneren.com', 1),
  (33, 'assistant@mail.example', 1);
INSERT INTO Messages (msgID, msgFrom, msgFromContact_ID, msgTo, msgSubject, msgBody, msgFolder, msgRead, msgRecieved, msgAccount, msgSize, msgSent) VALUES
  (30, 'hala@solneren.com', 32, 'user@mail.example', 'Course schedule', 'Hello, the course schedule for next term is attached.', 4, 1, '2026-11-20 10:05:00', 'user@mail.example', '8 KB', '2026-11-20 10:04:00'),
  (31, 'asem@pelnevan.org', 31, 'user@mail.example', 'Weekly meeting', 'A reminder of the weekly meeting on Sunday at ten.', 4, 1, '2026-11-25 08:30:00', 'user@mail.example', '6 KB', '2026-11-25 08:29:00'),
  (33, 'asem@pelnevan.org', 31, 'user@mail.example', 'Monthly report', 'Please review the monthly report and send your notes.', 4, 0, '2026-12-01 09:15:00', 'user@mail.example', '12 KB', '2026-12-01 09:14:00'),
  (34, 'info@solneren.com', 0, 'user@mail.example', 'C.V. request', 'Greetings, please send us the C.V. of Mr. Saeed. Thank you.', 4, 0, '2026-12-02 11:40:00', 'user@mail.example', '7 KB', '2026-12-02 11:39:00'),
  (35, 'hala@solneren.com', 32, 'user@mail.example', 'Course date', 'The new course starts next Monday in the second hall.', 4, 0, '2026-12-03 13:20:00', 'user@mail.example', '6 KB', '2026-12-03 13:19:00'),
  (36, 'user@mail.example', 0, 'saeed@solneren.com', 'Thank you', 'Thank you for your work on the last course.', 6, 1, '2026-11-18 14:00:00', 'user@mail.example', '5 KB', '2026-11-18 14:00:00'),
  (37, 'user@mail.example', 0, 'asem@pelnevan.org', 'Draft: training plan', 'Training plan for the next quarter:', 8, 1, '2026-11-28 16:10:00', 'user@mail.example', '4 KB', '2026-11-28 16:10:00'),
  (38, 'offers@deals.example', 0, 'user@mail.example', 'Special offer', 'Win a prize now!', 9, 0, '2026-11-29 07:00:00', 'user@mail.example', '3 KB', '2026-11-29 06:59:00'),
  (39, 'hala@solneren.com', 32, 'user@mail.example', 'Old reminder', 'A reminder to hand in the papers.', 7, 1, '2026-11-10 12:00:00', 'user@mail.example', '4 KB', '2026-11-10 11:59:00');
INSERT INTO Tasks (Task_ID, Task_Subject, Task_StartDate, Task_DueDate, Task_StatusID, Task_PriorityID, Task_Complete, Task_Description, Task_IsReminder, Task_ReminderDate, Task_ReminderTime, Task_ModifiedDate, Task_CompletedDate, Task_DayReminderState) VALUES
  (1, 'Prepare the courses report', '2026-12-01 00:00:00', '2026-12-10 00:00:00', 2, 2, 50, 'A report on this month''s courses.', 0, '1990-01-01 00:00:00', '8:00 AM', '2026-12-01 00:00:00', '2026-12-01 00:00:00', ''),
  (2, 'Review the C.V.s', '2026-12-05 00:00:00', '2026-12-12 00:00:00', 1, 3, 0, 'Review the applicants'' C.V.s.', 0, '1990-01-01 00:00:00', '8:00 AM', '2026-12-05 00:00:00', '2026-12-05 00:00:00', '');
INSERT INTO Notes VALUES (1, 'Call Mr. Asem about the meeting', '2026-12-01 10:00:00', 'Tue 01/12/2026 10:00 AM'), (2, 'Prepare the second hall for the course', '2026-12-03 09:30:00', 'Thu 03/12/2026 9:30 AM');
INSERT INTO Appointments VALUES (1, 'Visit to the training centre', 'Amman', '2026-12-15 09:00:00', '2026-12-15 10:00:00', '9:00 AM', '10:00 AM', '');
INSERT INTO Meetings VALUES (1, 'Training team meeting', 'First hall', 'asem@pelnevan.org', '2026-12-15 13:00:00', '2026-12-15 14:00:00', '1:00 PM', '2:00 PM', '');
INSERT INTO Signatures (Sig_Name, Sig_Account, Sig_Text, Sig_NewMessages, Sig_RepliesForwards) VALUES ('My signature', 'user@mail.example', 'Best regards', 'My signature', 'My signature');
INSERT INTO Tips (tip_Text) VALUES ('Drag a message onto a folder to move it there.'), ('Double-click a message to open it in its own window.'), ('Use follow-up flags to be reminded of important messages.');
