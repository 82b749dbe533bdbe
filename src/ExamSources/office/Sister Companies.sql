-- Sister Companies.accdb (Part_98): the database the candidate works on in the Access stand-in (SQLite).
create table [AKMS Exams] ([Exam Code] TEXT(10), [Exam] TEXT(50), [Date] DATETIME, [Place] TEXT(50));
insert into [AKMS Exams] values ('001', 'Financial Accounting', '2009-03-01', 'main hall');
insert into [AKMS Exams] values ('002', 'Auditing Advanced', '2009-04-01', 'main hall');
insert into [AKMS Exams] values ('003', 'Advanced Taxation', '2009-05-01', 'second hall');
insert into [AKMS Exams] values ('004', 'Corporate Finance', '2009-06-01', 'main hall');
create table [Future Exams] ([Place] TEXT(50), [Exam] TEXT(50), [Day] TEXT(10), [Hour] TEXT(10));
create table [Students] ([Student Number] LONG primary key, [Student Name] TEXT(50), [Country] TEXT(50));
insert into [Students] values (1, 'Ahmad Salem', 'Jordan');
insert into [Students] values (2, 'Reem Khaled', 'Egypt');
create table [Certificates] ([Certificate Number] LONG primary key, [Student Number] LONG, [Issue Date] DATETIME);
