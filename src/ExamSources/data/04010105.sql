-- Outlook simulator database, Arabic (file 04010105.accdb, a SQLite database). Seed, run after OutlookSchema.sql; read by OutlookDB.
INSERT INTO Options VALUES (0, 'user@mail.example', 0, 0, 0);
INSERT INTO OutlookFolders VALUES (2, 'Outlook', 0, 0, 0), (3, 'مجلدات محليه', 2, 0, 0), (4, 'علبة الوارد', 3, 2, 0), (5, 'علبة الصادر', 3, 3, 0), (6, 'العناصر المرسلة', 3, 4, 0),
  (7, 'العناصر المحذوفة', 3, 5, 0), (8, 'المسودات', 3, 6, 0), (9, 'بريد إلكتروني غير هام', 3, 7, 0), (12, 'مجلدات البحث', 2, 0, 1);
INSERT INTO ContactFolders VALUES (1, 'جهات الاتصال الخاصة بي', 0), (2, 'جهات الاتصال', 1);
INSERT INTO ContactGroups VALUES (1, 'فريق التدريب', 2);
INSERT INTO Contacts (cnt_id, cnt_FirstName, cnt_middleName, cnt_LastName, cnt_Title, cnt_Company, cnt_JobTitle, cnt_HomePhon, cnt_HomeMobile, cnt_homeFax, cnt_BusinessCity, cnt_fld_id, cnt_grp_id) VALUES
  (30, 'سعيد', 'محمود', 'الخطيب', 'مدرب', 'سولنرن', 'مدرب تقنية معلومات', '065551234', '0795551234', '065551235', 'عمان', 2, 1),
  (31, 'عاصم', 'يوسف', 'النجار', 'مدير', 'بلنيفان', 'مدير التدريب', '065552345', '0795552345', '', 'عمان', 2, 1),
  (32, 'هالة', 'سمير', 'العلي', 'منسقة', 'سولنرن', 'منسقة البرامج', '065553456', '0795553456', '', 'إربد', 2, 0),
  (33, 'ليلى', 'أحمد', 'خليل', 'مساعدة المدير', 'بلنيفان', 'مساعدة المدير', '065554567', '0795554567', '065554568', 'عمان', 2, 0);
INSERT INTO ContactEmails (eml_cnt_id, eml_Address, eml_Default) VALUES (30, 'saeed@solneren.com', 1), (31, 'asem@pelnevan.org', 1), (32, 'hala@solneren.com', 1),
  (33, 'assistant@mail.example', 1);
INSERT INTO Messages (msgID, msgFrom, msgFromContact_ID, msgTo, msgSubject, msgBody, msgFolder, msgRead, msgRecieved, msgAccount, msgSize, msgSent) VALUES
  (30, 'hala@solneren.com', 32, 'user@mail.example', 'جدول الدورات', 'مرحبا، مرفق جدول الدورات للفصل القادم.', 4, 1, '2026-11-20 10:05:00', 'user@mail.example', '8 KB', '2026-11-20 10:04:00'),
  (31, 'asem@pelnevan.org', 31, 'user@mail.example', 'اجتماع الأسبوع', 'نذكركم بموعد اجتماع الأسبوع يوم الأحد الساعة العاشرة.', 4, 1, '2026-11-25 08:30:00', 'user@mail.example', '6 KB', '2026-11-25 08:29:00'),
  (33, 'asem@pelnevan.org', 31, 'user@mail.example', 'تقرير الشهر', 'أرجو مراجعة تقرير الشهر وإرسال ملاحظاتكم.', 4, 0, '2026-12-01 09:15:00', 'user@mail.example', '12 KB', '2026-12-01 09:14:00'),
  (34, 'info@solneren.com', 0, 'user@mail.example', 'طلب السيرة الذاتية', 'تحية طيبة، نرجو تزويدنا بالسيرة الذاتية للأستاذ سعيد. مع الشكر.', 4, 0, '2026-12-02 11:40:00', 'user@mail.example', '7 KB', '2026-12-02 11:39:00'),
  (35, 'hala@solneren.com', 32, 'user@mail.example', 'موعد الدورة', 'تبدأ الدورة الجديدة يوم الاثنين القادم في القاعة الثانية.', 4, 0, '2026-12-03 13:20:00', 'user@mail.example', '6 KB', '2026-12-03 13:19:00'),
  (36, 'user@mail.example', 0, 'saeed@solneren.com', 'شكر وتقدير', 'شكرا لجهودكم في الدورة الماضية.', 6, 1, '2026-11-18 14:00:00', 'user@mail.example', '5 KB', '2026-11-18 14:00:00'),
  (37, 'user@mail.example', 0, 'asem@pelnevan.org', 'مسودة: خطة التدريب', 'خطة التدريب للربع القادم:', 8, 1, '2026-11-28 16:10:00', 'user@mail.example', '4 KB', '2026-11-28 16:10:00'),
  (38, 'offers@deals.example', 0, 'user@mail.example', 'عرض خاص', 'اربح جائزة الآن!', 9, 0, '2026-11-29 07:00:00', 'user@mail.example', '3 KB', '2026-11-29 06:59:00'),
  (39, 'hala@solneren.com', 32, 'user@mail.example', 'تذكير قديم', 'تذكير بتسليم الأوراق.', 7, 1, '2026-11-10 12:00:00', 'user@mail.example', '4 KB', '2026-11-10 11:59:00');
INSERT INTO Tasks (Task_ID, Task_Subject, Task_StartDate, Task_DueDate, Task_StatusID, Task_PriorityID, Task_Complete, Task_Description, Task_IsReminder, Task_ReminderDate, Task_ReminderTime, Task_ModifiedDate, Task_CompletedDate, Task_DayReminderState) VALUES
  (1, 'إعداد تقرير الدورات', '2026-12-01 00:00:00', '2026-12-10 00:00:00', 2, 2, 50, 'تقرير عن الدورات المنعقدة هذا الشهر.', 0, '1990-01-01 00:00:00', '8:00 ص', '2026-12-01 00:00:00', '2026-12-01 00:00:00', ''),
  (2, 'مراجعة السير الذاتية', '2026-12-05 00:00:00', '2026-12-12 00:00:00', 1, 3, 0, 'مراجعة السير الذاتية للمتقدمين.', 0, '1990-01-01 00:00:00', '8:00 ص', '2026-12-05 00:00:00', '2026-12-05 00:00:00', '');
INSERT INTO Notes VALUES (1, 'الاتصال بالأستاذ عاصم بخصوص الاجتماع', '2026-12-01 10:00:00', 'Tue 01/12/2026 10:00 ص'), (2, 'تجهيز القاعة الثانية للدورة', '2026-12-03 09:30:00', 'Thu 03/12/2026 9:30 ص');
INSERT INTO Appointments VALUES (1, 'زيارة مركز التدريب', 'عمان', '2026-12-15 09:00:00', '2026-12-15 10:00:00', '9:00 ص', '10:00 ص', '');
INSERT INTO Meetings VALUES (1, 'اجتماع فريق التدريب', 'القاعة الأولى', 'asem@pelnevan.org', '2026-12-15 13:00:00', '2026-12-15 14:00:00', '1:00 م', '2:00 م', '');
INSERT INTO Signatures (Sig_Name, Sig_Account, Sig_Text, Sig_NewMessages, Sig_RepliesForwards) VALUES ('توقيعي', 'user@mail.example', 'مع أطيب التحيات', 'توقيعي', 'توقيعي');
INSERT INTO Tips (tip_Text) VALUES ('اسحب الرسالة إلى مجلد لنقلها إليه.'), ('انقر نقرا مزدوجا فوق الرسالة لفتحها في نافذة مستقلة.'), ('استخدم علامات المتابعة لتذكيرك بالرسائل المهمة.');
