-- Academies.accdb (Part_94): the database the candidate works on in the Access stand-in (SQLite).
create table [Training Program] ([Program Number] SHORT primary key, [Program Name] TEXT(50), [Semester] TEXT(20), [Hours] TEXT(10));
create table [Societies] ([Society Number] SHORT primary key, [Society Name] TEXT(50));
insert into [Societies] values (1, 'ACCA');
insert into [Societies] values (2, 'ICAEW');
insert into [Societies] values (6, 'CIMA');
create table [options] ([Show Status Bar] YESNO, [Navigation Pane] TEXT(20));
insert into [options] values (0, 'Forms');
