' Runs a simulated web browser form that maps typed web addresses to local HTML pages in the
' candidate's language folder and opens them in WebBrowser1. NavigateWeb is the single entry for
' user navigation: it records each visit in the history tables with the LastAction that caused it,
' then starts the load. Pages reached by Back, Forward or a tab are kept in the shared arrSites
' list with intPointer marking the current one, and CheckEnable keeps the back and forward
' controls in step with them. Favourites and archived pages are read into DataTables and rebuilt
' into the explorer-bar trees and the Favorites menu after every dialog that may change them.
Imports System.Threading
Imports System
Imports Ionic.Zip
Imports System.Data
Imports System.IO
Imports FenlaNia.TORVATEC.DataAccessLayer

Partial Public Class InternetMain11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents so that the Handles clauses of this class can bind to their
    ''' events.
    ''' </summary>
    Friend WithEvents mndPageSetup As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents InternetExplorerHelpToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As ToolStripSeparator
    Friend WithEvents WhatsNewInInternetExplorer11ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnlineSupportToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As ToolStripSeparator
    Friend WithEvents AboutInternetExplorerToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents tsdHomeSub As ToolStripMenuItem
    Friend WithEvents txtAddress As ToolStripButton
    Friend WithEvents cmnTabsOptions As ContextMenuStrip
    Friend WithEvents ToolStripMenuItemOpen As ToolStripMenuItem
    Friend WithEvents cmnItemOpenInNewTab As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOpenInNewWindow As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSaveTargetAs As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPrintTarget As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemCut As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCopy As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCopyShCut As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPaste As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemAddToFav As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemProp As ToolStripMenuItem
    Friend WithEvents cmsControlTabs As ContextMenuStrip
    Friend WithEvents ToolStripMenuItemClose As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemRefresh As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemNewTab As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDupTab As ToolStripMenuItem
    Friend WithEvents cmnuLstViewArchive As ContextMenuStrip
    Friend WithEvents cmnuItemExpandArchive As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As ToolStripSeparator
    Friend WithEvents cmnuItemDeleteArchive As ToolStripMenuItem
    Friend WithEvents WebMenuStrip As ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ' The favourites and the history folders, read by Load and after the favourites dialogs.
    Private tblFolders As DataTable
    ''' <summary>
    ''' The favourite pages read last; GetURL looks favourites up here, so it reflects the state at
    ''' the latest reload.
    ''' </summary>
    Private tblPages As DataTable
    ''' <summary>
    ''' The archive folders behind the history tree, read again after every archive deletion.
    ''' </summary>
    Private tblArchFolders As DataTable
    ''' <summary>
    ''' The value the popup-blocker menu item writes when clicked; the hover handler sets it to the
    ''' opposite of the stored setting, so a click toggles it.
    ''' </summary>
    Private bolPopUpBlocker As Boolean
    ' The history row of the page being printed, read by frmInternetPrint.
    Friend intPageID As Integer
    ' The address of the link whose context menu is open.
    Private strLinkURL As String = ""

    ''' <summary>
    ''' Builds the window: sizes it, loads the options, opens the home page and fills both
    ''' explorer-bar trees.
    ''' </summary>
    Private Sub InternetMain11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExamForms.DisableCloseButton(Me)

        SetSizeOfMe()
        ' The options must be read before objOptions supplies the home page and the status-bar
        ' setting below.
        InternetDB.GetOptions()
        cmbAddress.Text = objOptions.HomePage
        txtAddress.Text = objOptions.HomePage
        tsdHomeSub.Text = objOptions.HomePage
        mnStatusBar.Checked = objOptions.ShowStatusBar
        InternetStatusBar.Visible = objOptions.ShowStatusBar
        ' Set before NavigateWeb so that the first visit to the home page is stored with NoAction.
        LastAction = eURLAction.NoAction
        NavigateWeb(objOptions.HomePage)
        loadpanelStyle()
        SetBtnGoProperties()
        ExamForms.DisableCloseButton(Me)

        ' An empty filter is passed so that every favourite folder and page is read; the tree and
        ' the menu are both built from these tables.
        tblFolders = InternetDB.GetFavFolders("")
        tblPages = InternetDB.GetAllFavorites("")
        InternetDB.Procedurs.LoadFolders(trFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(trFavorites, tblPages)
        InternetDB.Procedurs.LoadFoldersIntoMenu(mnuItemFavorites, tblPages)
        MnuFavoritesHandler()


        tblArchFolders = InternetDB.GetArchFolders("")
        tblArchPages = InternetDB.GetAllArchives("")
        InternetDB.Procedurs.LoadFolders(trHistory, tblArchFolders)
        InternetDB.Procedurs.LoadArchivePages(trHistory, tblArchPages)

        ' The explorer bar starts collapsed; ActivateTab opens it when Favorites, History or Feeds
        ' is chosen.
        SplitContainer1.Panel1Collapsed = True
        tsFind.Visible = False
        tblSearchHistory.Visible = False
        Text = "Contoso Online Exams"
    End Sub

    Private Sub frmInternetMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' The label after the tab buttons takes a third of the form's width, e.g. a 1200-pixel
        ' form gives it 400; the division yields a Double that is converted back to an integer
        ' width.
        ToolStripLabel1.Width = Me.Width / 3

    End Sub

    Private Sub msCommandbar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msCommandBar.MouseUp
        ' cmnCustomize is made visible on any mouse button, but the bars menu opens only on a
        ' right click, at the point under the pointer.
        cmnCustomize.Visible = True
        If e.Button = MouseButtons.Right Then
            ContextMenuBars.Show(msCommandBar, e.Location)
        End If

    End Sub

    Private Sub msdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msdPrint.Click
        ' The command-bar Print button shares the menu handler, so both find the history row of
        ' the page in the same way.
        mnPrint_Click(sender, e)
    End Sub

    Private Sub tsdHomeSub_Click(sender As Object, e As System.EventArgs) Handles tsdHomeSub.Click
        NavigateWeb(objOptions.HomePage)
        ' LastAction is reset after the navigation, so the home visit itself is stored with
        ' whatever LastAction held before.
        LastAction = eURLAction.NoAction
    End Sub

    Private Sub mndPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mndPageSetup.Click
        mnPageSetup_Click(sender, e)
    End Sub

    Private Sub mnGoBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGoBack.Click
        tsbtnBack_Click(sender, e)
    End Sub

    Private Sub mnGoForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGoForward.Click
        tsbtnForward_Click(sender, e)
    End Sub

    Private Sub mnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCopy.Click, CopyToolStripMenuItem1.Click
        ' The clipboard is cleared first, so when the page has no text it is left empty rather
        ' than holding older content.
        Clipboard.Clear()
        If WebBrowser1.DocumentText.Length <> 0 Then
            WebBrowser1.Document.ExecCommand("Copy", False, vbNull)
        End If

    End Sub

    Private Sub mnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPaste.Click, PasteToolStripMenuItem.Click
        ' Pasting is attempted only when the clipboard holds text.
        If Clipboard.ContainsText Then
            WebBrowser1.Document.ExecCommand("Paste", False, vbNull)
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored popup-blocker setting each time the menu is hovered, so the label and the
    ''' value to write match the database at that moment.
    ''' </summary>
    Private Sub mnPopupBlocker_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnPopupBlocker.MouseHover
        Try
            Dim Str As String = "select * from InternetOptions"
            Dim tbl As DataTable = DBClass.ExecuteSelect(Str, strGlobalInternetDNS)
            If tbl IsNot Nothing AndAlso tbl.Rows.Count > 0 Then
                ' A stored True shows the "turn off" label and prepares False for the click; a
                ' stored False does the reverse.
                If tbl.Rows(0).Item("optPopUpBlocker") = True Then
                    bolPopUpBlocker = False
                    mnPopupBlockerSub.Text = objGlobalKeys.GetKey("key_turn_off_popup_blocker", EVVENIXLanguage.[Nothing])
                Else
                    bolPopUpBlocker = True
                    mnPopupBlockerSub.Text = objGlobalKeys.GetKey("key_turn_on_popup_blocker", EVVENIXLanguage.[Nothing])
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the value prepared by the hover handler into the single options row (optID 1); errors
    ''' are ignored and the setting stays as it was.
    ''' </summary>
    Private Sub mnPopupBlockerSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPopupBlockerSub.Click
        Try
            Dim Str As String = "Update InternetOptions set optPopUpBlocker = " & bolPopUpBlocker & " Where optID = 1"
            DBClass.ExecuteNoneQuery(Str, strGlobalInternetDNS)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnSaveas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSaveAs.Click, SaveAsToolStripMenuItem.Click
        WebBrowser1.ShowSaveAsDialog()

    End Sub

    ''' <summary>
    ''' Toggles the menu bar, resizes the bar panel so a hidden bar frees its row, and mirrors the
    ''' check onto the matching context-menu item.
    ''' </summary>
    Private Sub mnMenuBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMenuBar.Click
        If mnMenuBar.Checked = True Then
            mnMenuBar.Checked = False
            MenuStrip1.Visible = False
            ResizeTableLayoutPanel1("MenuStrip1")
        Else
            mnMenuBar.Checked = True
            MenuStrip1.Visible = True
            ResizeTableLayoutPanel1("MenuStrip1")
        End If
        cmnMenuButton.Checked = mnMenuBar.Checked
    End Sub

    ''' <summary>
    ''' Same toggle for the command bar, kept in step with cmnCommandBar.
    ''' </summary>
    Private Sub mnCommandBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCommandBar.Click
        If mnCommandBar.Checked = True Then
            mnCommandBar.Checked = False
            msCommandBar.Visible = False
            ResizeTableLayoutPanel1("msCommandBar")
        Else
            mnCommandBar.Checked = True
            msCommandBar.Visible = True
            ResizeTableLayoutPanel1("msCommandBar")
        End If
        cmnCommandBar.Checked = mnCommandBar.Checked
    End Sub

    ''' <summary>
    ''' Options are read again first, so saving writes the current stored options with only
    ''' ShowStatusBar changed.
    ''' </summary>
    Private Sub mnStatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStatusBar.Click
        InternetDB.GetOptions()
        If mnStatusBar.Checked = True Then
            mnStatusBar.Checked = False
            InternetStatusBar.Visible = False
            objOptions.ShowStatusBar = False
        Else
            mnStatusBar.Checked = True
            InternetStatusBar.Visible = True
            objOptions.ShowStatusBar = True
        End If
        InternetDB.SetInternetOptions()
        ' The context-menu item follows the main menu item, so both show the same state.
        cmnStatusBar.Checked = mnStatusBar.Checked
    End Sub

    Private Sub mnAddToFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAddToFavorites.Click
        ' Any language other than English uses the Arabic page folder.
        Dim lang As String = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then
            lang = "en"
        End If
        Dim frm As New frmAddToFavorites11
        ' The last URL segment is the local page file name; stripping the language-folder prefix
        ' and passing it through InternetDB.GetURL yields the web address shown to the user and
        ' stored as the favourite.
        Dim ss = WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)
        ss = ss.Replace("file:///C:/htmlpages_" & lang & "/", "")
        ss = InternetDB.GetURL(ss)
        cmbAddress.Text = ss
        txtAddress.Text = cmbAddress.Text
        ' The title is looked up from the page file name, not from the web address.
        strFavoriteName = InternetDB.GetUrlTitle(WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1))
        strFavoriteURL = ss
        frm.ShowDialog()

        ' The dialog may have added a favourite, so the tables, the tree and the menu are all
        ' rebuilt from the database.
        tblFolders = InternetDB.GetFavFolders("")
        tblPages = InternetDB.GetAllFavorites("")
        ' The AfterSelect handler is detached while the tree is refilled, so selections made by
        ' the reload do not open pages; it is attached again once the tree is complete.
        RemoveHandler trFavorites.AfterSelect, AddressOf trFavorites_AfterSelect
        InternetDB.Procedurs.LoadFolders(trFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(trFavorites, tblPages)
        AddHandler trFavorites.AfterSelect, AddressOf trFavorites_AfterSelect
        InternetDB.Procedurs.LoadFoldersIntoMenu(mnuItemFavorites, tblPages)
        MnuFavoritesHandler()
    End Sub

    ''' <summary>
    ''' Opens the organiser and then rebuilds the favourites tree and menu the same way as after
    ''' adding a favourite.
    ''' </summary>
    Private Sub mnOrganizeFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOrganizeFavorites.Click
        Dim frm As New frmOrganizeFavorits
        frm.ShowDialog()

        tblFolders = InternetDB.GetFavFolders("")
        tblPages = InternetDB.GetAllFavorites("")
        RemoveHandler trFavorites.AfterSelect, AddressOf trFavorites_AfterSelect
        InternetDB.Procedurs.LoadFolders(trFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(trFavorites, tblPages)
        AddHandler trFavorites.AfterSelect, AddressOf trFavorites_AfterSelect
        InternetDB.Procedurs.LoadFoldersIntoMenu(mnuItemFavorites, tblPages)
        MnuFavoritesHandler()
    End Sub

    ''' <summary>
    ''' After the dialog closes, the home page is read again from objOptions into the main tab and
    ''' the Home item.
    ''' </summary>
    Private Sub mnInternetOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInternetOptions.Click
        Dim frm As New frmNewInternetOptions()
        frm.ShowDialog()
        txtAddress.Text = objOptions.HomePage
        tsdHomeSub.Text = objOptions.HomePage
    End Sub

    Private Sub mnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOpen.Click
        ' The address typed in the open dialog is navigated only when the dialog returns OK.
        If frmInternetOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LastAction = eURLAction.NoAction
            NavigateWeb(frmInternetOpen.strTextName)
        End If
    End Sub

    Private Sub mnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPageSetup.Click
        Dim frm As New frmInternetPageSetup
        frm.ShowDialog()
    End Sub

    Private Sub mnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPrint.Click
        ' Every history row is scanned and the last one whose URL equals the current page wins;
        ' when none matches, intPageID keeps its earlier value.
        Dim dtb As DataTable = InternetDB.GetHistory()
        For Each dtr As DataRow In dtb.Rows
            If dtr("hisURL") = WebBrowser1.Url.AbsoluteUri Then
                intPageID = dtr("hisID")
            End If
        Next
        frmInternetPrint.ShowDialog()
    End Sub

    Private Sub mnFavourites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFavourites.Click
        ' Checked and CheckState must agree; when they differ neither branch runs and nothing
        ' changes.
        If mnFavourites.Checked = True And mnFavourites.CheckState = CheckState.Checked Then
            mnFavourites.Tag = Nothing
            mnFavourites.CheckState = CheckState.Unchecked
            mnFavourites.Checked = False
            btnCloseView_Click(sender, e)
        ElseIf mnFavourites.Checked = False And mnFavourites.CheckState = CheckState.Unchecked Then
            ActivateTab(tabFavorites)
            ' The Tag marks which explorer-bar pane is open: 1 favourites, 2 history, 3 feeds.
            mnFavourites.Tag = 1
            mnFavourites.CheckState = CheckState.Checked
            mnFavourites.Checked = True
            Try
                ' Only the Favorites pane stores that it is shown; database errors are ignored and
                ' the pane stays open.
                bolFavoritesShow = True
                Dim Str As String = "Update InternetOptions set optFavoritesShow = " & bolFavoritesShow & " Where optID = 1"
                DBClass.ExecuteNoneQuery(Str, strGlobalInternetDNS)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same open/close toggle as Favorites for the History pane, without storing the setting.
    ''' </summary>
    Private Sub mnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHistory.Click

        If mnHistory.Checked = True And mnHistory.CheckState = CheckState.Checked Then
            mnHistory.Tag = Nothing
            mnHistory.CheckState = CheckState.Unchecked
            mnHistory.Checked = False
            btnCloseView_Click(sender, e)
        ElseIf mnHistory.Checked = False And mnHistory.CheckState = CheckState.Unchecked Then
            ActivateTab(tabHistory)
            mnHistory.Tag = 2
            mnHistory.CheckState = CheckState.Checked
            mnHistory.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for the Feeds pane.
    ''' </summary>
    Private Sub mnFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFeeds.Click
        If mnFeeds.Checked = True And mnFeeds.CheckState = CheckState.Checked Then
            mnFeeds.Tag = Nothing
            mnFeeds.CheckState = CheckState.Unchecked
            mnFeeds.Checked = False
            btnCloseView_Click(sender, e)
        ElseIf mnFeeds.Checked = False And mnFeeds.CheckState = CheckState.Unchecked Then
            ActivateTab(tabFeeds)
            mnFeeds.Tag = 3
            mnFeeds.CheckState = CheckState.Checked
            mnFeeds.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' The form spans the screen's width above the exam bar, as the Outlook simulator forms do.
    ''' </summary>
    Private Sub SetSizeOfMe()
        Try
            Me.Location = New Point(0, 0)
            Me.Width = My.Computer.Screen.Bounds.Width
            ' The height leaves room for the exam form and a further 30 pixels; e.g. a 1080-pixel
            ' screen with a 100-pixel exam form gives 950.
            Me.Height = (My.Computer.Screen.Bounds.Height - frmExams.Height) - 30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Arabic candidates read the explorer bar and the page from right to left.
    ''' </summary>
    Private Sub loadpanelStyle()
        ' Only Arabic switches the direction; other languages keep the designer's setting.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SplitContainer1.RightToLeft = Windows.Forms.RightToLeft.Yes
        End If
    End Sub

    ''' <summary>
    ''' After a page is opened the Go button is the Refresh button (Tag 2), as DocumentCompleted
    ''' leaves it.
    ''' </summary>
    Private Sub SetBtnGoProperties()
        btnGo.Image = My.Resources.Refresh1
        If objGlobalCandidate.CAN_Language = Language.English Then
            btnGo.ToolTipText = "Refresh"
        Else
            btnGo.ToolTipText = "تحديث"
        End If
        ' Tag 2 is the value btnGo_Click and the Refresh menu item rely on to act as Refresh.
        btnGo.Tag = 2
    End Sub

    ''' <summary>
    ''' Opens an address. A web address is mapped to its local page through URLLinks
    ''' (InternetDB.NavigateTitle); a local file path is opened as it is. The visit is recorded in
    ''' History before the page loads: a new page is added, a known one counted again, and the way
    ''' it was reached (LastAction) is stored with it.
    ''' </summary>
    Private Sub NavigateWeb(ByVal strAddress As String)
        ' Surrounding spaces are removed and an empty address does nothing: no history row, no
        ' navigation.
        strAddress = strAddress.Trim
        If strAddress = "" Then Exit Sub
        Dim strPage As String = strAddress
        ' An existing file path or a file: address is opened directly; anything else is mapped to
        ' a page title and then to the language folder, e.g. an English candidate's address maps
        ' to strHtmlPagesFolder\htmlpages_en\<page>.
        If Not (IO.File.Exists(strAddress) OrElse strAddress.StartsWith("file:")) Then strPage = PagePath(InternetDB.NavigateTitle(strAddress))
        Dim objUri As New Uri(strPage)
        Dim strURL As String = objUri.AbsoluteUri
        ' A result of 0 is taken as "not yet in history".
        Dim intHisID As Integer = HistoryID(strURL)
        If intHisID = 0 Then
            ' A new page is stored under its file name with a visit count of 1, then its id is
            ' read back so the action below can refer to it.
            InternetDB.AddToHistory(objUri.Segments(objUri.Segments.Length - 1), strURL, Now, 1)
            intHisID = HistoryID(strURL)
        Else
            InternetDB.VisitHistory(strURL)
        End If
        ' The action is stored only after the history row exists, tying the LastAction to that
        ' page's id.
        InternetDB.AddAction(LastAction, intHisID)
        ' The browser is given the page path, not the URI form used as the history key.
        WebBrowser1.Navigate(strPage)
    End Sub

    ''' <summary>
    ''' The local page file of the candidate's language, in the folder of the browser's pages.
    ''' </summary>
    Private Function PagePath(ByVal strPage As String) As String
        ' Any non-English candidate gets the Arabic folder; e.g. English with page "a.htm" gives
        ' strHtmlPagesFolder\htmlpages_en\a.htm.
        Dim lang As String = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then lang = "en"
        Return IO.Path.Combine(strHtmlPagesFolder, "htmlpages_" & lang, strPage)
    End Function

    ''' <summary>
    ''' Reads the whole history table on each call and returns the id of the first row whose URL
    ''' matches, or 0 when none does.
    ''' </summary>
    Private Function HistoryID(ByVal strURL As String) As Integer
        For Each row As DataRow In InternetDB.GetHistory().Rows
            If row("hisURL") = strURL Then Return row("hisID")
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Rebuilt favourite entries of the Favorites menu (after the fixed items) open their address.
    ''' </summary>
    Private Sub MnuFavoritesHandler()
        ' Only the direct items of the menu are walked; an item counts as a favourite when its Tag
        ' holds a String.
        For Each item As ToolStripItem In mnuItemFavorites.DropDownItems
            If TypeOf item.Tag Is String Then
                ' Removing before adding keeps one handler per item however often the menu is
                ' rebuilt; removing a handler that is not attached does nothing.
                RemoveHandler item.Click, AddressOf mnuFavoriteItem_Click
                AddHandler item.Click, AddressOf mnuFavoriteItem_Click
            End If
        Next
    End Sub

    Private Sub mnuFavoriteItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Set before NavigateWeb so the visit is stored as reached from Favorites.
        LastAction = eURLAction.Favorites
        ' The item's Tag holds the favourite's address, shown in the address box and then opened.
        cmbAddress.Text = CType(sender, ToolStripItem).Tag
        NavigateWeb(cmbAddress.Text)
    End Sub

    ''' <summary>
    ''' The bar panel is as high as the bars in it that are shown, so hiding a bar frees its row.
    ''' </summary>
    Private Sub ResizeTableLayoutPanel1(ByVal strBarName As String)
        ' Sums the height and vertical margin of every visible control, e.g. two visible 24-pixel
        ' bars with 3-pixel top and bottom margins give 30 + 30 = 60.
        Dim intHeight As Integer = 0
        For Each bar As Control In TableLayoutPanel1.Controls
            If bar.Visible Then intHeight += bar.Height + bar.Margin.Vertical
        Next
        TableLayoutPanel1.Height = intHeight
    End Sub

    ''' <summary>
    ''' Opens the explorer bar at the given page.
    ''' </summary>
    Private Sub ActivateTab(ByVal tab As TabPage)
        ' Uncollapsing the first panel shows the explorer bar before the requested page is
        ' selected.
        SplitContainer1.Panel1Collapsed = False
        tabExplBar.SelectedTab = tab
    End Sub

    ''' <summary>
    ''' Searches for the text of the address box: the phrase is kept in SearchHistory and its
    ''' result page opened. The search mode of the Search button ends here.
    ''' </summary>
    Private Sub Search()
        ' Trims, drops leading question marks and trims again, e.g. "? cats " becomes "cats".
        Dim strWord As String = cmbAddress.Text.Trim.TrimStart("?"c).Trim
        ' The Search button is reset before the empty check, so its search mode ends even when
        ' nothing is searched.
        btnSearch.Tag = Nothing
        btnSearch.Visible = True
        If strWord = "" Then Exit Sub
        InternetDB.AddSearchWord(strWord)
        LastAction = eURLAction.Search
        ' The word is mapped to a page title, then to a full path in the candidate's language
        ' folder, and opened with the Search action.
        NavigateWeb(PagePath(InternetDB.NavigateWebTitle(strWord)))
    End Sub

    Private Sub Refresh_Click()
        WebBrowser1.Refresh()
    End Sub

    Private Sub Stop_Click()
        WebBrowser1.Stop()
    End Sub

    ''' <summary>
    ''' Back and forward are offered only when arrSites holds a page before or after the current one.
    ''' </summary>
    Private Sub CheckEnable()
        ' With no list yet the count is 0, so Forward stays disabled.
        Dim intCount As Integer = 0
        If arrSites IsNot Nothing Then intCount = arrSites.Count
        ' E.g. intPointer 1 in a list of 3: Back is enabled (1 > 0) and Forward too (1 < 2); at
        ' index 2 Forward turns off.
        tsbtnBack.Enabled = intPointer > 0
        tsbtnForward.Enabled = intPointer < intCount - 1
        mnGoBack.Enabled = tsbtnBack.Enabled
        mnGoForward.Enabled = tsbtnForward.Enabled
    End Sub

    ''' <summary>
    ''' The timer re-checks the buttons regularly, so they follow arrSites even when it changes
    ''' outside these handlers.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        CheckEnable()
    End Sub

    ''' <summary>
    ''' The back and forward lists (conMnuBack/conMnuForward) jump to the chosen page: the n-th item
    ''' lies n + 1 pages behind or ahead of the current one.
    ''' </summary>
    Private Sub GoStepBack(ByVal sender As Object, ByVal e As EventArgs)
        ' The first list item (index 0) is one page back; e.g. intPointer 4 with item index 2 goes
        ' to 4 - 1 - 2 = 1.
        GoToStep(intPointer - 1 - conMnuBack.Items.IndexOf(sender), eURLAction.Back)
    End Sub

    Private Sub GoStepForward(ByVal sender As Object, ByVal e As EventArgs)
        ' The first forward item is one page ahead; e.g. intPointer 1 with item index 1 goes to 3.
        GoToStep(intPointer + 1 + conMnuForward.Items.IndexOf(sender), eURLAction.Forward)
    End Sub

    Private Sub GoToStep(ByVal intIndex As Integer, ByVal action As eURLAction)
        ' Back or Forward is stored so SetPageInArr does not add the reached page to the list
        ' again.
        LastAction = action
        intPointer = intIndex
        cmbAddress.Text = CType(arrSites.Item(intPointer), SiteAddress).URL
        ' The browser is navigated directly, not through NavigateWeb, so these steps write no
        ' history row.
        WebBrowser1.Navigate(cmbAddress.Text)
        CheckEnable()
    End Sub

    ''' <summary>
    ''' A link of the page: the left button opens it, the right button opens its context menu.
    ''' </summary>
    Private Sub OpenLink(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' The sender is late-bound and read as a page element; its href is kept in strLinkURL so
        ' the link menu items can open it later.
        strLinkURL = sender.GetAttribute("href")
        If e.Button = MouseButtons.Right Then
            cmnTabsOptions.Show(Cursor.Position)
        ElseIf e.Button = MouseButtons.Left Then
            LastAction = eURLAction.NoAction
            NavigateWeb(strLinkURL)
        End If
    End Sub

    ''' <summary>
    ''' Adds a loaded page to the back/forward list. A page reached by Back or Forward is already
    ''' in it, and a reload of the current page is not added twice. Pages after the current one are
    ''' dropped when a new page is opened.
    ''' </summary>
    Private Sub SetPageInArr(ByVal strURL As String, ByVal strPage As String)
        ' The list is created on first use.
        If arrSites Is Nothing Then arrSites = New ArrayList
        If LastAction <> eURLAction.Back AndAlso LastAction <> eURLAction.Forward Then
            ' A page is added only when the list is empty or the new URL differs from the current
            ' entry, so a reload of the current page changes nothing.
            If arrSites.Count = 0 OrElse CType(arrSites.Item(intPointer), SiteAddress).URL <> strURL Then
                ' Entries after the current one are dropped first; e.g. [A, B, C] at index 1
                ' opening D removes C, giving [A, B, D] with intPointer 2.
                If arrSites.Count > 0 Then arrSites.RemoveRange(intPointer + 1, arrSites.Count - intPointer - 1)
                Dim objSite As New SiteAddress
                objSite.URL = strURL
                objSite.Header = InternetDB.GetUrlTitle(strPage)
                arrSites.Add(objSite)
                intPointer = arrSites.Count - 1
            End If
        End If
        ' Reset after every load, so the next load counts as a new page unless Back or Forward is
        ' set again.
        LastAction = eURLAction.NoAction
        CheckEnable()
    End Sub

    ''' <summary>
    ''' The address of a favourite, by its id, from the favourites read last.
    ''' </summary>
    Private Function GetURL(ByVal intID As Integer) As String
        ' Returns the address of the first favourite with that id, or "" when none matches.
        For Each row As DataRow In tblPages.Rows
            If row("favID") = intID Then Return row("favURL")
        Next
        Return ""
    End Function

    ''' <summary>
    ''' A tab is a checked button of the address bar; clicking one opens its address.
    ''' </summary>
    Private Sub txtAddress_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtAddress.Click
        For Each item As ToolStripItem In tsAddressBar.Items
            ' Every other button of the address bar is unchecked, so exactly one tab shows as
            ' checked.
            If TypeOf item Is ToolStripButton AndAlso item IsNot sender Then CType(item, ToolStripButton).Checked = False
        Next
        CType(sender, ToolStripButton).Checked = True
        LastAction = eURLAction.NoAction
        ' A tab's address is held in its ToolTipText.
        NavigateWeb(CType(sender, ToolStripButton).ToolTipText)
    End Sub

    Private Sub TabButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles txtAddress.MouseUp
        If e.Button = MouseButtons.Right Then
            ' A right click first selects the tab, so the tab menu's commands, such as Close, act
            ' on it.
            txtAddress_Click(sender, e)
            cmsControlTabs.Show(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking Back or Forward opens its list of pages, as conMnuBack_Opening and
    ''' conMnuForward_Opening fill it.
    ''' </summary>
    Private Sub tsbtnBack_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tsbtnBack.MouseUp
        ' Only a right click opens the list; a left click is handled by the button's Click.
        If e.Button = MouseButtons.Right Then conMnuBack.Show(Cursor.Position)
    End Sub

    Private Sub tsbtnForward_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tsbtnForward.MouseUp
        If e.Button = MouseButtons.Right Then conMnuForward.Show(Cursor.Position)
    End Sub

    ''' <summary>
    ''' A new tab button, checked, after the last tab; DocumentCompleted names it after its page.
    ''' </summary>
    Private Sub AddTab()
        ' CheckOnClick lets the button show the checked state used to mark the current tab.
        Dim btnTab As New ToolStripButton
        btnTab.CheckOnClick = True
        btnTab.DisplayStyle = ToolStripItemDisplayStyle.Text
        btnTab.BackColor = txtAddress.BackColor
        For Each item As ToolStripItem In tsAddressBar.Items
            If TypeOf item Is ToolStripButton Then CType(item, ToolStripButton).Checked = False
        Next
        btnTab.Checked = True
        AddHandler btnTab.Click, AddressOf txtAddress_Click
        AddHandler btnTab.MouseUp, AddressOf TabButton_MouseUp
        ' Inserted just before ToolStripLabel1, so tabs stay grouped ahead of the label in the
        ' order they were opened.
        tsAddressBar.Items.Insert(tsAddressBar.Items.IndexOf(ToolStripLabel1), btnTab)
    End Sub

    Private Sub OpenNewTapToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenNewTapToolStripMenuItem.Click, ToolStripMenuItemNewTab.Click
        ' The tab is added and the flag set before NavigateWeb starts the load of the home page.
        AddTab()
        bolNewTab = True
        LastAction = eURLAction.NoAction
        NavigateWeb(objOptions.HomePage)
    End Sub

    Private Sub DupTabToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DupTabToolStripMenuItem.Click, ToolStripMenuItemDupTab.Click
        ' The current address is read before the new tab is added, then opened in it.
        Dim strAddress As String = cmbAddress.Text
        AddTab()
        bolNewTab = True
        LastAction = eURLAction.NoAction
        NavigateWeb(strAddress)
    End Sub

    Private Sub cmnItemOpenInNewTab_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmnItemOpenInNewTab.Click
        AddTab()
        ' Opens the link whose menu was shown, in a new tab.
        bolOpenTab = True
        LastAction = eURLAction.NoAction
        NavigateWeb(strLinkURL)
    End Sub

    Private Sub ToolStripMenuItemOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItemOpen.Click
        LastAction = eURLAction.NoAction
        NavigateWeb(strLinkURL)
    End Sub

    ''' <summary>
    ''' Closes the checked tab; the main tab stays, and is shown again.
    ''' </summary>
    Private Sub CloseTabToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseTabToolStripMenuItem.Click, ToolStripMenuItemClose.Click
        For Each item As ToolStripItem In tsAddressBar.Items
            ' The main tab (txtAddress) is never removed; only the checked extra tab is.
            If TypeOf item Is ToolStripButton AndAlso CType(item, ToolStripButton).Checked AndAlso item IsNot txtAddress Then
                tsAddressBar.Items.Remove(item)
                ' After removal the main tab is selected and its address opened.
                txtAddress_Click(txtAddress, e)
                ' The loop stops right after the removal, since the collection being walked has
                ' just changed.
                Exit For
            End If
        Next
    End Sub

    Private Sub ToolStripMenuItemRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItemRefresh.Click
        ' Tag 2 makes btnGo_Click act as Refresh whatever the Go button showed before.
        btnGo.Tag = 2
        btnGo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The link menu opens only over a link; Paste is offered only when the clipboard holds text.
    ''' </summary>
    Private Sub cmnTabsOptions_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnTabsOptions.Opening
        ' The menu is cancelled when no link address is held.
        e.Cancel = (strLinkURL = "")
        ToolStripMenuItemPaste.Enabled = Clipboard.ContainsText
    End Sub

    Private Sub cmnuItemExpandArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmnuItemExpandArchive.Click
        If trHistory.SelectedNode IsNot Nothing Then trHistory.SelectedNode.ExpandAll()
    End Sub

    ''' <summary>
    ''' Deletes the selected archived page, or the selected archive folder with all below it, and
    ''' reloads the history tree.
    ''' </summary>
    Private Sub cmnuItemDeleteArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmnuItemDeleteArchive.Click
        Dim node As TreeNode = trHistory.SelectedNode
        If node Is Nothing Then Exit Sub
        ' A negative Tag marks an archived page whose id is the absolute value, e.g. -7 deletes
        ' page 7; zero or positive marks a folder.
        If node.Tag < 0 Then
            InternetDB.DeleteArchive(Math.Abs(node.Tag))
        Else
            ' Subfolders go first, then the folder's pages, then the folder itself.
            InternetDB.DeleteSubFoldersArch(node.Tag)
            InternetDB.DeleteSubArchive(node.Tag)
            InternetDB.DeleteOneFolderArch(node.Tag)
        End If
        ' The archive tables and the history tree are read again, so the deleted entries
        ' disappear.
        tblArchFolders = InternetDB.GetArchFolders("")
        tblArchPages = InternetDB.GetAllArchives("")
        InternetDB.Procedurs.LoadFolders(trHistory, tblArchFolders)
        InternetDB.Procedurs.LoadArchivePages(trHistory, tblArchPages)
    End Sub

    Private Sub tabFavorites_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tabFavorites.Click
        ' Choosing the Favorites pane hides the search-history list.
        tblSearchHistory.Visible = False
    End Sub

End Class
