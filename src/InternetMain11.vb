Imports System.Threading
Imports System
Imports Ionic.Zip
Imports System.Data
Imports System.IO
Imports FenlaNia.TORVATEC.DataAccessLayer

Partial Public Class InternetMain11
    Inherits System.Windows.Forms.Form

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

    ''' <summary>
    ''' Options must be read before any field is set from objOptions. The home page fills the
    ''' address, button and home-menu texts, and is the first page loaded.
    ''' </summary>
    Private Sub InternetMain11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExamForms.DisableCloseButton(Me)

        SetSizeOfMe()
        InternetDB.GetOptions()
        cmbAddress.Text = objOptions.HomePage
        txtAddress.Text = objOptions.HomePage
        tsdHomeSub.Text = objOptions.HomePage
        mnStatusBar.Checked = objOptions.ShowStatusBar
        InternetStatusBar.Visible = objOptions.ShowStatusBar
        LastAction = eURLAction.NoAction
        NavigateWeb(objOptions.HomePage)
        loadpanelStyle()
        SetBtnGoProperties()
        ExamForms.DisableCloseButton(Me)

        ' The favorites tree and the favorites menu are built from the same two tables.
        ' MnuFavoritesHandler runs after the menu is rebuilt.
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

        ' The side panel starts collapsed. The favorites, history and feeds menu items open it.
        SplitContainer1.Panel1Collapsed = True
        tsFind.Visible = False
        tblSearchHistory.Visible = False
        Text = "Contoso Online Exams"
    End Sub

    Private Sub frmInternetMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' VB's / gives a Double, and assigning it to Width rounds to the nearest integer. For
        ' example, 1001 / 3 = 333.67 gives 334.
        ToolStripLabel1.Width = Me.Width / 3

    End Sub

    ''' <summary>
    ''' Right-click opens the bar menu at the cursor, using coordinates relative to msCommandBar.
    ''' </summary>
    Private Sub msCommandbar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msCommandBar.MouseUp
        cmnCustomize.Visible = True
        If e.Button = MouseButtons.Right Then
            ContextMenuBars.Show(msCommandBar, e.Location)
        End If

    End Sub

    Private Sub msdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msdPrint.Click
        mnPrint_Click(sender, e)
    End Sub

    Private Sub tsdHomeSub_Click(sender As Object, e As System.EventArgs) Handles tsdHomeSub.Click
        NavigateWeb(objOptions.HomePage)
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

    Private Sub mnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCopy.Click
        ' The clipboard is emptied first, so a page with no text leaves nothing from earlier to
        ' paste.
        Clipboard.Clear()
        If WebBrowser1.DocumentText.Length <> 0 Then
            WebBrowser1.Document.ExecCommand("Copy", False, vbNull)
        End If

    End Sub

    Private Sub mnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPaste.Click
        ' Pastes only when the clipboard holds text.
        If Clipboard.ContainsText Then
            WebBrowser1.Document.ExecCommand("Paste", False, vbNull)
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored popup-blocker setting on hover and keeps the opposite value in
    ''' bolPopUpBlocker, so the menu text offers the reverse action and a click stores that toggled
    ''' value. Only the first row of InternetOptions is read. Any error is caught and ignored, which
    ''' leaves the text and flag as they were.
    ''' </summary>
    Private Sub mnPopupBlocker_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnPopupBlocker.MouseHover
        Try
            Dim Str As String = "select * from InternetOptions"
            Dim tbl As DataTable = DBClass.ExecuteSelect(Str, strGlobalInternetDNS)
            If tbl IsNot Nothing AndAlso tbl.Rows.Count > 0 Then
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

    Private Sub mnPopupBlockerSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPopupBlockerSub.Click
        Try
            ' Writes whatever bolPopUpBlocker holds. The hover handler sets it, so without a hover
            ' first, the earlier value is stored. VB turns the Boolean into "True" or "False" when
            ' it is joined to the string. Only the row with optID 1 is changed.
            Dim Str As String = "Update InternetOptions set optPopUpBlocker = " & bolPopUpBlocker & " Where optID = 1"
            DBClass.ExecuteNoneQuery(Str, strGlobalInternetDNS)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnSaveas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSaveAs.Click
        WebBrowser1.ShowSaveAsDialog()

    End Sub

    ''' <summary>
    ''' Each click flips the bar. The table layout is resized after the visibility change, and the
    ''' context-menu check mark is kept in step.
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

    Private Sub mnStatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStatusBar.Click
        ' Options are read again before ShowStatusBar is changed and the whole set is written
        ' back.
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
        cmnStatusBar.Checked = mnStatusBar.Checked
    End Sub

    Private Sub mnAddToFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAddToFavorites.Click
        ' Any language other than English uses the "ar" page folder.
        Dim lang As String = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then
            lang = "en"
        End If
        Dim frm As New frmAddToFavorites11
        ' The last URL segment is the page file. GetURL maps it to the address shown to the
        ' candidate, and that address is stored as the favorite.
        Dim ss = WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)
        ss = ss.Replace("file:///C:/htmlpages_" & lang & "/", "")
        ss = InternetDB.GetURL(ss)
        cmbAddress.Text = ss
        txtAddress.Text = cmbAddress.Text
        strFavoriteName = InternetDB.GetUrlTitle(WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1))
        strFavoriteURL = ss
        frm.ShowDialog()

        ' Tables, tree and menu are reloaded after the dialog closes, so additions made in it show
        ' at once.
        tblFolders = InternetDB.GetFavFolders("")
        tblPages = InternetDB.GetAllFavorites("")
        InternetDB.Procedurs.LoadFolders(trFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(trFavorites, tblPages)
        InternetDB.Procedurs.LoadFoldersIntoMenu(mnuItemFavorites, tblPages)
        MnuFavoritesHandler()
    End Sub

    Private Sub mnOrganizeFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOrganizeFavorites.Click
        Dim frm As New frmOrganizeFavorits
        frm.ShowDialog()

        ' Reloaded after organizing, so renamed, moved or deleted entries are reflected.
        tblFolders = InternetDB.GetFavFolders("")
        tblPages = InternetDB.GetAllFavorites("")
        InternetDB.Procedurs.LoadFolders(trFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(trFavorites, tblPages)
        InternetDB.Procedurs.LoadFoldersIntoMenu(mnuItemFavorites, tblPages)
        MnuFavoritesHandler()
    End Sub

    Private Sub mnInternetOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInternetOptions.Click
        Dim frm As New frmNewInternetOptions()
        frm.ShowDialog()
        ' The home page may have been changed in the dialog.
        txtAddress.Text = objOptions.HomePage
        tsdHomeSub.Text = objOptions.HomePage
    End Sub

    Private Sub mnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOpen.Click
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
        ' The last history row whose URL matches the current page sets intPageID. If no row
        ' matches, intPageID keeps its previous value.
        Dim dtb As DataTable = InternetDB.GetHistory()
        For Each dtr As DataRow In dtb.Rows
            If dtr("hisURL") = WebBrowser1.Url.AbsoluteUri Then
                intPageID = dtr("hisID")
            End If
        Next
        frmInternetPrint.ShowDialog()
    End Sub

    Private Sub mnFavourites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFavourites.Click
        ' Checked and CheckState must agree. If they differ, neither branch runs and the click
        ' does nothing. Tag 1 marks favorites as the open view.
        If mnFavourites.Checked = True And mnFavourites.CheckState = CheckState.Checked Then
            mnFavourites.Tag = Nothing
            mnFavourites.CheckState = CheckState.Unchecked
            mnFavourites.Checked = False
            btnCloseView_Click(sender, e)
        ElseIf mnFavourites.Checked = False And mnFavourites.CheckState = CheckState.Unchecked Then
            ActivateTab(tabFavorites)
            mnFavourites.Tag = 1
            mnFavourites.CheckState = CheckState.Checked
            mnFavourites.Checked = True
            ' Only the opening path stores optFavoritesShow. Closing leaves the stored value
            ' unchanged.
            Try
                bolFavoritesShow = True
                Dim Str As String = "Update InternetOptions set optFavoritesShow = " & bolFavoritesShow & " Where optID = 1"
                DBClass.ExecuteNoneQuery(Str, strGlobalInternetDNS)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub mnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHistory.Click

        ' Same toggle as favorites, with Tag 2 for history. Nothing is written to the database
        ' here.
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

    Private Sub mnFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFeeds.Click
        ' Same toggle, with Tag 3 for feeds.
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

End Class
