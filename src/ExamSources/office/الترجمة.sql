-- الترجمة.accdb (Part_34): the database the candidate works on in the Access stand-in (SQLite).
create table [ترجمة انجليزية] ([رقم المستند] LONG primary key, [العنوان] TEXT(100), [اللغة] TEXT(20));
insert into [ترجمة انجليزية] values (1, 'عقد توريد', 'الإنجليزية');
insert into [ترجمة انجليزية] values (2, 'دليل المستخدم', 'الإنجليزية');
create table [الأعمال] ([رقم العمل] LONG primary key, [العمل] TEXT(100), [المترجم] TEXT(50));
create table [مشاريع الترجمة] ([رقم العمل] LONG, [رقم المشروع] LONG, [المحاسب] TEXT(50), [المشروع] TEXT(100));
create table [ترجمة قديمة] ([رقم المستند] LONG primary key, [العنوان] TEXT(100));
insert into [ترجمة قديمة] values (1, 'رسالة قديمة');
