-- Translation.accdb (Part_101): the database the candidate works on in the Access stand-in (SQLite).
create table [In Progress Translations] ([Document Number] LONG primary key, [Title] TEXT(100), [Language] TEXT(20));
insert into [In Progress Translations] values (1, 'Supply contract', 'English');
insert into [In Progress Translations] values (2, 'User guide', 'French');
create table [Work] ([Work Number] LONG primary key, [Work] TEXT(100), [Translator] TEXT(50));
insert into [Work] values (1, 'Contract translation', 'Sami');
insert into [Work] values (2, 'Guide translation', 'Hala');
create table [Translation Projects] ([Project Number] LONG primary key, [Project] TEXT(100), [Client] TEXT(50), [Due] DATETIME);
create table [Old Translations] ([Document Number] LONG primary key, [Title] TEXT(100));
insert into [Old Translations] values (1, 'Old letter');
