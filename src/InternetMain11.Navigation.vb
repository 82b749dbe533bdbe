' Runs an embedded WebBrowser as a small browser inside the form. It keeps a back/forward list of
' SiteAddress entries (arrSites) with a current index (intPointer), and drives navigation from the
' address box, favorites, history and toolbar buttons. Each navigation start and finish updates
' the status label, window title, address box and the checked tab button on tsAddressBar. One Go
' button cycles through three states held in its Tag (1 Go, 3 Stop, 2 Refresh), and btnGo_Click
' branches on that Tag. The favorites pane's visibility is written to the InternetOptions table
' whenever the pane is shown or closed.
Partial Public Class InternetMain11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds SiteAddress entries; intPointer indexes the current one, and Back/Forward are only
    ''' allowed while it stays within 0 to Count - 1.
    ''' </summary>
    Dim arrSites As ArrayList
    Private intPointer As Integer
    ''' <summary>
    ''' Records which path started the current navigation (Favorites, Archive, Back, Forward or
    ''' NoAction).
    ''' </summary>
    Private LastAction As eURLAction
    ''' <summary>
    ''' One-shot flags: the next DocumentCompleted that finds one set clears it and records the page
    ''' through AddToNewTabs.
    ''' </summary>
    Private bolNewTab As Boolean
    Private bolOpenTab As Boolean
    Private bolFavoritesShow As Boolean
    ''' <summary>
    ''' Archive rows searched by GetArchiveURL by archID.
    ''' </summary>
    Private tblArchPages As DataTable

    Private Sub MenuStrip1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseUp
        ' Hides cmnCustomize on every mouse-up; a right click also opens ContextMenuBars at the
        ' click point, relative to the menu strip.
        cmnCustomize.Visible = False
        If (e.Button = Windows.Forms.MouseButtons.Right) Then  'Change this to the mouse click you want to show the menu from
            ContextMenuBars.Show(MenuStrip1, e.Location)
        End If
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        lblStatus.Text = "Opening Page " & InternetDB.GetURL(e.Url.AbsoluteUri)
        ' A navigation has started, so the Go button becomes Stop (Tag 3) until DocumentCompleted
        ' switches it to Refresh.
        btnGo.Image = My.Resources._Stop1
        If objGlobalCandidate.CAN_Language = Language.English Then
            btnGo.ToolTipText = "Stop"
        Else
            btnGo.ToolTipText = "إيقاف"
        End If

        btnGo.Tag = 3

    End Sub
    Private Sub webBrowser1_NavigateComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.DocumentCompleted
        Dim strMsg, strFolder As String
        Dim itemT As Object
        Dim itemU As Object
        Dim bolFound As Boolean
        Dim strURL, strURLM As String
        Dim X As Integer
        Dim Command, Findme As String
        Dim strFind As String = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then
            strFind = "en"
        End If
        SetPageInArr(WebBrowser1.Url.AbsoluteUri, WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1))
        Me.Text = "EVVENIX Online Exams " & InternetDB.GetUrlTitle(WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)) & "-Microsoft Internet Explorer Provided"
        strURL = WebBrowser1.Url.AbsoluteUri
        strURL = strURL.Replace("file:///C:/htmlpages_" & strFind & "/", "")
        cmbAddress.Text = InternetDB.GetURL(strURL)

        lblStatus.Text = "Done"
        strMsg = cmbAddress.Text
        ' A new tab takes the finished address as the checked button's Text and Name, and is
        ' stored with AddToNewTabs flags (1, 0); an opened tab uses (0, 1).
        If bolNewTab = True Then
            bolNewTab = False
            ' The checked ToolStripButton is the active tab. It takes the new address as its text
            ' and name, and stays checked.
            For Each itemU In tsAddressBar.Items
                If TypeOf itemU Is System.Windows.Forms.ToolStripButton Then
                    If itemU.Checked = True Then
                        itemU.Text = strMsg
                        itemU.Name = strMsg
                    Else

                    End If
                End If
            Next
            Me.txtAddress.Text = txtAddress.Text
            Me.txtAddress.ToolTipText = Me.txtAddress.Text

            strFolder = WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)
            strURLM = WebBrowser1.Url.AbsoluteUri
            InternetDB.AddToNewTabs(strFolder, strURLM, 1, 0)

        Else
            If bolOpenTab = True Then
                bolOpenTab = False
                For Each itemT In tsAddressBar.Items
                    If TypeOf itemT Is System.Windows.Forms.ToolStripButton Then
                        If itemT.Checked = True Then
                            itemT.Text = strMsg
                            itemT.Name = strMsg

                        Else
                        End If
                    End If
                Next
                Me.txtAddress.Text = txtAddress.Text
                Me.txtAddress.ToolTipText = Me.txtAddress.Text
                strFolder = WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)
                strURLM = WebBrowser1.Url.AbsoluteUri
                InternetDB.AddToNewTabs(strFolder, strURLM, 0, 1)
            Else

                ' On an ordinary navigation the checked tab button shows the new address, and its
                ' Tag is kept in Command. txtAddress keeps its earlier text only when such a
                ' button exists and its Tag is not "Main". Otherwise it takes the address box
                ' text.
                Findme = txtAddress.Text
                Command = ""
                bolFound = False
                For Each itemU In tsAddressBar.Items
                    If TypeOf itemU Is System.Windows.Forms.ToolStripButton Then
                        If itemU.Checked = True Then
                            itemU.Text = cmbAddress.Text
                            itemU.ToolTipText = cmbAddress.Text
                            bolFound = True
                            Command = itemU.tag
                        Else
                            itemU.Text = itemU.Text
                            itemU.ToolTipText = itemU.Text
                        End If
                    End If
                Next
                If bolFound = True And Command <> "Main" Then
                    Me.txtAddress.Text = Findme
                    Me.txtAddress.ToolTipText = Me.txtAddress.Text
                Else
                    Me.txtAddress.Text = Me.cmbAddress.Text
                    Me.txtAddress.ToolTipText = Me.txtAddress.Text
                End If
            End If
        End If
        ' The page has finished loading, so the Go button becomes Refresh (Tag 2).
        btnGo.Image = My.Resources.Refresh1
        If objGlobalCandidate.CAN_Language = Language.English Then
            btnGo.ToolTipText = "Refresh"
        Else
            btnGo.ToolTipText = "تحديث"
        End If

        btnGo.Tag = 2
        ' The links of the new document get OpenLink attached, so each completed page wires up its
        ' own links.
        For X = 0 To WebBrowser1.Document.Links.Count - 1
            AddHandler WebBrowser1.Document.Links(X).MouseUp, AddressOf OpenLink
        Next X
    End Sub

    Private Sub webBrowser1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.GotFocus
        ' Url is Nothing before the first navigation, so the status label is only set once a page
        ' exists.
        If WebBrowser1.Url IsNot Nothing Then
            lblStatus.Text = WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1)
        End If
    End Sub

    Private Sub cmnStatusBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnStatusBar.Click
        ' Flips the context-menu check mark, then runs the same handler as the matching main menu
        ' item.
        cmnStatusBar.Checked = Not (cmnStatusBar.Checked)
        mnStatusBar_Click(sender, e)
    End Sub

    Private Sub cmnCommandBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnCommandBar.Click
        cmnCommandBar.Checked = Not (cmnCommandBar.Checked)
        mnCommandBar_Click(sender, e)
    End Sub

    Private Sub cmnMenuButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnMenuButton.Click
        cmnMenuButton.Checked = Not (cmnMenuButton.Checked)
        mnMenuBar_Click(sender, e)

    End Sub

    Private Sub cmnLockTheToolbars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnLockTheToolbars.Click
        cmnLockTheToolbars.Checked = Not (cmnLockTheToolbars.Checked)

    End Sub

    Private Sub trFavorites_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trFavorites.AfterSelect
        If e.Node IsNot Nothing Then
            ' A negative Tag marks a node that opens a favorite. Its absolute value is the id
            ' given to GetURL, so Tag -7 looks up id 7. Any other node only switches the selected
            ' image.
            If e.Node.Tag < 0 Then
                LastAction = eURLAction.Favorites
                cmbAddress.Text = GetURL(Math.Abs(e.Node.Tag))

                NavigateWeb(cmbAddress.Text)
                If objGlobalCandidate.CAN_Language = Language.English Then
                    trFavorites.SelectedImageIndex = 0
                Else
                    trFavorites.SelectedImageIndex = 0
                End If

            Else
                trFavorites.SelectedImageIndex = 1

            End If
        End If
    End Sub

    Private Sub tsAddtoFavorites_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAddtoFavorites.Click
        mnAddToFavorites_Click(sender, e)
    End Sub

    Private Sub tsOrganizeFavorites_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsOrganizeFavorites.Click
        mnOrganizeFavorites_Click(sender, e)
    End Sub


    Private Sub tsbtnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnView.Click
        ' Chooses the side tab from the menus' Tag values, tested in order: favorites (1), history
        ' (2), feeds (3), and favorites as the fallback. Only the favorites paths persist
        ' optFavoritesShow.
        If mnFavourites.Tag = 1 Then
            ActivateTab(tabFavorites)
            Try

                bolFavoritesShow = True
                ' Concatenating the Boolean writes True or False into the SQL. Any database error
                ' is swallowed, so the pane still shows.
                Dim strSQL As String = "Update InternetOptions set optFavoritesShow = " & bolFavoritesShow & " Where optID = 1"
                TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSQL, strGlobalInternetDNS)
            Catch ex As Exception

            End Try


        ElseIf mnHistory.Tag = 2 Then
            ActivateTab(tabHistory)

        ElseIf mnFeeds.Tag = 3 Then
            ActivateTab(tabFeeds)

        Else
            ActivateTab(tabFavorites)
            Try

                bolFavoritesShow = True
                Dim strSQL As String = "Update InternetOptions set optFavoritesShow = " & bolFavoritesShow & " Where optID = 1"
                TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSQL, strGlobalInternetDNS)
            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Tag "Clicked" makes the next Enter or Go run Search() whatever the typed text; the
        ' button hides itself until restored elsewhere.
        cmbAddress.Text = "?"
        btnSearch.Tag = "Clicked"
        btnSearch.Visible = False
    End Sub

    Private Sub cmbAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAddress.KeyDown
        Dim itemU As Object
        ' Any key puts the Go button back into Go (Tag 1), so a following btnGo_Click takes the
        ' navigate/search branch.
        btnGo.Image = My.Resources.Go1
        If objGlobalCandidate.CAN_Language = Language.English Then
            btnGo.ToolTipText = "Go"
        Else
            btnGo.ToolTipText = "ذهاب"
        End If
        btnGo.Tag = 1
        Try
            If e.Control = True And e.KeyValue = 13 Then
                cmbAddress.Text = "http://www." & cmbAddress.Text & ".com"
                NavigateWeb(cmbAddress.Text)
                LastAction = eURLAction.NoAction
                btnGo.Image = My.Resources._Stop1
                If objGlobalCandidate.CAN_Language = Language.English Then
                    btnGo.ToolTipText = "Stop"
                Else
                    btnGo.ToolTipText = "إيقاف"
                End If

                btnGo.Tag = 3
                For Each itemU In tsAddressBar.Items
                    If TypeOf itemU Is System.Windows.Forms.ToolStripButton Then
                        If itemU.Checked = True Then
                            itemU.Text = cmbAddress.Text

                        Else
                            itemU.Text = itemU.Text
                        End If
                    End If
                Next
            ElseIf e.KeyValue = 13 Then
                ' Plain Enter searches when the search button was clicked or the text has no dot,
                ' so "weather" is searched and "site.org" is navigated through btnGo_Click.
                If btnSearch.Tag = "Clicked" OrElse cmbAddress.Text.Trim.ToLower.Contains(".") = False Then
                    Search()
                Else
                    btnGo_Click(sender, e)
                End If
                For Each itemU In tsAddressBar.Items
                    If TypeOf itemU Is System.Windows.Forms.ToolStripButton Then
                        If itemU.Checked = True Then
                            itemU.Text = cmbAddress.Text

                        Else
                            itemU.Text = itemU.Text
                        End If
                    End If
                Next

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Acts on the state in btnGo.Tag. 2 refreshes and records the refresh in history, then shows
    ''' Stop. 3 stops loading and shows Refresh. 1 either searches or navigates to the trimmed,
    ''' lowercased address. Exceptions are swallowed, which leaves the button as it was.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim strURL As String
        Try
            If btnGo.Tag = 2 Then
                Refresh_Click()
                strURL = WebBrowser1.Url.AbsoluteUri
                InternetDB.UpdateHistoryRefresh(strURL)
                btnGo.Image = My.Resources._Stop1
                If objGlobalCandidate.CAN_Language = Language.English Then
                    btnGo.ToolTipText = "Stop"
                Else
                    btnGo.ToolTipText = "إيقاف"
                End If

                btnGo.Tag = 3
            ElseIf btnGo.Tag = 3 Then
                Stop_Click()

                btnGo.Image = My.Resources.Refresh1
                If objGlobalCandidate.CAN_Language = Language.English Then
                    btnGo.ToolTipText = "Refresh"
                Else
                    btnGo.ToolTipText = "تحديث"
                End If

                btnGo.Tag = 2
            ElseIf btnGo.Tag = 1 Then
                ' Same search-or-navigate rule as the Enter key in cmbAddress_KeyDown.
                If btnSearch.Tag = "Clicked" OrElse cmbAddress.Text.Trim.ToLower.Contains(".") = False Then
                    Search()
                Else
                    Dim strAddress As String
                    strAddress = cmbAddress.Text.Trim.ToLower
                    LastAction = eURLAction.NoAction
                    NavigateWeb(strAddress)
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub tsbtnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnBack.Click
        ' Moves one entry back only when one exists. With intPointer 3 it navigates to
        ' arrSites(2).URL and leaves intPointer at 2; CheckEnable runs either way.
        If intPointer > 0 Then
            LastAction = eURLAction.Back
            intPointer = intPointer - 1
            cmbAddress.Text = CType(arrSites.Item(intPointer), SiteAddress).URL
            WebBrowser1.Navigate(cmbAddress.Text)
            cmbAddress.Text = cmbAddress.Text
            Me.Text = "EVVENIX Online Exams" & WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1) & "-Microsoft Internet Explorer Provided"
            tsbtnBack.Image = My.Resources.Back_Active
        End If
        CheckEnable()
    End Sub

    Private Sub tsbtnForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnForward.Click
        ' Moves forward only while a later entry exists. With 5 entries, the pointer can advance
        ' up to index 4.
        If intPointer < (arrSites.Count - 1) Then
            LastAction = eURLAction.Forward
            intPointer = intPointer + 1
            cmbAddress.Text = CType(arrSites.Item(intPointer), SiteAddress).URL
            WebBrowser1.Navigate(cmbAddress.Text)
            cmbAddress.Text = cmbAddress.Text
            Me.Text = "EVVENIX Online Exams" & WebBrowser1.Url.Segments(WebBrowser1.Url.Segments.Length - 1) & "-Microsoft Internet Explorer Provided"
            tsbtnForward.Image = My.Resources.Forward_Active
        End If
        CheckEnable()
    End Sub

    Private Sub tsbtnHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnHome.Click, HomeToolStripMenuItem.Click
        ' Goes to the home page from objOptions through the same NavigateWeb path as typed
        ' addresses.
        NavigateWeb(objOptions.HomePage)
        LastAction = eURLAction.NoAction
    End Sub

    Private Sub conMnuForward_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles conMnuForward.Opening
        Dim mnFWD As ToolStripMenuItem
        Dim X As Integer
        Dim Item As SiteAddress

        ' Rebuilt on every opening from the entries after intPointer, nearest first. With pointer
        ' 2 and 5 entries it lists entries 3 and 4, each wired to GoStepForward.
        conMnuForward.Items.Clear()
        For X = intPointer + 1 To arrSites.Count - 1
            Item = arrSites.Item(X)
            mnFWD = New ToolStripMenuItem
            mnFWD.Text = Item.Header
            AddHandler mnFWD.Click, AddressOf GoStepForward
            conMnuForward.Items.Add(mnFWD)
        Next
    End Sub

    Private Sub conMnuBack_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles conMnuBack.Opening
        Dim mnBack As ToolStripMenuItem
        Dim X As Integer
        Dim Item As SiteAddress

        ' Lists the entries before intPointer from nearest to oldest. With pointer 2 it shows
        ' entry 1 and then entry 0, each wired to GoStepBack.
        conMnuBack.Items.Clear()
        For X = intPointer - 1 To 0 Step -1
            Item = arrSites.Item(X)
            mnBack = New ToolStripMenuItem
            mnBack.Text = Item.Header
            AddHandler mnBack.Click, AddressOf GoStepBack
            conMnuBack.Items.Add(mnBack)
        Next
    End Sub


    Private Sub btnCloseView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseView.Click
        ' Collapsing Panel1 hides the side pane and unchecks all three view menus.
        ' optFavoritesShow is then saved as False, ignoring database errors.
        SplitContainer1.Panel1Collapsed = True
        mnFavourites.Checked = False
        mnHistory.Checked = False
        mnFeeds.Checked = False

        Try
            bolFavoritesShow = False
            Dim strSQL As String = "Update InternetOptions set optFavoritesShow = " & bolFavoritesShow & " Where optID = 1"
            TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSQL, strGlobalInternetDNS)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub tabHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabHistory.Click
        tblSearchHistory.Visible = False
    End Sub

    Private Sub cmtViewBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmtViewBy.SelectedIndexChanged
        ' Index 4 swaps the history tree for the search grid; every other choice shows the tree.
        If cmtViewBy.SelectedIndex = 4 Then
            tblSearchHistory.Visible = True
            trHistory.Visible = False
        Else
            tblSearchHistory.Visible = False
            trHistory.Visible = True
        End If
    End Sub

    Private Sub trHistory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trHistory.AfterSelect
        Try
            If e.Node IsNot Nothing Then
                ' Same negative-Tag rule as the favorites tree, but the id is resolved through
                ' GetArchiveURL and the action is Archive.
                If e.Node.Tag < 0 Then
                    LastAction = eURLAction.Archive
                    cmbAddress.Text = GetArchiveURL(Math.Abs(e.Node.Tag))

                    NavigateWeb(cmbAddress.Text)
                    If objGlobalCandidate.CAN_Language = Language.English Then
                        trHistory.SelectedImageIndex = 0
                    Else
                        trHistory.SelectedImageIndex = 0
                    End If

                Else
                    trHistory.SelectedImageIndex = 1

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Scans tblArchPages row by row for the first row whose archID equals intID and returns its
    ''' archURL. It returns an empty string when there is no match or when any exception occurs,
    ''' including a table that is Nothing.
    ''' </summary>
    Private Function GetArchiveURL(ByVal intID As Integer) As String
        Try
            For Each row As DataRow In tblArchPages.Rows
                If row.Item("archID") = intID Then

                    Return row.Item("archURL")

                End If
            Next

            Return ""
        Catch ex As Exception
            Return ""

        End Try

    End Function
End Class
