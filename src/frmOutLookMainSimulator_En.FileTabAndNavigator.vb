' Runs the simulator's main form's file tab and its left-hand navigator. The file-tab buttons each
' clear the checked state of the others and swap a newly created user control into tlpMainPage
' after disposing content past index 0. Selecting a navigator page shows one ribbon home tab,
' collapses or reveals splitter panels, reloads folders or lists, and writes a language-specific
' placeholder into txtSearch. The txtSearch focus and text-change handlers compare against those
' literal placeholder strings, and the flags bolSetSearchContact and bolGetAllContact carry state
' between page switches and typing. Most handlers report failures through objEx.DoMyExceptionEvent
' with a numeric prefix that identifies the handler.
Imports System.IO
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Docking

Partial Public Class frmOutLookMainSimulator_En
    Inherits KryptonForm

    ''' <summary>
    ''' Pins the form to the top-left corner and makes it as wide as the screen. The height leaves
    ''' room for frmExams plus 30 pixels: on a 1080-pixel screen with a 200-pixel frmExams, the
    ''' height becomes 850. Screen Bounds is used rather than the working area, so the taskbar is
    ''' not subtracted.
    ''' </summary>
    Private Sub SetSizeOfMe()
        Try
            Me.Location = New Point(0, 0)
            Me.Width = My.Computer.Screen.Bounds.Width
            Me.Height = My.Computer.Screen.Bounds.Height - frmExams.Height - 30
        Catch exp As Exception
            objEx.DoMyExceptionEvent("5:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the body of the selected message as UTF-8 to a file the user picks. Nothing happens
    ''' unless exactly one message is selected.
    ''' </summary>
    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        Try
            If lstViewMessages.SelectedItems.Count = 1 Then


                ' The message ID comes from the list item's Tag through implicit conversion. A Tag
                ' that is not numeric throws and ends in the Catch with code 13.
                Dim intMessageID As Integer = lstViewMessages.SelectedItems.Item(0).Tag
                Dim myStream As Stream
                Dim saveFileDialog1 As New SaveFileDialog()

                ' Filter entries are description|pattern pairs, and FilterIndex is 1-based, so the
                ' text-file entry is the default choice.
                saveFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                saveFileDialog1.FilterIndex = 1
                ' RestoreDirectory puts the process's current directory back after the dialog
                ' closes, so later relative paths are not affected by where the user browsed.
                saveFileDialog1.RestoreDirectory = True

                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' PrintMsg runs with the message ID before the file is opened, so it runs even
                    ' if opening or writing the file later fails.
                    OutlookDB.PrintMsg(intMessageID)

                    myStream = saveFileDialog1.OpenFile()
                    If (myStream IsNot Nothing) Then
                        ' Concatenating with "" turns a DBNull body into an empty string before
                        ' GetBytes. Rows(0) expects the lookup to return at least one row; an
                        ' empty table throws into the Catch. GetBytes writes no byte-order mark.
                        Dim bytMessage() As Byte = System.Text.Encoding.UTF8.GetBytes("" & OutlookDB.GetOneMessage(intMessageID).Rows(0)("msgBody"))
                        myStream.Write(bytMessage, 0, bytMessage.Length)
                        myStream.Close()
                    End If
                End If
            End If

        Catch exp As Exception
            objEx.DoMyExceptionEvent("13:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When a click leaves Info checked, the other three buttons are cleared. When a click unchecks
    ''' it, btnOfficeAccount is checked instead, whereas the other buttons re-check themselves.
    ''' </summary>
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try
            If btnInfo.Checked Then
                btnOpen.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If


            Dim UC As New UserControlInfo
            ' The loop removes and disposes controls after index 0 before the new user control is
            ' added; the control at index 0 is never touched.
            If tlpMainPage.Controls.Count > 1 Then
                Dim ctrl As Control
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UC)

        Catch exp As Exception
            objEx.DoMyExceptionEvent("6:" & exp.Message)
        End Try
    End Sub
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            If btnOpen.Checked Then
                btnInfo.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnOpen.Checked = True
            End If
            ' Same pattern as Info: the checked state is made exclusive, then the Open user
            ' control replaces the page content.
            Dim UC As New UserControlOpen
            If tlpMainPage.Controls.Count > 1 Then
                Dim ctrl As Control
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            ' Only the Open page forces left-to-right layout on tlpMainPage. No other button
            ' resets RightToLeft, so it stays left-to-right after leaving Open.
            tlpMainPage.RightToLeft = Windows.Forms.RightToLeft.No
            tlpMainPage.Controls.Add(UC)

        Catch exp As Exception
            objEx.DoMyExceptionEvent("7:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Options clears Info, Open and Print but leaves btnOfficeAccount as it is. ShowDialog blocks
    ''' until the options form closes.
    ''' </summary>
    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        Try
            btnInfo.Checked = False
            btnOpen.Checked = False
            btnPrint.Checked = False
            frmOutlookOptions.ShowDialog()

        Catch exp As Exception
            objEx.DoMyExceptionEvent("24:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' If the click unchecks Print, it is checked again, so a page button cannot be toggled off by
    ''' clicking it a second time.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If btnPrint.Checked Then
                btnInfo.Checked = False
                btnOpen.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnPrint.Checked = True
            End If

            Dim UC As New UserControlPrint_En
            If tlpMainPage.Controls.Count > 1 Then
                Dim ctrl As Control
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UC)
        Catch exp As Exception
            objEx.DoMyExceptionEvent("8:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same exclusive-check pattern, loading the instructions user control into the main page.
    ''' </summary>
    Private Sub btnOfficeAccount_Click(sender As Object, e As EventArgs) Handles btnOfficeAccount.Click
        Try
            If btnOfficeAccount.Checked Then
                btnInfo.Checked = False
                btnOpen.Checked = False
                btnPrint.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If

            Dim UC As New UserControlInstructions_En
            If tlpMainPage.Controls.Count > 1 Then
                Dim ctrl As Control
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UC)
        Catch exp As Exception
            objEx.DoMyExceptionEvent("9:" & exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The first menu item that reports Selected decides the layout. Item 0 gives a side-by-side
    ''' reading pane (Vertical orientation), item 1 a stacked one (Horizontal), and item 2 hides
    ''' panel 2. If no item is selected, nothing changes.
    ''' </summary>
    Private Sub cmsViewLayoutReadingPane_Click(sender As Object, e As EventArgs) Handles cmsViewLayoutReadingPane.Click
        Try
            If cmsViewLayoutReadingPane.Items(0).Selected = True Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = False
                SplitContainerToolsInboxMessage.Orientation = Windows.Forms.Orientation.Vertical
            ElseIf cmsViewLayoutReadingPane.Items(1).Selected = True Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = False
                SplitContainerToolsInboxMessage.Orientation = Windows.Forms.Orientation.Horizontal
            ElseIf cmsViewLayoutReadingPane.Items(2).Selected = True Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = True
            End If
        Catch exp As Exception
            objEx.DoMyExceptionEvent("10:" & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reconfigures the whole form for the navigator page just selected; the branches are chosen by
    ''' comparing page Name strings with designer names.
    ''' </summary>
    Private Sub kryptonNavigatorMain_Selected(sender As System.Object, e As KryptonPageEventArgs) Handles kryptonNavigatorMain.Selected
        ' x stays 0 if the wanted ribbon tab name is not found, so the tab-selection logic below
        ' then uses page 0.
        Dim x As Integer = 0
        ' These resets sit before the Try, so they apply even if later steps throw.
        tlbTasks.Visible = False
        txtSearch.Width = 500
        tlpMessageMain.Visible = True

        Try
            If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageContacts" Then

                tabHome.Visible = False
                tabHomeAppointment.Visible = False
                tabHomeNote.Visible = False
                tabHomeTask.Visible = False
                tabHomeContact.Visible = True


                ' The folders must be loaded before Nodes(0) is read; an empty tree would throw
                ' here.
                LoadContactsFolders()
                SelectedNode = trContactsFolders.Nodes(0)
                trContactsFolders.ExpandAll()
                ' Clearing the mail trees' selection leaves only the contacts folder tree with a
                ' selected node.
                treeViewMailFavs.SelectedNode = Nothing
                treeViewMailFolders.SelectedNode = Nothing

                If tabCtrlMainMenu.Pages.Count > 0 Then
                    For i As Integer = 0 To tabCtrlMainMenu.Pages.Count - 1
                        If tabCtrlMainMenu.Pages.Item(i).Name = "tabHomeContact" Then
                            x = i
                            Exit For
                        End If
                    Next
                    ' The ribbon selection moves only when the found tab is visible and the
                    ' current SelectedIndex is above 0. For example, with the contacts tab at 3
                    ' and index 2 selected, the selection becomes 3; with index 0 selected, it
                    ' stays at 0.
                    If tabCtrlMainMenu.Pages(x).Visible = True Then
                        If tabCtrlMainMenu.SelectedIndex > 0 Then
                            tabCtrlMainMenu.SelectedIndex = x
                        End If
                    End If
                End If

                ' The placeholder is written only while bolSetSearchContact is True. Typing a
                ' contact search sets it False, so re-entering Contacts keeps the typed text.
                If bolSetSearchContact = True Then
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في جهات الاتصال  (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search Contact (Ctrl +E)"
                    End If
                End If
                tlpListViewMessages.Visible = False
                SplitContainerToolsInboxMessage.Panel2Collapsed = True
                SplitContainerToolsInboxMessage.Panel1Collapsed = False
                DeleteUserControlHomeContactDetailButtons()
            Else
                ' The non-contacts branch first restores the general Home tab; the Calendar and
                ' Tasks branches below override this with their own tab.
                tabHome.Visible = True
                tabHomeContact.Visible = False
                tabHomeAppointment.Visible = False
                tabHomeNote.Visible = False
                tabHomeTask.Visible = False
                If tabCtrlMainMenu.Pages.Count > 0 Then
                    For i As Integer = 0 To tabCtrlMainMenu.Pages.Count - 1
                        If tabCtrlMainMenu.Pages.Item(i).Name = "tabHome" Then
                            x = i
                            Exit For
                        End If
                    Next
                    If tabCtrlMainMenu.Pages.Item(x).Visible = True Then
                        If tabCtrlMainMenu.SelectedIndex > 0 Then
                            tabCtrlMainMenu.SelectedIndex = x
                        End If
                    End If
                End If
                ' Mail restores the message list, the reading pane and every splitter panel that
                ' the Contacts and Calendar branches collapse.
                If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageMail" Then
                    txtSearch.Visible = True
                    tlpListViewMessages.Visible = True
                    lstViewMessages.Visible = True
                    SplitContainerToolsInboxMessage.Panel2Collapsed = False
                    SplitContainerToolsInbox.Panel2Collapsed = False
                    SplitContainer1.Panel2Collapsed = False
                    trContactsFolders.SelectedNode = Nothing
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في علبة الوارد (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search Current Mailbox (Ctrl + E)"
                    End If

                    ' The loop variable is Object, so .visible is late-bound, which needs Option
                    ' Strict Off. Only items that are Controls are touched.
                    For Each contrl As Object In tlpMessageMain.Controls

                        If TypeOf contrl Is Control Then
                            contrl.visible = True

                        End If
                    Next


                    For Each contrl As Object In SplitContainer1.Panel1.Controls

                        If TypeOf contrl Is Control Then
                            contrl.visible = True
                        End If
                    Next

                    ' Leaving Contacts for Mail re-arms both flags, so the next Contacts visit
                    ' shows the placeholder and all contacts.
                    bolSetSearchContact = True
                    bolGetAllContact = True

                ElseIf kryptonNavigatorMain.SelectedPage.Name = "kryptonPageCalendar" Then
                    tabHome.Visible = False
                    tabHomeContact.Visible = False
                    tabHomeNote.Visible = False
                    tabHomeTask.Visible = False
                    tabHomeAppointment.Visible = True
                    ' The month calendar's selection is set to today before DrawCalender is
                    ' called.
                    KryptonMonthCalendar1.SelectionStart = Date.Today
                    tlpListViewMessages.Visible = False
                    SplitContainerToolsInboxMessage.Panel2Collapsed = True

                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في التقويم  (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search Calender (Ctrl +E)"
                    End If


                    treeViewMailFavs.SelectedNode = Nothing
                    treeViewMailFolders.SelectedNode = Nothing
                    trContactsFolders.SelectedNode = Nothing
                    DrawCalender()
                    bolSetSearchContact = True
                    bolGetAllContact = True

                    If tabCtrlMainMenu.Pages.Count > 0 Then
                        For i As Integer = 0 To tabCtrlMainMenu.Pages.Count - 1
                            If tabCtrlMainMenu.Pages.Item(i).Name = "tabHomeAppointment" Then
                                x = i
                                Exit For
                            End If
                        Next
                        If tabCtrlMainMenu.Pages(x).Visible = True Then
                            If tabCtrlMainMenu.SelectedIndex > 0 Then
                                tabCtrlMainMenu.SelectedIndex = x
                            End If
                        End If
                    End If
                ElseIf kryptonNavigatorMain.SelectedPage.Name = "kryptonPageTasks" Then
                    ' Repeats the resets already done at the top of the method.
                    tlbTasks.Visible = False
                    txtSearch.Width = 500
                    tlpMessageMain.Visible = True

                    tabHome.Visible = False
                    tabHomeAppointment.Visible = False
                    tabHomeNote.Visible = False
                    tabHomeContact.Visible = False
                    tabHomeTask.Visible = True

                    If tabCtrlMainMenu.Pages.Count > 0 Then
                        For i As Integer = 0 To tabCtrlMainMenu.Pages.Count - 1
                            If tabCtrlMainMenu.Pages.Item(i).Name = "tabHomeTask" Then
                                x = i
                                Exit For
                            End If
                        Next
                        If tabCtrlMainMenu.Pages(x).Visible = True Then
                            If tabCtrlMainMenu.SelectedIndex > 0 Then
                                tabCtrlMainMenu.SelectedIndex = x
                            End If
                        End If
                    End If


                    ' Iterates over a copy of the collection because disposing a control removes
                    ' it from its parent's Controls; looping over the live collection would skip
                    ' items or fail.
                    For Each c As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                        If TypeOf c Is UserControl Then
                            c.dispose()

                        End If
                    Next
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search Notes (Ctrl +E)"
                    End If
                    ' As on leaving Contacts for Mail or Calendar: the next visit lists all contacts
                    ' under the contacts placeholder, not a search for the text above.
                    bolSetSearchContact = True
                    bolGetAllContact = True
                    tlpListViewMessages.Visible = False
                    SplitContainerToolsInboxMessage.Panel2Collapsed = True
                    SplitContainerToolsInboxMessage.Panel1Collapsed = False

                    DeleteUserControlHomeNoteDetailButtons()

                    DeleteUserControlHomeNoteDetailButtons()

                    '________ sort lvw Tasks
                    Dim dt As DataTable
                    ' The stored opt_Tasks_View value picks the loader: 0 calls
                    ' LoadTasksList(False), 1 calls LoadTasksListSimple(False), and any other
                    ' value calls LoadTasksList(True). A Nothing table leaves -1, which becomes 0.
                    ' For example, a stored value of 2 loads the list with True and highlights
                    ' view item 2.
                    dt = OutlookDB.GetGeneralOptions(0)
                    Dim SortIndex As Integer = -1
                    If Not dt Is Nothing Then
                        SortIndex = dt.Rows(0).Item("opt_Tasks_View")
                    End If


                    If SortIndex <> -1 Then
                        If SortIndex = 0 Then
                            LoadTasksList(False)
                        ElseIf SortIndex = 1 Then
                            LoadTasksListSimple(False)
                        Else
                            LoadTasksList(True)
                        End If
                    Else
                        SortIndex = 0
                        LoadTasksList(False)
                    End If
                    ' All view items lose their highlight first. The item at SortIndex is then
                    ' selected, checked and coloured, so the order of the view items must match
                    ' the stored option numbers.
                    For i As Integer = 0 To ListViewTasks.Items.Count - 1
                        ListViewTasks.Items(i).BackColor = Color.Transparent
                    Next
                    ListViewTasks.Items(SortIndex).Selected = True
                    ListViewTasks.Items(SortIndex).Checked = True
                    ListViewTasks.SelectedItems(0).Selected = True
                    ListViewTasks.SelectedItems(0).Checked = True
                    ListViewTasks.SelectedItems(0).BackColor = Color.LightSkyBlue

                End If

            End If

        Catch exp As Exception
            objEx.DoMyExceptionEvent("11:" & exp.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the new-contact form in "New" mode for folder 1 and group "0". The String holding 0 is
    ''' converted implicitly both here and when it is assigned to intGroupID.
    ''' </summary>
    Private Sub btnHomeContactNew_Click(sender As System.Object, e As System.EventArgs) Handles btnHomeContactNew.Click

        Try
            Dim intFolderID As Integer = 1
            Dim strGroupID As String = 0

            strEditCase = "New"
            mdlVariables.intFolderID = intFolderID
            intGroupID = strGroupID
            ' ShowDialog blocks until the form closes. Disposing the default instance afterwards
            ' means the next access creates a fresh form rather than reusing old field values.
            frmCreateNewContactsSimulator_En.ShowDialog()
            frmCreateNewContactsSimulator_En.Dispose()

        Catch exp As Exception
            objEx.DoMyExceptionEvent("12:" & exp.Message)
        End Try
    End Sub
    Private Sub btnHomeContactFindBookAddress_Click(sender As System.Object, e As System.EventArgs) Handles btnHomeContactFindBookAddress.Click
        Try
            ' Show is modeless, and any exception here is ignored without being reported.
            frmAddressBook.Show()
        Catch exp As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copy and Move share frmEdit and differ only in its caption and label text. Each handler also
    ''' serves context-menu items listed in its Handles clause.
    ''' </summary>
    Private Sub btnProcedureCopyFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnProcedureCopyFolder.Click, ToolStripcmsHomeTransfer3.Click
        Try
            frmEdit.Text = "Copy"
            frmEdit.lblInfo.Text = "Copy the item(s) to selected Folder :"
            frmEdit.Show()
        Catch exp As Exception
            objEx.DoMyExceptionEvent("14:" & exp.Message)
        End Try
    End Sub
    Private Sub btnProcedureMoveFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnProcedureMoveFolder.Click, ToolStripcmsHomeTransfer2.Click, ToolStripcmsHomeTransfer4.Click
        Try
            frmEdit.Text = "Move"
            frmEdit.lblInfo.Text = "Move the item(s) to selected Folder:"
            frmEdit.Show()
        Catch exp As Exception
            objEx.DoMyExceptionEvent("15:" & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the field on focus only when its trimmed text equals one of the six contacts, mailbox
    ''' or calendar placeholders in either language. The Tasks placeholder is not in this list, so
    ''' it stays when the field gets focus.
    ''' </summary>
    Private Sub txtSearch_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtSearch.GotFocus
        Try
            If txtSearch.Text.Trim = "البحث في جهات الاتصال  (Ctrl + E)" Or txtSearch.Text.Trim = "Search Contact (Ctrl +E)" Or txtSearch.Text.Trim = "البحث في علبة الوارد (Ctrl + E)" Or txtSearch.Text.Trim = "Search Current Mailbox (Ctrl + E)" Or txtSearch.Text.Trim = "البحث في التقويم  (Ctrl + E)" Or txtSearch.Text.Trim = "Search Calender (Ctrl +E)" Then
                txtSearch.Text = ""
            End If
        Catch exp As Exception
            objEx.DoMyExceptionEvent("16:" & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the Contacts page is selected; typing on other pages changes no state here.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageContacts" Then
                ' Text that is exactly a placeholder is ignored, so writing the placeholder during
                ' page selection does not start a search.
                If txtSearch.Text.Trim = "البحث في جهات الاتصال  (Ctrl + E)" Or txtSearch.Text.Trim = "Search Contact (Ctrl +E)" Then
                    Exit Sub
                End If
                ' When the user types next to a leftover placeholder, the placeholder is stripped.
                ' For example, "Search Contact (Ctrl +E)ann" becomes "ann". Each Text assignment
                ' raises TextChanged again, and that nested pass finds no placeholder and
                ' continues normally.
                If txtSearch.Text.Trim.Contains("البحث في جهات الاتصال  (Ctrl + E)") Or txtSearch.Text.Trim.Contains("Search Contact (Ctrl +E)") Then
                    txtSearch.Text = txtSearch.Text.Replace("البحث في جهات الاتصال  (Ctrl + E)", "")
                    txtSearch.Text = txtSearch.Text.Replace("Search Contact (Ctrl +E)", "")
                End If
                ' Clearing both flags makes the next Contacts page visit keep the typed text
                ' instead of writing the placeholder back.
                bolGetAllContact = False
                bolSetSearchContact = False
                ' The contacts view is rebuilt with the current search text. (A detour through the
                ' Tasks page wrote the Tasks placeholder over the typed text.)
                DeleteUserControlHomeContactDetailButtons()


            End If
        Catch exp As Exception
            objEx.DoMyExceptionEvent("17:" & exp.Message)
        End Try
    End Sub
End Class
