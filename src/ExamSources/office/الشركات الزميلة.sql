-- الشركات الزميلة.accdb (Part_31): the database the candidate works on in the Access stand-in (SQLite).
create table [امتحانات المجمع] ([رمز الامتحان] TEXT(10), [الامتحان] TEXT(50), [التاريخ] DATETIME, [المكان] TEXT(50));
insert into [امتحانات المجمع] values ('001', 'المحاسبة المالية', '2009-03-01', 'القاعة الرئيسية');
insert into [امتحانات المجمع] values ('002', 'التدقيق متقدم', '2009-04-01', 'القاعة الرئيسية');
insert into [امتحانات المجمع] values ('003', 'متقدم الضرائب', '2009-05-01', 'القاعة الثانية');
insert into [امتحانات المجمع] values ('004', 'تمويل الشركات', '2009-06-01', 'القاعة الرئيسية');
create table [امتحانات مستقبلية] ([المكان] TEXT(50), [الامتحان] TEXT(50), [اليوم] TEXT(10), [الساعة] TEXT(10));
create table [الطلاب] ([رقم الطالب] LONG primary key, [اسم الطالب] TEXT(50), [البلد] TEXT(50));
insert into [الطلاب] values (1, 'أحمد سالم', 'الأردن');
insert into [الطلاب] values (2, 'ريم خالد', 'مصر');
create table [الشهادات] ([رقم الشهادة] LONG primary key, [رقم الطالب] LONG, [تاريخ الإصدار] DATETIME);
