-- الترجمة.accdb (Part_34): the database the candidate works on in the Access stand-in (SQLite).
create table [ترجمات حالية] ([رقم المستند] LONG primary key, [العنوان] TEXT(100), [اللغة] TEXT(20));
insert into [ترجمات حالية] values (1, 'عقد توريد', 'الإنجليزية');
insert into [ترجمات حالية] values (2, 'دليل المستخدم', 'الفرنسية');
create table [الأعمال] ([رقم العمل] LONG primary key, [العمل] TEXT(100), [المترجم] TEXT(50));
insert into [الأعمال] values (1, 'ترجمة عقد', 'سامي');
insert into [الأعمال] values (2, 'ترجمة دليل', 'هالة');
create table [مشاريع الترجمة] ([رقم المشروع] LONG primary key, [المشروع] TEXT(100), [العميل] TEXT(50), [الموعد] DATETIME);
create table [ترجمة قديمة] ([رقم المستند] LONG primary key, [العنوان] TEXT(100));
insert into [ترجمة قديمة] values (1, 'رسالة قديمة');
