-- الأكاديميات.accdb (Part_27): the database the candidate works on in the Access stand-in (SQLite).
create table [البرنامج التدريبي] ([رقم البرنامج] SHORT primary key, [اسم البرنامج] TEXT(50), [الفصل] TEXT(20), [الساعات] TEXT(10));
create table [المجامع] ([رقم المجمع] SHORT primary key, [اسم المجمع] TEXT(50));
insert into [المجامع] values (1, 'أكا');
insert into [المجامع] values (2, 'المجمع البريطاني');
insert into [المجامع] values (6, 'سيما');
create table [options] ([إظهار شريط الحالة] YESNO, [جزء التنقل] TEXT(20));
insert into [options] values (0, 'نموذج');
