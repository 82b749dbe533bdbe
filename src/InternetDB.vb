' Stores and reads a browser's data in a local database through DBClass, using the connection
' string strGlobalInternetDNS. The data covers favorites and their folder tree, archives, history,
' printed pages, options, trusted and restricted sites, page setup, URL actions, search words, URL
' link mappings and new tabs. Every member is Shared and builds SQL text by concatenation: text
' values pass through SqlString, while numbers and Booleans are inserted as bare text. Folder and
' page rows point to their parent through an id, where 0 means top level, and the nested Procedurs
' class turns those rows into TreeView and menu items, finding parents with GetParentNode. Search
' words become addresses through NavigateWebTitle, NavigateTitle and GetUrlPath, which read the
' shared objOptions, objGlobalCandidate and LastAction.
Imports System.Data.SqlServerCe
Imports FenlaNia.TORVATEC.DataAccessLayer
Public Class InternetDB
#Region "variables"
  ''' <summary>
  ''' Only CheckMoveDistination writes this flag, and only ever to True. A caller must reset it to
  ''' False before each check, or a True from an earlier check carries into the next result.
  ''' </summary>
  Public Shared bolFlag As Boolean = False

#End Region
#Region "Favorite"
  ''' <summary>
  ''' strSelect is appended straight after the table name, so it must begin with a space. For
  ''' example, " where favParentFolder=3" gives "select * from favorites where favParentFolder=3".
  ''' Any failure returns Nothing rather than an empty table, so callers must test for Nothing.
  ''' </summary>
  Public Shared Function GetAllFavorites(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String = "select * from favorites" & strSelect
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Overwrites the header, URL and parent folder of the favorite whose favID is intID. Passing 0
  ''' as intParentID makes it a top-level page, the case LoadPages puts at the tree root.
  ''' </summary>
  Public Shared Sub UpdateFavorite(ByVal intID As Integer, ByVal strHeader As String, ByVal strURL As String, ByVal intParentID As Integer)
    Dim strSql As String
    ' Text fields are quoted after SqlString doubles their apostrophes, so a header of "it's" is
    ' stored through the literal 'it''s'. The integer ids go in unquoted through CStr.
    strSql = "Update favorites set favHeader = '" & SqlString(strHeader) & "',favURL = '" & SqlString(strURL) & "',favParentFolder  =  " & CStr(intParentID) & " Where favID = " & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
    ''' <summary>
    ''' favID is left out of the column list, so the database assigns it. intParentFolder is a
    ''' favFolders fldID, or 0 for top level. Errors are not caught here and reach the caller.
    ''' </summary>
    Public Shared Sub AddFavorite(ByVal strHeader As String, ByVal strURL As String, ByVal intParentFolder As Integer)
    Dim strSql As String
    strSql = "INSERT INTO favorites ( favHeader, favURL, favParentFolder)" & _
    "VALUES ('" & SqlString(strHeader) & "','" & SqlString(strURL) & "'," & CStr(intParentFolder) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Removes a single favorite row by id. Any folder holding it is left untouched.
  ''' </summary>
  Public Shared Sub DeleteFavorite(ByVal intID As Integer)
    Dim strSql As String
    strSql = "delete from favorites where favID=" & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Removes only the favorites placed directly in folder intFldID; nested folders are not touched.
  ''' DeleteSubFolders calls this once for each descendant folder.
  ''' </summary>
  Public Shared Sub DeleteSubFavorites(ByVal intFldID As Integer)
    Dim strSql As String
    strSql = "delete from favorites where favParentFolder=" & CStr(intFldID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
#End Region
#Region "ArchFolders"

  ''' <summary>
  ''' ArchFolders uses the same fldID, fldName and fldParentID column names as favFolders, so the
  ''' FieldsName constants for both folder kinds hold equal values. strSelect follows the same
  ''' leading-space rule as GetAllFavorites.
  ''' </summary>
  Public Shared Function GetArchFolders(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String = "select * from ArchFolders" & strSelect
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
#End Region
#Region "Archives"
  ''' <summary>
  ''' Returns the Archives rows, optionally filtered by strSelect, which needs a leading space. It
  ''' gives Nothing on any error.
  ''' </summary>
  Public Shared Function GetAllArchives(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String = "select * from Archives" & strSelect
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Unlike the favorite deletions, this method catches and discards every exception, so a failed
  ''' delete gives the caller no sign.
  ''' </summary>
  Public Shared Sub DeleteArchive(ByVal intID As Integer)
    Try
      Dim strSql As String
      strSql = "delete from Archives where archID=" & CStr(intID)
      DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Deletes archives whose archParentFolder is intFldID. DeleteSubFoldersArch relies on it per
  ''' folder, and errors are swallowed as in DeleteArchive.
  ''' </summary>
  Public Shared Sub DeleteSubArchive(ByVal intFldID As Integer)
    Try
      Dim strSql As String
      strSql = "delete from Archives where archParentFolder=" & CStr(intFldID)
      DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
    Catch ex As Exception

    End Try
  End Sub
#End Region
#Region "QueArchived"
  ''' <summary>
  ''' Reads the QueArchives table, optionally filtered by strSelect with a leading space. It gives
  ''' Nothing on failure.
  ''' </summary>
  Public Shared Function GetAllArchivesQue(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String = "select * from QueArchives" & strSelect
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

#End Region
#Region "History"
  ''' <summary>
  ''' Returns every History row with no filter or ordering.
  ''' </summary>
  Public Shared Function GetHistory() As DataTable
    Try
      Dim strSql As String = "select * from History"  'showall
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Always inserts a new row; it does not check whether the URL is already present. VisitHistory
  ''' and UpdateHistoryRefresh later act on the first row whose hisURL matches.
  ''' </summary>
  Public Shared Sub AddToHistory(ByVal strHeader As String, ByVal strURL As String, ByVal datLastDate As Date, ByVal intVisited As Integer)
    Dim strSql As String
    ' The date is turned into text with CStr, so its format follows the current culture, and it is
    ' quoted like a string. VisitHistory writes Now.Date in the same way.
    strSql = "INSERT INTO History ( hisHeader, hisURL, hisLastDate, hisVisited)" & _
    "VALUES ('" & SqlString(strHeader) & "','" & SqlString(strURL) & "','" & CStr(datLastDate) & "'," & CStr(intVisited) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Increments the visit count of the first History row with this exact URL and stamps today's
  ''' date. A row for the URL must already exist: with no match, Rows(0) throws, and with no Try
  ''' here the exception reaches the caller.
  ''' </summary>
  Public Shared Sub VisitHistory(ByVal strURL As String)
    Dim strSql As String
    strSql = "select * from History Where hisURL = '" & SqlString(strURL) & "'"
    Dim tblHistory As DataTable = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Dim intid As Integer = tblHistory.Rows(0).Item("hisID")
    ' The stored count plus one: a row showing 4 visits is written back as 5.
    Dim intVisitedi As Integer = (tblHistory.Rows(0).Item("hisVisited") + 1)
    ' Now.Date drops the time of day, so every visit on the same day stores the same hisLastDate
    ' value.
    strSql = "Update History set hisLastDate = '" & Now.Date & "',hisVisited = " & CStr(intVisitedi) & " Where hisID = " & CStr(intid)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Finds a history row from a local page name. For an English candidate, "about_en_true.htm"
  ''' loses its language and image suffix to become "about". The query then matches headers
  ''' beginning with "about" and returns the first column of the first match. The result is 0 when
  ''' nothing matches or anything fails.
  ''' </summary>
  Public Shared Function GetHistoryPageID(ByVal strLocationName As String) As Integer
    Try
      Dim tblHistory As DataTable
      Dim strSql As String
      Dim strTrue_false As String = "en"
      ' Only the current language's suffix is stripped. A name carrying the other language's
      ' suffix keeps it and is unlikely to match.
      If objGlobalCandidate.CAN_Language = Language.Arabic Then strTrue_false = "ar"
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_true.htm", "")
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_false.htm", "")
      ' The SQL joins the name and '%' with +, making a prefix match. Because SqlString only
      ' doubles quotes, a % or _ inside the name also acts as a LIKE wildcard.
      strSql = "select * from History Where hisHeader like '" & SqlString(strLocationName) & "' + '%'"
      tblHistory = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
      If tblHistory.Rows.Count = 0 Then Return 0
      Return tblHistory.Rows(0).Item(0)
    Catch ex As Exception
      Return 0
    End Try
  End Function
  ''' <summary>
  ''' Performs the same prefix lookup as GetHistoryPageID but returns all matching rows. It never
  ''' returns an empty table: no match and any error both give Nothing.
  ''' </summary>
  Public Shared Function GetHistoryPage(ByVal strLocationName As String) As DataTable
    Try
      Dim tblHistory As DataTable
      Dim strSql As String
      Dim strTrue_false As String = "en"
      If objGlobalCandidate.CAN_Language = Language.Arabic Then strTrue_false = "ar"
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_true.htm", "")
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_false.htm", "")
      strSql = "select * from History Where hisHeader like '" & SqlString(strLocationName) & "' + '%'"
      tblHistory = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
      If tblHistory.Rows.Count > 0 Then
        Return tblHistory
      Else : Return Nothing
      End If
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Marks the first History row with this exact URL as refreshed (hisRefresh = 1) and stamps
  ''' today's date. The visit count is unchanged. As in VisitHistory, a missing row makes Rows(0)
  ''' throw to the caller.
  ''' </summary>
  Public Shared Sub UpdateHistoryRefresh(ByVal strURL As String)
    Dim tblHistory As DataTable
    Dim strSql As String
    strSql = "select * from History Where hisURL = '" & SqlString(strURL) & "'"
    tblHistory = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Dim intID As Integer = tblHistory.Rows(0).Item("hisID")
    strSql = "Update History set hisRefresh = " & CStr(1) & ", hisLastDate = '" & Now.Date & "'  Where hisID = " & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
#End Region
#Region "Page Printed"
  ''' <summary>
  ''' A blank or whitespace strSelect returns every printed page. Any other text is treated as a
  ''' clause such as "where hisID=5" and limited to the first row by Top 1. A Nothing argument fails
  ''' at Trim and comes back as Nothing.
  ''' </summary>
  Public Shared Function GetPrintedPages(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String
      If strSelect.Trim.Length = 0 Then
        strSql = "select * from PrintedPages"
      Else
        strSql = "select Top 1 * from PrintedPages " & strSelect
      End If

      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Inserts one print record. intPage is stored in the hisID column, which ties the record to a
  ''' History row; FieldsName.prtPage names that same column.
  ''' </summary>
  Public Shared Sub PrintPage(ByVal strPageHeader As String, ByVal strPageFooter As String, ByVal intPage As Integer, ByVal bolHorizental As Boolean, ByVal intNumberOfCopies As Integer, _
                              ByVal bolPrintToFile As Boolean, ByVal intPageRange As Integer, ByVal strPageRangePrinted As String, ByVal bolPrintAllLinkedDocuments As Boolean, _
                              ByVal bolPrintTableOfLinks As Boolean, ByVal bolCollateCopies As Boolean)
    Dim strSql As String
    ' Booleans are written unquoted as the words True and False through CStr. The two text fields
    ' and the page range string go through SqlString inside quotes.
    strSql = "INSERT INTO PrintedPages ( prtHeader, prtFooter, hisID, prtHoizental, prtNumberOfCopies, prtPrintToFile, prtPageRange, prtPageRangePrinted, prtPrintAllLinkedDocuments, prtPrintTableOfLinks, prtCollateCopies)" & _
    "VALUES ('" & SqlString(strPageHeader) & "','" & SqlString(strPageFooter) & "'," & CStr(intPage) & " ," & CStr(bolHorizental) & " ," & CStr(intNumberOfCopies) & " ," & _
    CStr(bolPrintToFile) & " ," & CStr(intPageRange) & " ,'" & SqlString(strPageRangePrinted) & "' ," & CStr(bolPrintAllLinkedDocuments) & " ," & CStr(bolPrintTableOfLinks) & " ," & CStr(bolCollateCopies) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
#End Region
#Region "FavFolder"

  ''' <summary>
  ''' Returns favFolders rows, optionally filtered by strSelect with a leading space.
  ''' GetParentNode-based loaders expect a parent's row before its children's rows.
  ''' </summary>
  Public Shared Function GetFavFolders(Optional ByVal strSelect As String = "") As DataTable
    Try
      Dim strSql As String = "select * from favFolders" & strSelect
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Reads the highest fldID, which CreateNewFolder's caller can use to learn the id just assigned.
  ''' On an empty table max returns NULL, its conversion to Integer throws, and the Catch turns that
  ''' into 0.
  ''' </summary>
  Public Shared Function GetLastFolders() As Integer
    Dim strSql As String
    strSql = "select max(fldID) from favFolders"
    Try
      Dim tblFolders As DataTable = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
      Return tblFolders.Rows(0).Item(0)
    Catch ex As Exception
      Return 0
    End Try
  End Function
  ''' <summary>
  ''' Creates a folder under intParentFolder, or at top level for 0. fldID is assigned by the
  ''' database and is not returned here.
  ''' </summary>
  Public Shared Sub CreateNewFolder(ByVal strFolderName As String, ByVal intParentFolder As Integer)
    Dim strSql As String
    strSql = "INSERT INTO favFolders ( fldName, fldParentID)" & _
    "VALUES ('" & SqlString(strFolderName) & "'," & CStr(intParentFolder) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Renames a folder and sets its parent in one statement, which is how a folder is moved.
  ''' CheckMoveDistination tells whether the new parent lies inside the folder's own subtree.
  ''' </summary>
  Public Shared Sub UpdateFolder(ByVal intID As Integer, ByVal strName As String, ByVal intParentID As Integer)
    Dim strSql As String
    strSql = "Update favFolders set fldName = '" & SqlString(strName) & "',fldParentID = " & CStr(intParentID) & " Where fldID=" & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Deletes only the folder row. Its subfolders and favorites stay unless DeleteSubFolders and
  ''' DeleteSubFavorites are also called.
  ''' </summary>
  Public Shared Sub DeleteOneFolder(ByVal intID As Integer)
    Dim strSql As String
    strSql = "Delete from favFolders where fldID=" & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Removes every descendant folder of intID, and the favorites inside them, depth first. Folder
  ''' intID itself and its own direct favorites remain for the caller to delete. For a chain 1→2→3,
  ''' DeleteSubFolders(1) recurses to 2 and then to 3, which has no children. It then deletes 3's
  ''' favorites and folder 3, then 2's favorites and folder 2.
  ''' </summary>
  Public Shared Sub DeleteSubFolders(ByVal intID As Integer)
    Dim strSql As String
    strSql = "select * from favFolders where fldParentID=" & CStr(intID)
    Dim tblSubFolder As DataTable = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    ' The child list is read once before the loop, so the deletions made by the recursion do not
    ' disturb the rows being iterated.
    For Each row As DataRow In tblSubFolder.Rows
      If tblSubFolder.Rows.Count <> 0 Then
        ' row(0) is taken as the folder id, so fldID must be the first column of favFolders.
        DeleteSubFolders(row(0))
        DeleteSubFavorites(row(0))
        DeleteOneFolder(row(0))
      Else
        DeleteOneFolder(row(0))
        DeleteSubFavorites(row(0))
      End If
    Next
  End Sub
  ''' <summary>
  ''' Mirrors DeleteSubFolders for archive folders: it recurses on each child, clears that child's
  ''' archives, then deletes the child row. Folder intID itself is left to the caller.
  ''' </summary>
  Public Shared Sub DeleteSubFoldersArch(ByVal intID As Integer)
    Dim strSql As String
    strSql = "select * from ArchFolders where fldParentID=" & CStr(intID)
    Dim tblSubFolder As DataTable = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    For Each row As DataRow In tblSubFolder.Rows
      If tblSubFolder.Rows.Count <> 0 Then
        DeleteSubFoldersArch(row(0))
        DeleteSubArchive(row(0))
        DeleteOneFolderArch(row(0))
      Else
        DeleteOneFolderArch(row(0))
        DeleteSubArchive(row(0))
      End If
    Next
  End Sub
  ''' <summary>
  ''' Deletes one archive folder row by id. It leaves the archives inside and the subfolders for the
  ''' other deletion methods.
  ''' </summary>
  Public Shared Sub DeleteOneFolderArch(ByVal intID As Integer)
    Dim strSql As String
    strSql = "Delete from archFolders where fldID=" & CStr(intID)
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub


#End Region
#Region "InternetOptions"

  ''' <summary>
  ''' Copies the first InternetOptions row into the shared objOptions. At least one row must exist,
  ''' and with no Try any read error reaches the caller.
  ''' </summary>
  Public Shared Sub GetOptions()
    Dim tblOptions As DataTable
    Dim strSql As String
    strSql = "select * from InternetOptions"
    tblOptions = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    With objOptions
      ' Concatenating with "" turns a DBNull home page into an empty string instead of failing the
      ' assignment.
      .HomePage = "" & tblOptions.Rows(0).Item("optHomePage")
      ' These flags are assigned directly, so their columns must hold values. Only the history and
      ' security settings below pass through CheckNull.
      .ShowImages = tblOptions.Rows(0).Item("optShowImages")
      .ShowStatusBar = tblOptions.Rows(0).Item("optStatusBar")
      .ShowPopUpBlocker = tblOptions.Rows(0).Item("optPopUpBlocker")
      .ShowDefaultBrowser = tblOptions.Rows(0).Item("optDefaultBrowser")
      .ShowHistPagDays = CheckNull(tblOptions.Rows(0).Item("nudHistoryPageDays"))
      .ShowHistDiskSpace = CheckNull(tblOptions.Rows(0).Item("nudHistoryDiskSpace"))
      .ShowHistTemporaryInternetFiles = CheckNull(tblOptions.Rows(0).Item("rdHistoryTemporaryInternetFiles"))
      .ShowTrackBarInternetSecurity = CheckNull(tblOptions.Rows(0).Item("trackbarInternetSecurity"))
      .ShowTrackBarIntraInternetSecurity = CheckNull(tblOptions.Rows(0).Item("trackbarIntraInternetSecurity"))
      .ShowTrackBarTrustedSitesSecurity = CheckNull(tblOptions.Rows(0).Item("trackbarTrustedSitesSecurity"))
      .ShowTrackBarRestrictedSitesSecurity = CheckNull(tblOptions.Rows(0).Item("trackbarRestrictedSitesSecurity"))
      .ShowSecurityLevelEnableProtectedMode = tblOptions.Rows(0).Item("optSecurityLevelEnableProtectedMode")
      .ShowIntraNetSecurityEnableProtectedMode = tblOptions.Rows(0).Item("optIntraNetSecurityEnableProtectedMode")
      .ShowTrustedSecurityEnableProtectedMode = tblOptions.Rows(0).Item("optTrustedSecurityEnableProtectedMode")
      .ShowRestrictedSecurityEnableProtectedMode = tblOptions.Rows(0).Item("optRestrictedSecurityEnableProtectedMode")
      .ShowFavorites = tblOptions.Rows(0).Item("optFavoritesShow")
    End With
  End Sub
  ''' <summary>
  ''' Writes objOptions back into the first InternetOptions row, the reverse of GetOptions. The row
  ''' is read through an adapter so that the same adapter can push the changes back with Update.
  ''' Only the first row is changed.
  ''' </summary>
  Public Shared Sub SetInternetOptions()
    Dim strSql As String
    strSql = "select * from InternetOptions"
    ' The adapter is handed to ExecuteSelect and reused below. SqliteCommandBuilder generates its
    ' UPDATE from the adapter's SELECT, so both steps must use this one instance.
    Dim adaOptions As New Mono.Data.Sqlite.SqliteDataAdapter
    Dim tblOptions As DataTable = DBClass.ExecuteSelect(adaOptions, strSql, strGlobalInternetDNS)
    Dim row As DataRow
    row = tblOptions.Rows(0)
    With objOptions
      row.Item("optHomePage") = .HomePage
      row.Item("optShowImages") = .ShowImages
      row.Item("optStatusBar") = .ShowStatusBar
      row.Item("optPopUpBlocker") = .ShowPopUpBlocker
      row.Item("optDefaultBrowser") = .ShowDefaultBrowser
      row.Item("nudHistoryPageDays") = .ShowHistPagDays
      row.Item("nudHistoryDiskSpace") = .ShowHistDiskSpace
      row.Item("rdHistoryTemporaryInternetFiles") = .ShowHistTemporaryInternetFiles
      row.Item("trackbarInternetSecurity") = .ShowTrackBarInternetSecurity
      row.Item("trackbarIntraInternetSecurity") = .ShowTrackBarIntraInternetSecurity
      row.Item("trackbarTrustedSitesSecurity") = .ShowTrackBarTrustedSitesSecurity
      row.Item("trackbarRestrictedSitesSecurity") = .ShowTrackBarRestrictedSitesSecurity
      row.Item("optSecurityLevelEnableProtectedMode") = .ShowSecurityLevelEnableProtectedMode
      row.Item("optIntraNetSecurityEnableProtectedMode") = .ShowIntraNetSecurityEnableProtectedMode
      row.Item("optTrustedSecurityEnableProtectedMode") = .ShowTrustedSecurityEnableProtectedMode
      row.Item("optRestrictedSecurityEnableProtectedMode") = .ShowRestrictedSecurityEnableProtectedMode
      row.Item("optFavoritesShow") = .ShowFavorites
    End With
    ' The command builder derives the UPDATE statement from "select * from InternetOptions".
    ' Update then sends only the rows whose values were changed above.
    Dim ocb As New Mono.Data.Sqlite.SqliteCommandBuilder(adaOptions)
    adaOptions.UpdateCommand = ocb.GetUpdateCommand
    adaOptions.Update(tblOptions)
    adaOptions = Nothing
    ' Empties the local copy after Update has already run. No further Update follows, so the
    ' stored row is not affected.
    tblOptions.Rows.Clear()

  End Sub
#End Region
#Region "Trusted Restricted Sites"
  ''' <summary>
  ''' Stores each address listed in lstSites under SitesTypes, skipping addresses already saved for
  ''' that type. An empty list, or a lookup that returns Nothing, exits with nothing written. Any
  ''' later exception is caught and discarded, so inserts made before a failure remain.
  ''' </summary>
  Public Shared Sub TrustedRestrictedSites(ByVal lstSites As ListView, ByVal SitesTypes As Integer, ByVal Require_Server_Verification As Boolean)
    Try
      If lstSites.Items.Count = 0 Then Exit Sub
      Dim tblTrustedRestrictedSites As DataTable
      ' Start1 is declared Object, so SubItems and text resolve by late binding at run time.
      ' SubItems(0) of a ListViewItem is the item's own text, here the site address.
      Dim Start1 As Object
      Dim tblTrustedRis As Boolean
      Dim i As Integer
      Dim j As Integer
      Dim strSql1 As String
      Dim K As Integer
      Dim strSql As String
      tblTrustedRestrictedSites = GetTrustedRestrictedSites(SitesTypes)
      If tblTrustedRestrictedSites Is Nothing Then Exit Sub
      If tblTrustedRestrictedSites.Rows.Count > 0 Then

        ' The stored table is read once before this loop. Two equal addresses within lstSites are
        ' therefore not checked against each other, and both get inserted.
        For K = 0 To lstSites.Items.Count - 1
          Start1 = lstSites.Items(K)
          tblTrustedRis = False
          For j = 0 To tblTrustedRestrictedSites.Rows.Count - 1
            ' ItemArray(1) is the second column of the stored row, the address, when columns are
            ' in insert order. The match is exact text equality.
            If Start1.SubItems(0).text = tblTrustedRestrictedSites.Rows(j).ItemArray(1) Then
              tblTrustedRis = True
              Exit For
            End If
          Next
          If Not (tblTrustedRis) Then
            ' The type is written as the integer SitesTypes, and the verification flag as the bare
            ' word True or False.
            strSql = "INSERT INTO TrustedRestrictedSites (trus_rest_Sites_Address,trus_rest_Type,trus_rest_Require_Server_Verification) VALUES ('" & SqlString(Start1.SubItems(0).text) & "', " & SitesTypes & " , " & Require_Server_Verification & " )"
            DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
          End If
          Start1 = Nothing
        Next
      Else

        ' With nothing stored yet for this type, every listed address is inserted without
        ' comparison.
        For i = 0 To lstSites.Items.Count - 1
          Start1 = lstSites.Items(i)
          strSql1 = "INSERT INTO TrustedRestrictedSites (trus_rest_Sites_Address,trus_rest_Type,trus_rest_Require_Server_Verification) VALUES ('" & SqlString(Start1.SubItems(0).text) & "', " & SitesTypes & " , " & Require_Server_Verification & " )"
          DBClass.ExecuteNoneQuery(strSql1, strGlobalInternetDNS)
          Start1 = Nothing
        Next

      End If
    Catch ex As Exception

    End Try

  End Sub
  ''' <summary>
  ''' A SitesTypes of 0 filters trus_rest_Type on False, 1 filters on True, and 2 returns every row.
  ''' The Booleans are concatenated as the words False and True. Any other value leaves strSql
  ''' empty.
  ''' </summary>
  Public Shared Function GetTrustedRestrictedSites(ByVal SitesTypes As Integer) As DataTable
    Try
      Dim strSql As String = ""

      If SitesTypes = 0 Then
        strSql = "select * from TrustedRestrictedSites where trus_rest_Type= " & "(" & False & " )"
      ElseIf SitesTypes = 1 Then
        strSql = "select * from TrustedRestrictedSites where trus_rest_Type= " & "(" & True & " )"
      ElseIf SitesTypes = 2 Then
        strSql = "select * from TrustedRestrictedSites "
      End If
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
#End Region
#Region "Page Setup"
  ''' <summary>
  ''' Returns the PageSetup table; SetPageSetup only writes the row whose pagID is 1.
  ''' </summary>
  Public Shared Function GetPageSetup() As DataTable
    Try
      Dim strSql As String = "select * from PageSetup"
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Overwrites every page setup column of row pagID = 1. That row must already exist, since an
  ''' UPDATE matching no row changes nothing and raises no error. Booleans are written as the bare
  ''' words True and False.
  ''' </summary>
  Public Shared Sub SetPageSetup(ByVal strPagHeader As String, ByVal strPageTail As String, ByVal bolHorizental As Boolean, ByVal intTopMargins As Integer, _
                                 ByVal intButtomMargins As Integer, ByVal intRightMargins As Integer, ByVal intLeftMargins As Integer, ByVal bolPrintBackground As Boolean, ByVal bolEnableShrink As Boolean, _
                                 ByVal intHeadr1 As Integer, ByVal intHeadr2 As Integer, ByVal intHeadr3 As Integer, ByVal intFooter1 As Integer, ByVal intFooter2 As Integer, ByVal intFooter3 As Integer)

    Dim strSql As String
    strSql = "Update PageSetup set pagHeader = '" & SqlString(strPagHeader) & "',pagTail = '" & SqlString(strPageTail) & "',pagHorizantal=" & CStr(bolHorizental) & _
    ",pagTopMargins=" & CStr(intTopMargins) & ",pagButtomMargins=" & CStr(intButtomMargins) & ",pagRightMargins=" & CStr(intRightMargins) & _
    ",pagLeftMargins=" & CStr(intLeftMargins) & ",pagPrintBackground=" & CStr(bolPrintBackground) & ",pagEnableShrink=" & CStr(bolEnableShrink) & _
    ",pagHeader1=" & CStr(intHeadr1) & ",pagHeader2=" & CStr(intHeadr2) & ",pagHeader3=" & CStr(intHeadr3) & ",pagTail1=" & CStr(intFooter1) & _
    ",pagTail2=" & CStr(intFooter2) & ",pagTail3=" & CStr(intFooter3) & " Where pagID = 1"

    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)

  End Sub
#End Region
#Region "ExplorerHeaderFooter"
  ''' <summary>
  ''' Returns all ExplorerHeaderFooter rows, or Nothing if the read fails.
  ''' </summary>
  Public Shared Function GetPageHeaderFooter() As DataTable
    Try
      Dim strSql As String = "select * from ExplorerHeaderFooter"
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function



#End Region
#Region "Action"
  ''' <summary>
  ''' Members take the values 0 to 10 in declaration order, from Empty = 0 to Custom = 10. Adding or
  ''' reordering a member changes the numbers of those after it.
  ''' </summary>
  Public Enum GetExplorerHeaderFooter

    Empty
    Title
    URL
    PageNumber
    PageNumberOfTotalPages
    TotalPages
    DateShortFormat
    DateLongFormat
    TimeOnly
    Time24hFormat
    Custom
  End Enum

  ''' <summary>
  ''' Shared state that NavigateWebTitle resets to NoAction on each call. Nothing else in this class
  ''' sets it.
  ''' </summary>
  Public Shared LastAction As eURLAction
  Public Shared Function GetAction() As DataTable
    Try
      Dim strSql As String = "select * from URLAction"
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Returns every action recorded against one history id. intHistID is concatenated as a bare
  ''' number.
  ''' </summary>
  Public Shared Function GetActionByHistID(ByVal intHistID As Integer) As DataTable
    Try
      Dim strSql As String = "select * from URLAction Where pac_his_id = " & intHistID
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' The enum is stored as its integer through CInt, so stored rows depend on the enum's numeric
  ''' values staying stable.
  ''' </summary>
  Public Shared Sub AddAction(ByVal Action As eURLAction, ByVal intHistID As Integer)
    Dim strSql As String
    strSql = "INSERT INTO URLAction ( pac_action, pac_his_id)" & _
    "VALUES (" & CInt(Action) & "," & CStr(intHistID) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
#End Region
#Region "SearchHistory"
  ''' <summary>
  ''' Returns every saved search word in table order, or Nothing if the read fails.
  ''' </summary>
  Public Shared Function GetSearchHistory() As DataTable
    Try
      Dim strSql As String = "select * from SearchHistory"
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Inserts the word on every call, so repeated searches produce repeated rows.
  ''' </summary>
  Public Shared Sub AddSearchWord(ByVal strWord As String)


    Dim strSq As String
    strSq = "INSERT INTO SearchHistory ( schWord) VALUES ('" & SqlString(strWord) & "')"


    DBClass.ExecuteNoneQuery(strSq, strGlobalInternetDNS)

  End Sub
#End Region
#Region "URL Link"
  ''' <summary>
  ''' Each URLLinks row pairs an address (Url) with a local page name (AUrl) and a title
  ''' (urlLocationName).
  ''' </summary>
  Public Shared Function GetAllUrlLinks() As DataTable
    Try
      Dim strSql As String = "select * from URLLinks"
      Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function
  Public Shared Sub AddUrlLinks(ByVal StrUrl As String, ByVal StrAUrl As String)
    Dim strSql As String
    strSql = "Insert INTO URLLinks ( Url, AUrl)" & _
    "VALUES ('" & SqlString(StrUrl) & "','" & SqlString(StrAUrl) & "')"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Maps an address to its local page by scanning every URLLinks row and returning the first exact
  ''' Url match. With no match it builds an access-denied page name from the language and
  ''' objOptions.ShowImages. If GetAllUrlLinks returns Nothing, the For Each throws to the caller.
  ''' </summary>
  Public Shared Function GetUrlPath(ByVal strURL As String) As String
    Dim tblUrlsLink As DataTable = GetAllUrlLinks()
    For Each row As DataRow In tblUrlsLink.Rows
      If row("Url") = strURL Then Return row("AUrl")
    Next
    Dim lang As String = "ar"
    ' The language here defaults to "ar" unless the candidate is English, while GetURL defaults to
    ' "en" unless Arabic. A language that is neither gets different codes in the two methods.
    If objGlobalCandidate.CAN_Language = Language.English Then lang = "en"

    Return "AccessDenied_" & lang & "_" & objOptions.ShowImages & ".htm"
  End Function
  ''' <summary>
  ''' The reverse of GetUrlPath: it turns a local page location into its address. First it removes
  ''' the local folder prefix, for example "htmlpages_en" under strHtmlPagesFolder, in both file-URI
  ''' and plain path form. Then it looks the remainder up as AUrl. When no row matches, the stripped
  ''' name itself is returned.
  ''' </summary>
  Public Shared Function GetURL(ByVal strLocationName As String) As String
    Dim strTrue_false As String = "en"
    If objGlobalCandidate.CAN_Language = Language.Arabic Then strTrue_false = "ar"
    Dim strFolder As String = IO.Path.Combine(strHtmlPagesFolder, "htmlpages_" & strTrue_false)
    ' The trailing "/" gives a folder URI whose text includes the closing separator. Removing it
    ' leaves just the page name, such as "page_en_true.htm".
    Dim strFFF As String = New Uri(strFolder & "/").AbsoluteUri
    strLocationName = strLocationName.Replace(strFFF, "")
    strLocationName = strLocationName.Replace(strFolder & IO.Path.DirectorySeparatorChar, "")
    Dim tblUrlsLink As DataTable = GetAllUrlLinks()
    For Each row As DataRow In tblUrlsLink.Rows
      If row("AUrl") = strLocationName Then Return row("Url")
    Next
    Return strLocationName
  End Function

  ''' <summary>
  ''' Looks up a page title by exact AUrl. Unlike GetURL it strips no folder prefix, so callers pass
  ''' the short page name; on no match the input is returned.
  ''' </summary>
  Public Shared Function GetUrlTitle(ByVal strLocationName As String) As String
    Dim tblUrlsLink As DataTable = GetAllUrlLinks()
    For Each row As DataRow In tblUrlsLink.Rows
      If row("AUrl") = strLocationName Then Return row("urlLocationName")
    Next
    Return strLocationName
  End Function
  ''' <summary>
  ''' Compares two page names while ignoring the current language's image suffix wherever it
  ''' appears. Under English, "home_en_true.htm" and "home_en_false.htm" both become "home.htm" and
  ''' compare equal. "home_ar_true" and "home_ar_false" stay different unless the language is
  ''' Arabic.
  ''' </summary>
  Public Shared Function strCompair(ByVal strOne As String, ByVal strTow As String) As Boolean
    Dim strTrue_false As String = "en"
    If objGlobalCandidate.CAN_Language = Language.Arabic Then strTrue_false = "ar"
    strOne = strOne.Replace("_" & strTrue_false & "_true", "")
    strOne = strOne.Replace("_" & strTrue_false & "_false", "")
    strTow = strTow.Replace("_" & strTrue_false & "_true", "")
    strTow = strTow.Replace("_" & strTrue_false & "_false", "")
    If strOne = strTow Then Return True
    Return False

  End Function

#End Region
  ''' <summary>
  ''' Maps search text to a page through a fixed series of checks where the first hit wins. Anything
  ''' unmatched falls through to the no-results address. Each result passes through NavigateTitle,
  ''' so the caller gets a local page name or an access-denied name. Some checks compare exact case,
  ''' while others lowercase the input first.
  ''' </summary>
  Public Shared Function NavigateWebTitle(ByVal strWordSearch As String) As String
    LastAction = eURLAction.NoAction
    If strWordSearch = "الملكية الفكرية" Then
      Return NavigateTitle("http://search.agcaitc.com/searchintellectualproperty.htm/")
    End If
    If strWordSearch.ToLower = "intellectual property" Then
      Return NavigateTitle("http://search.agcaitc.com/searchintellectualproperty.htm/")
    End If
    ' Each pattern accepts two phrases joined by "and", "And" or "+" with any spaces around it, in
    ' either order. The pattern is anchored only at the end by $, so extra text before the first
    ' phrase still matches.
    If System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "الكلية الدولية *((and)|(And)|\+) *الجامعة الألمانية الأردنية$") Or System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "الجامعة الألمانية الأردنية *((and)|(And)|\+) *الكلية الدولية$") Then

      Return NavigateTitle("http://search.universitycollege.com/searchuniversitycollege.htm/")
    End If
    ' The input is lowercased first, so only "and" is needed in the pattern. Either order of the
    ' two phrases is accepted.
    If System.Text.RegularExpressions.Regex.IsMatch(strWordSearch.ToLower, "international university *((and)|\+) *college$") Or System.Text.RegularExpressions.Regex.IsMatch(strWordSearch.ToLower, "college *((and)|\+) *international university$") Then
      LastAction = eURLAction.NoAction
      Return NavigateTitle("http://search.agcaitc.com/searchuniversitycollege.htm/")
    End If
    If strWordSearch = "تقنية المعلومات" Then
      Return NavigateTitle("http://search.informationtechnology.com/itskills.htm/")
    End If
    If strWordSearch = "بيانات طلبة الشهادة الدولية" Then
      Return NavigateTitle("http://www.main-internationalcenter.com/home.html/")
    End If
    If strWordSearch = "الأجهزة" Or strWordSearch = "الموسيقى والصور والفيديو" Then
      Return NavigateTitle("http://www.search.quipment.com/")
    End If
    ' InStr returns a 1-based position, or 0 when absent, so > 0 tests whether the text contains
    ' either word anywhere.
    If InStr(strWordSearch, "سيارة") > 0 Or InStr(strWordSearch, "هجينة") > 0 Then
      Return NavigateTitle("http://www.search.hybrid.com/")
    End If
    If strWordSearch.ToLower = "this it diploma program" Then
      Return NavigateTitle("http://search.agcaitc.com/itskills.htm/")
    End If
    If strWordSearch.ToLower = "information about the current candidates" Then
      Return NavigateTitle("http://search.agcaitc.com/itskills.htm/")
    End If
    If strWordSearch.ToLower = "locations" Then
      Return NavigateTitle("http://search.cie.com/locations.htm/")
    End If
    If strWordSearch.ToLower = "locations and manchester" Then
      Return NavigateTitle("http://search.allcie.com/about.htm/")
    End If
    If strWordSearch.ToLower = "financial" Then
      Return NavigateTitle("http://search.financial.com/searchfinancial.htm/")
    End If
    'financial + busness
    If System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "[Ff]inancial *((and)|(And)|\+) *[Bb]usiness$") Or System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "[Bb]usiness *((and)|(And)|\+) *[Ff]inancial$") Then
      Return NavigateTitle("http://search.financial-business.com/searchfinancialbusiness.htm/")
    End If
    If strWordSearch.ToLower = "universities" Then
      Return NavigateTitle("http://search.universities.com/searchuniversities.htm/")
    End If
    If System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "[Uu]niversity *((and)|(And)|\+) *[Jj]ordan$") Or System.Text.RegularExpressions.Regex.IsMatch(strWordSearch, "[Jj]ordan *((and)|(And)|\+) *[Uu]niversity$") Then
      Return NavigateTitle("http://search.universities.com/searchuniversitiesjordan.htm/")
    End If


    ' This substring test is case-sensitive and checked last, after every phrase above. "Car" does
    ' not match here, while "scarf" does because it contains "car".
    If InStr(strWordSearch, "car") > 0 Or InStr(strWordSearch, "hybrid") > 0 Then
      Return NavigateTitle("http://www.search.hybrid.com/")
    End If

    Return NavigateTitle("http://search.agcaitc.com/noresults.htm/")


  End Function
  ''' <summary>
  ''' Normalises an address and then maps it to a local page through GetUrlPath. For an English
  ''' candidate with images off, an address ending in "page.htm/" becomes
  ''' ".../page.htm/default_en_false" before the lookup.
  ''' </summary>
  Public Shared Function NavigateTitle(ByVal strAddress As String) As String
    Dim strTrue_false As String = "ar"
    If objGlobalCandidate.CAN_Language = Language.English Then strTrue_false = "en"
    ' Trim is applied only when the scheme is added, so an address that already starts with the
    ' scheme keeps any surrounding spaces.
    If Not strAddress.StartsWith("http://") Then strAddress = "http://" & strAddress.Trim
    ' Every occurrence of "false" or "true" anywhere in the address is replaced by the current
    ' image setting. This lets a link saved under one setting be looked up under the other.
    strAddress = strAddress.Replace("false", objOptions.ShowImages.ToString.ToLower)
    strAddress = strAddress.Replace("true", objOptions.ShowImages.ToString.ToLower)
    ' The default page suffix is added only when the address does not already end with it, so
    ' passing an already-normalised address is not suffixed twice.
    If Not strAddress.EndsWith("default_" & strTrue_false & "_" & objOptions.ShowImages.ToString.ToLower) Then
      If Not strAddress.EndsWith("/") Then strAddress = strAddress & "/"
      strAddress = strAddress & "default_" & strTrue_false & "_" & objOptions.ShowImages.ToString.ToLower
    End If
    strAddress = GetUrlPath(strAddress)
    Return strAddress
  End Function
#Region "newTabs"
  ''' <summary>
  ''' Unlike the other readers this one has no Try, so a failed read throws to the caller instead of
  ''' returning Nothing.
  ''' </summary>
  Public Shared Function GetNewTabs() As DataTable
    Dim strSql As String = "select * from NewTabs"
    Return DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
  End Function
  ''' <summary>
  ''' Always inserts a row. The two option integers are stored unquoted in OpNewTab and
  ''' OpNewOpenTab.
  ''' </summary>
  Public Shared Sub AddToNewTabs(ByVal strHeader As String, ByVal strURL As String, ByVal intOpNewTab As Integer, ByVal intOpOpenNewTab As Integer)
    Dim strSql As String
    strSql = "INSERT INTO NewTabs ( NewTabHeader, NewTabUrl, OpNewTab, OpNewOpenTab)" & _
    "VALUES ('" & SqlString(strHeader) & "','" & SqlString(strURL) & "'," & CStr(intOpNewTab) & "," & CStr(intOpOpenNewTab) & ")"
    DBClass.ExecuteNoneQuery(strSql, strGlobalInternetDNS)
  End Sub
  ''' <summary>
  ''' Uses the same suffix stripping and prefix LIKE match as GetHistoryPageID, but against
  ''' NewTabHeader. It returns the first column of the first match, or 0 when none is found or on
  ''' error.
  ''' </summary>
  Public Shared Function GetNewTabPageID(ByVal strLocationName As String) As Integer
    Try
      Dim tblHistory As DataTable
      Dim strSql As String
      Dim strTrue_false As String = "en"
      If objGlobalCandidate.CAN_Language = Language.Arabic Then strTrue_false = "ar"
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_true.htm", "")
      strLocationName = strLocationName.Replace("_" & strTrue_false & "_false.htm", "")
      strSql = "select * from NewTabs Where NewTabHeader like '" & SqlString(strLocationName) & "' + '%'"
      tblHistory = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
      If tblHistory.Rows.Count = 0 Then Return 0
      Return tblHistory.Rows(0).Item(0)
    Catch ex As Exception
      Return 0
    End Try
  End Function
#End Region

  ''' <summary>
  ''' Column name constants for reading DataRows. prtPage is "hisID", the column where PrintPage
  ''' stores its page id. The archive folder constants equal the favorite folder ones because both
  ''' folder tables share fldID, fldName and fldParentID.
  ''' </summary>
  Public Class FieldsName
    Public Const FavotiteID As String = "favID"
    Public Const FavoriteHeader As String = "favHeader"
    Public Const FovoriteURL As String = "favURL"
    Public Const FavoriteParentFolder As String = "favParentFolder"
    Public Const FavFolderID As String = "fldID"
    Public Const FavFolderName As String = "fldName"
    Public Const FavParentID As String = "fldParentID"
    Public Const OptionID As String = "optID"
    Public Const OptHomePage As String = "optHomePage"
    Public Const OptShowImages As String = "optShowImages"
    Public Const optStatusBar As String = "optStatusBar"
    Public Const optPopUpBlocker As String = "optPopUpBlocker"
    Public Const optDefaultBrowser As String = "optDefaultBrowser"
    Public Const nudHistoryPageDays As String = "nudHistoryPageDays"
    Public Const nudHistoryDiskSpace As String = "nudHistoryDiskSpace"
    Public Const rdHistoryTemporaryInternetFiles As String = "rdHistoryTemporaryInternetFiles"
    Public Const trackbarInternetSecurity As String = "trackbarInternetSecurity"
    Public Const trackbarIntraInternetSecurity As String = "trackbarIntraInternetSecurity"
    Public Const trackbarTrustedSitesSecurity As String = "trackbarTrustedSitesSecurity"
    Public Const trackbarRestrictedSitesSecurity As String = "trackbarRestrictedSitesSecurity"
    Public Const optSecurityLevelEnableProtectedMode As String = "optSecurityLevelEnableProtectedMode"
    Public Const optIntraNetSecurityEnableProtectedMode As String = "optIntraNetSecurityEnableProtectedMode"
    Public Const optTrustedSecurityEnableProtectedMode As String = "optTrustedSecurityEnableProtectedMode"
    Public Const optRestrictedSecurityEnableProtectedMode As String = "optRestrictedSecurityEnableProtectedMode"
    Public Const optFavoritesShow As String = "optFavoritesShow"
    Public Const pageID As String = "pagID"
    Public Const PageHeader As String = "pagHeader"
    Public Const PageTail As String = "pagTail"
    Public Const PageHorizental As String = "pagHorizantal"
    Public Const PageTopMargins As String = "pagTopMargins"
    Public Const PageButtomMargins As String = "pagButtomMargins"
    Public Const PageRightMargins As String = "pagRightMargins"
    Public Const PageLeftMargins As String = "pagLeftMargins"
    Public Const pagPrintBackground As String = "pagPrintBackground"
    Public Const pagEnableShrink As String = "pagEnableShrink"
    Public Const pagHeader1 As String = "pagHeader1"
    Public Const pagHeader2 As String = "pagHeader2"
    Public Const pagHeader3 As String = "pagHeader3"
    Public Const pagTail1 As String = "pagTail1"
    Public Const pagTail2 As String = "pagTail2"
    Public Const pagTail3 As String = "pagTail3"
    Public Const HisyID As String = "hisID"
    Public Const HisHeader As String = "hisHeader"
    Public Const HisyURL As String = "hisURL"
    Public Const HisLastDate As String = "hisLastDate"
    Public Const HisVisited As String = "hisVisited"
    Public Const HisRefresh As String = "hisRefresh"
    Public Const prtPageID As String = "prtID"
    Public Const prtPageHeader As String = "prtHeader"
    Public Const prtPageFooter As String = "prtFooter"
    Public Const prtPage As String = "hisID"
    Public Const prtHoizental As String = "prtHoizental"
    Public Const prtNumberOfCopies As String = "prtNumberOfCopies"
    Public Const prtPrintToFile As String = "prtPrintToFile"
    Public Const prtPageRange As String = "prtPageRange"
    Public Const prtPageRangePrinted As String = "prtPageRangePrinted"
    Public Const prtPrintAllLinkedDocuments As String = "prtPrintAllLinkedDocuments"
    Public Const prtPrintTableOfLinks As String = "prtPrintTableOfLinks"
    Public Const prtCollateCopies As String = "prtCollateCopies"
    Public Const ActionID As String = "pac_id"
    Public Const ActionHistID As String = "pac_his_id"
    Public Const Action As String = "pac_action"
    Public Const schWordID As String = "schID"
    Public Const schWord As String = "schWord"
    Public Const UrlLink As String = "Url"
    Public Const UrlAlternative As String = "AUrl"
    Public Const UrlLocationName As String = "urlLocationName"
    Public Const ArchivesID As String = "archID"
    Public Const ArchivesHeader As String = "archHeader"
    Public Const ArchivesURL As String = "archURL"
    Public Const ArchivesParentFolder As String = "archParentFolder"
    Public Const ArchivesFolderID As String = "fldID"
    Public Const ArchivesFolderName As String = "fldName"
    Public Const ArchivesParentID As String = "fldParentID"
    Public Const NewTabID As String = "NewTabID"
    Public Const NewTabHeader As String = "NewTabHeader"
    Public Const NewTabUrl As String = "NewTabUrl"
    Public Const OpNewTab As String = "OpNewTab"
    Public Const OpNewOpenTab As String = "OpNewOpenTab"
    Public Const TrusRestID As String = "trus_rest_ID"
    Public Const TrusRestSitesAddress As String = "trus_rest_sites_address"
    Public Const TrusRestType As String = "trus_rest_type"
    Public Const TrusRestRequireServerVerification As String = "trus_rest_require_server_verification"

  End Class

  Public Class Procedurs
    ''' <summary>
    ''' Keeps the first four menu items and rebuilds the rest: one item per favorite, with the
    ''' header as its text and the URL in Tag.
    ''' </summary>
    Public Shared Sub LoadFavoritesInMenu(ByVal mnuFavorites As MenuItem, ByVal tblFavorites As DataTable)

      Dim i As Integer
      ' Removing from the last index down keeps the remaining indexes valid while items are
      ' deleted.
      For i = mnuFavorites.MenuItems.Count - 1 To 4 Step -1
        mnuFavorites.MenuItems.RemoveAt(i)
      Next
      For Each row As DataRow In tblFavorites.Rows
        Dim menu As MenuItem = mnuFavorites.MenuItems.Add(row(FieldsName.FavoriteHeader))
        menu.Tag = row(FieldsName.FovoriteURL)
      Next
    End Sub
    ''' <summary>
    ''' Rebuilds the folder tree from scratch. Rows with fldParentID 0 become roots, and every other
    ''' row is added under the node whose Tag equals its parent id. A parent's row must come before
    ''' its children's rows, or GetParentNode finds no node in the tree.
    ''' </summary>
    Public Shared Sub LoadFolders(ByVal treeFolders As TreeView, ByVal tblFolders As DataTable)
      treeFolders.Nodes.Clear()
      For i As Integer = 0 To tblFolders.Rows.Count - 1
        Dim cNode As TreeNode
        If (tblFolders.Rows(i)(FieldsName.FavParentID) = 0) Then
          cNode = New TreeNode
          ' The new TreeNode is replaced by the node that Nodes.Add creates and returns. Folder
          ' nodes carry their positive fldID in Tag.
          cNode = treeFolders.Nodes.Add(tblFolders.Rows(i)(FieldsName.FavFolderName))
          cNode.Tag = tblFolders.Rows(i)(FieldsName.FavFolderID)
          cNode.ImageIndex = eImagesTreeview.folder_closed
        Else
          Dim pNode As TreeNode
          pNode = New TreeNode
          pNode = InternetDB.GetParentNode(tblFolders.Rows(i)(FieldsName.FavParentID), treeFolders)
          Dim nNode As TreeNode = pNode.Nodes.Add(CStr(tblFolders.Rows(i)(FieldsName.FavFolderName)))
          nNode.Tag = tblFolders.Rows(i)(FieldsName.FavFolderID)
          nNode.ImageIndex = eImagesTreeview.folder_closed
        End If
      Next
      If Not treeFolders.GetNodeCount(True) Then treeFolders.ExpandAll()
      ' After loading, the first root node becomes the selection whenever the tree holds any node.
      If treeFolders.GetNodeCount(True) <> 0 Then treeFolders.SelectedNode = treeFolders.Nodes(0)
    End Sub

    ''' <summary>
    ''' The upper bound is read once, so the loop removes Count - 6 items from the end and keeps the
    ''' menu's six fixed items (add, organise and their separators). The rows must carry favHeader and favURL.
    ''' </summary>
    Public Shared Sub LoadFoldersIntoMenu(ByVal mnuItemFavorites As ToolStripMenuItem, ByVal tblFolders As DataTable)
      Dim i As Integer
      For i = 7 To mnuItemFavorites.DropDownItems.Count
        mnuItemFavorites.DropDownItems.RemoveAt(mnuItemFavorites.DropDownItems.Count - 1)
      Next
      For Each row As DataRow In tblFolders.Rows
        ' Each favorite becomes a menu entry with the webPage image. Its URL goes in Tag for the
        ' click handler to read.
        Dim menu As ToolStripMenuItem = mnuItemFavorites.DropDownItems.Add(row(FieldsName.FavoriteHeader))
        menu.Tag = row(FieldsName.FovoriteURL)
        menu.Image = My.Resources.webPage
      Next
    End Sub
    ''' <summary>
    ''' Adds favorites to a tree that LoadFolders has already filled, without clearing it. Each page
    ''' node's Tag is the negated favID, so favID 7 gives -7. Page tags therefore never equal a
    ''' positive folder id when GetParentNode looks for a parent.
    ''' </summary>
    Public Shared Sub LoadPages(ByVal treeFolders As TreeView, ByVal tblPages As DataTable)
      For i As Integer = 0 To tblPages.Rows.Count - 1
        Dim cNode As TreeNode
        If (tblPages.Rows(i)("favParentFolder") = 0) Then
          cNode = New TreeNode
          cNode = treeFolders.Nodes.Add(tblPages.Rows(i)(FieldsName.FavoriteHeader))
          cNode.Tag = -1 * CInt(tblPages.Rows(i)(FieldsName.FavotiteID))
          cNode.ImageIndex = eImagesTreeview.WebPage
        Else
          Dim pNode As TreeNode
          pNode = New TreeNode
          pNode = InternetDB.GetParentNode(tblPages.Rows(i)("favParentFolder"), treeFolders)
          Dim nNode As TreeNode = pNode.Nodes.Add(CStr(tblPages.Rows(i)(FieldsName.FavoriteHeader)))
          nNode.Tag = -1 * CInt(tblPages.Rows(i)(FieldsName.FavotiteID))
          nNode.ImageIndex = eImagesTreeview.WebPage
        End If
      Next
      If Not treeFolders.GetNodeCount(True) Then treeFolders.ExpandAll()
      If treeFolders.GetNodeCount(True) <> 0 Then treeFolders.SelectedNode = treeFolders.Nodes(0)
    End Sub
    ''' <summary>
    ''' Does for archives what LoadPages does for favorites. It adds each archive under its
    ''' archParentFolder node, or at root for 0, tagged with the negated archID.
    ''' </summary>
    Public Shared Sub LoadArchivePages(ByVal treeFolders As TreeView, ByVal tblPages As DataTable)
      For i As Integer = 0 To tblPages.Rows.Count - 1
        Dim cNode As TreeNode
        If (tblPages.Rows(i)(FieldsName.ArchivesParentFolder) = 0) Then
          cNode = New TreeNode
          cNode = treeFolders.Nodes.Add(tblPages.Rows(i)(FieldsName.ArchivesHeader))
          cNode.Tag = -1 * CInt(tblPages.Rows(i)(FieldsName.ArchivesID))
          cNode.ImageIndex = eImagesTreeview.WebPage
        Else
          Dim pNode As TreeNode
          pNode = New TreeNode
          pNode = InternetDB.GetParentNode(tblPages.Rows(i)(FieldsName.ArchivesParentFolder), treeFolders)
          Dim nNode As TreeNode = pNode.Nodes.Add(CStr(tblPages.Rows(i)(FieldsName.ArchivesHeader)))
          nNode.Tag = -1 * CInt(tblPages.Rows(i)(FieldsName.ArchivesID))
          nNode.ImageIndex = eImagesTreeview.WebPage
        End If
      Next
      If Not treeFolders.GetNodeCount(True) Then treeFolders.ExpandAll()
      If treeFolders.GetNodeCount(True) <> 0 Then treeFolders.SelectedNode = treeFolders.Nodes(0)
    End Sub
  End Class
  ''' <summary>
  ''' Reports whether intDistinationFolder lies anywhere below intMovedFolder. For the chain 1→2→5,
  ''' checking (1, 5) sees child 2, recurses into 2, finds child 5 and sets bolFlag. The whole
  ''' subtree is searched even after a hit. A destination equal to intMovedFolder itself is not
  ''' reported.
  ''' </summary>
  Public Shared Function CheckMoveDistination(ByVal intMovedFolder As Integer, ByVal intDistinationFolder As Integer) As Boolean
    Try
      Dim strSql As String = "select * from favFolders where fldParentID=" & CStr(intMovedFolder)
      Dim tblFolder As DataTable = DBClass.ExecuteSelect(strSql, strGlobalInternetDNS)
      For Each row As DataRow In tblFolder.Rows
        If tblFolder.Rows.Count <> 0 Then
          If row(0) = intDistinationFolder Then
            bolFlag = True
          End If
          ' The recursive call's return value is ignored; its result reaches the caller only
          ' through the shared bolFlag.
          CheckMoveDistination(row(0), intDistinationFolder)

        Else
          If row(0) = intDistinationFolder Then
            bolFlag = True
          End If

        End If
      Next
      Return bolFlag
    Catch ex As Exception
      Return False
    End Try
  End Function
  ''' <summary>
  ''' Finds the node whose Tag, compared as text, equals intID. Roots are searched first and then
  ''' their descendants through GetChiledNode. With no match it returns a new TreeNode that is not
  ''' in the tree, so children added to it never appear.
  ''' </summary>
  Public Shared Function GetParentNode(ByVal intID As Integer, ByVal Tree As TreeView) As TreeNode
    Dim Nodes As New TreeNode
    For Each Node As TreeNode In Tree.Nodes
      If Node.GetNodeCount(True) > 0 Then
        ' Tags and ids are both compared with CStr, so a folder Tag of 12 matches intID 12 whether
        ' the Tag holds an Integer or a database value.
        If CStr(Node.Tag) = CStr(intID) Then
          Nodes = Node
          Exit For
        Else
          Call GetChiledNode(Node, intID, Nodes)
        End If
      Else
        If CStr(Node.Tag) = CStr(intID) Then
          Nodes = Node
          Exit For
        End If
      End If
    Next
    Return Nodes
  End Function
  ''' <summary>
  ''' Searches the subtree depth first and passes a match back through the ByRef reNode. The search
  ''' keeps going after a hit, so with duplicate tags the last one found wins.
  ''' </summary>
  Private Shared Sub GetChiledNode(ByVal Nodes As TreeNode, ByVal intID As Integer, ByRef reNode As TreeNode)
    For Each Node As TreeNode In Nodes.Nodes
      If Node.GetNodeCount(True) > 0 Then
        If CStr(Node.Tag) = CStr(intID) Then
          reNode = Node
        End If
        Call GetChiledNode(Node, intID, reNode)
      Else
        If CStr(Node.Tag) = CStr(intID) Then
          reNode = Node
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Doubles each apostrophe so the value can sit inside a single-quoted SQL literal, turning
  ''' "it's" into "it''s". No other character is changed.
  ''' </summary>
  Private Shared Function SqlString(ByVal strValue As String) As String
    Return Replace(strValue, "'", "''")
  End Function
End Class
