-- Browser simulator database (file 04000101.accdb, a SQLite database).
-- Schema and seed; read by InternetDB through DBClass. The first column of each table is its id.
-- Text compares without regard to case, as the Access database the given SQL was written for did.
CREATE TABLE favFolders (fldID INTEGER PRIMARY KEY AUTOINCREMENT, fldName TEXT COLLATE NOCASE, fldParentID INTEGER DEFAULT 0);
CREATE TABLE favorites (favID INTEGER PRIMARY KEY AUTOINCREMENT, favHeader TEXT COLLATE NOCASE, favURL TEXT COLLATE NOCASE, favParentFolder INTEGER DEFAULT 0);
CREATE TABLE ArchFolders (fldID INTEGER PRIMARY KEY AUTOINCREMENT, fldName TEXT COLLATE NOCASE, fldParentID INTEGER DEFAULT 0);
CREATE TABLE Archives (archID INTEGER PRIMARY KEY AUTOINCREMENT, archHeader TEXT COLLATE NOCASE, archURL TEXT COLLATE NOCASE, archParentFolder INTEGER DEFAULT 0);
CREATE TABLE QueArchives (queID INTEGER PRIMARY KEY AUTOINCREMENT, queHeader TEXT COLLATE NOCASE, queURL TEXT COLLATE NOCASE);
CREATE TABLE History (hisID INTEGER PRIMARY KEY AUTOINCREMENT, hisHeader TEXT COLLATE NOCASE, hisURL TEXT COLLATE NOCASE, hisLastDate TEXT COLLATE NOCASE, hisVisited INTEGER DEFAULT 0, hisRefresh BOOLEAN DEFAULT 0);
CREATE TABLE PrintedPages (prtID INTEGER PRIMARY KEY AUTOINCREMENT, prtHeader TEXT COLLATE NOCASE, prtFooter TEXT COLLATE NOCASE, hisID INTEGER, prtHoizental BOOLEAN, prtNumberOfCopies INTEGER, prtPrintToFile BOOLEAN,
  prtPageRange INTEGER, prtPageRangePrinted TEXT COLLATE NOCASE, prtPrintAllLinkedDocuments BOOLEAN, prtPrintTableOfLinks BOOLEAN, prtCollateCopies BOOLEAN);
CREATE TABLE PageSetup (pagID INTEGER PRIMARY KEY, pagHeader TEXT COLLATE NOCASE, pagTail TEXT COLLATE NOCASE, pagHorizantal BOOLEAN, pagTopMargins INTEGER, pagButtomMargins INTEGER, pagRightMargins INTEGER,
  pagLeftMargins INTEGER, pagPrintBackground BOOLEAN, pagEnableShrink BOOLEAN, pagHeader1 INTEGER, pagHeader2 INTEGER, pagHeader3 INTEGER, pagTail1 INTEGER, pagTail2 INTEGER, pagTail3 INTEGER);
CREATE TABLE ExplorerHeaderFooter (hfID INTEGER PRIMARY KEY, hfName TEXT COLLATE NOCASE, hfNameAr TEXT COLLATE NOCASE);
CREATE TABLE InternetOptions (optID INTEGER PRIMARY KEY, optHomePage TEXT COLLATE NOCASE, optShowImages BOOLEAN, optStatusBar BOOLEAN, optPopUpBlocker BOOLEAN, optDefaultBrowser BOOLEAN,
  nudHistoryPageDays INTEGER, nudHistoryDiskSpace INTEGER, rdHistoryTemporaryInternetFiles INTEGER, trackbarInternetSecurity INTEGER, trackbarIntraInternetSecurity INTEGER,
  trackbarTrustedSitesSecurity INTEGER, trackbarRestrictedSitesSecurity INTEGER, optSecurityLevelEnableProtectedMode INTEGER, optIntraNetSecurityEnableProtectedMode INTEGER,
  optTrustedSecurityEnableProtectedMode INTEGER, optRestrictedSecurityEnableProtectedMode INTEGER, optFavoritesShow BOOLEAN);
CREATE TABLE TrustedRestrictedSites (trus_rest_ID INTEGER PRIMARY KEY AUTOINCREMENT, trus_rest_Sites_Address TEXT COLLATE NOCASE, trus_rest_Type BOOLEAN, trus_rest_Require_Server_Verification BOOLEAN);
CREATE TABLE URLAction (pac_id INTEGER PRIMARY KEY AUTOINCREMENT, pac_action INTEGER, pac_his_id INTEGER);
CREATE TABLE SearchHistory (schID INTEGER PRIMARY KEY AUTOINCREMENT, schWord TEXT COLLATE NOCASE);
CREATE TABLE URLLinks (Url TEXT COLLATE NOCASE, AUrl TEXT COLLATE NOCASE, urlLocationName TEXT COLLATE NOCASE);
CREATE TABLE NewTabs (NewTabID INTEGER PRIMARY KEY AUTOINCREMENT, NewTabHeader TEXT COLLATE NOCASE, NewTabUrl TEXT COLLATE NOCASE, OpNewTab INTEGER, OpNewOpenTab INTEGER);

INSERT INTO favFolders (fldID, fldName, fldParentID) VALUES (1, 'Links', 0);
INSERT INTO ArchFolders (fldID, fldName, fldParentID) VALUES (1, 'Last Week', 0), (2, 'Today', 0), (3, 'الأسبوع الماضي', 0), (4, 'اليوم', 0);
INSERT INTO Archives (archHeader, archURL, archParentFolder) VALUES ('AKMS', 'http://www.akms.org/default_en_true', 1), ('TAG Academies', 'http://www.tag-academies.com/default_en_true', 1),
  ('Home', 'http://www.agcaitc.com/default_en_true', 2), ('سولنرن', 'http://www.solneren.com/default_ar_true', 3), ('زنلدكس', 'http://www.zenledex.org/default_ar_true', 3),
  ('الصفحة الرئيسية', 'http://www.agcaitc.com/default_ar_true', 4);
INSERT INTO InternetOptions VALUES (1, 'http://www.agcaitc.com/', 1, 1, 1, 0, 20, 250, 0, 5, 5, 10, 20, 1, 0, 0, 1, 0);
INSERT INTO PageSetup VALUES (1, '&w&bPage &p of &P', '&u&b&d', 0, 19, 19, 19, 19, 0, 1, 1, 0, 4, 2, 0, 6);
INSERT INTO ExplorerHeaderFooter VALUES (0, '-Empty-', '-فارغ-'), (1, 'Title', 'العنوان'), (2, 'URL', 'عنوان URL'), (3, 'Page #', 'رقم الصفحة'),
  (4, 'Page # of total pages', 'رقم الصفحة من إجمالي الصفحات'), (5, 'Total pages', 'إجمالي الصفحات'), (6, 'Date in short format', 'التاريخ بتنسيق قصير'),
  (7, 'Date in long format', 'التاريخ بتنسيق طويل'), (8, 'Time', 'الوقت'), (9, 'Time in 24-hour format', 'الوقت بتنسيق 24 ساعة'), (10, '-Custom-', '-مخصص-');
INSERT INTO TrustedRestrictedSites VALUES (1, 'https://www.agcaitc.com', 0, 1);
INSERT INTO History (hisHeader, hisURL, hisLastDate, hisVisited, hisRefresh) VALUES ('agcaitc_ar_true.htm', 'http://www.agcaitc.com/default_ar_true', '01/01/2026', 1, 0);
INSERT INTO URLLinks VALUES
  ('http://www.agcaitc.com/default_ar_true', 'agcaitc_ar_true.htm', 'الصفحة الرئيسية'), ('http://www.agcaitc.com/default_ar_false', 'agcaitc_ar_false.htm', 'الصفحة الرئيسية'),
  ('http://www.agcaitc.com/default_en_true', 'agcaitc_en_true.htm', 'Home'), ('http://www.agcaitc.com/default_en_false', 'agcaitc_en_false.htm', 'Home'),
  ('http://www.solneren.com/default_ar_true', 'solneren_ar_true.htm', 'سولنرن'), ('http://www.solneren.com/default_ar_false', 'solneren_ar_false.htm', 'سولنرن'),
  ('http://www.zenledex.org/default_ar_true', 'zenledex_ar_true.htm', 'زنلدكس'), ('http://www.zenledex.org/default_ar_false', 'zenledex_ar_false.htm', 'زنلدكس'),
  ('http://www.tag-academies.com/default_en_true', 'tag-academies_en_true.htm', 'TAG Academies'), ('http://www.tag-academies.com/default_en_false', 'tag-academies_en_false.htm', 'TAG Academies'),
  ('http://www.akms.org/default_en_true', 'akms_en_true.htm', 'AKMS'), ('http://www.akms.org/default_en_false', 'akms_en_false.htm', 'AKMS'),
  ('http://search.agcaitc.com/noresults.htm/default_ar_true', 'noresults_ar_true.htm', 'بحث'), ('http://search.agcaitc.com/noresults.htm/default_ar_false', 'noresults_ar_false.htm', 'بحث'),
  ('http://search.agcaitc.com/noresults.htm/default_en_true', 'noresults_en_true.htm', 'Search'), ('http://search.agcaitc.com/noresults.htm/default_en_false', 'noresults_en_false.htm', 'Search');
