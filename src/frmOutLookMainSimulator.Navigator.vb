' Switches the main window between the Mail, Contacts, Calendar and Tasks views, and keeps the
' toolbar and search box in step with the current view. Selecting a navigator page does several
' things: it shows one ribbon tab, collapses or expands the split panes, writes a placeholder in
' the chosen language into the shared search box, and loads the folders, calendar or task list.
' Two shared flags, bolSetSearchContact and bolGetAllContact, connect the search box handlers to
' page switching. Typing on the Contacts page clears both flags, and leaving Contacts sets them
' again. checkToOpen works out which buttons are enabled from the selected folder node and message
' selection. Each handler catches its own exceptions and reports them through objEx with a numeric
' prefix.
Partial Public Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Global Declarations"
    ''' <summary>
    ''' Receives every reported exception message; each handler adds its own number, such as 9 for
    ''' the help button, so the source can be told apart.
    ''' </summary>
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Set to the root node of the contacts folder tree each time the Contacts page is selected.
    ''' </summary>
    Private SelectedNode As TreeNode
#End Region

    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Private WithEvents tabHome As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnOpen As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnHelp As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnIgnore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReplyAll As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnForward As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMore As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMove As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnUnreadRead As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnProcedureRenameFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnProcedureMoveFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnProcedureDeleteFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmsViewLayoutReadingPane As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SplitContainerToolsInbox As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerToolsInboxMessage As System.Windows.Forms.SplitContainer
    Private WithEvents treeViewMailFavs As System.Windows.Forms.TreeView
    Public WithEvents treeViewMailFolders As System.Windows.Forms.TreeView
    Friend WithEvents tlpMessageMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents pnlListViewMessages As System.Windows.Forms.Panel
    Friend WithEvents tlpListViewMessages As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstViewMessages As System.Windows.Forms.ListView


    ''' <summary>
    ''' Handles the Click event of the btnHelp control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click


        Try
            ' The help, info, open and print check buttons act as a group: checking help clears
            ' the other three.
            If btnHelp.Checked = True Then
                btnInfo.Checked = False
                btnOpen.Checked = False
                btnPrint.Checked = False

            Else
                ' A click that unchecked help is undone, so clicking an already checked help
                ' button leaves it checked.
                btnHelp.Checked = True

            End If

            Dim UserControlInstructions As New UserControlInstructions

            ' Every child after the first is removed, so the control at index 0 is kept and only
            ' the content after it is replaced. The loop counts down because removing a control
            ' shifts the indices of those after it; counting up would skip every other control.
            ' Each removed control is disposed.
            If tlpMainPage.Controls.Count > 1 Then
                For I = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    Dim currentControl As New Control
                    currentControl = tlpMainPage.Controls(I)
                    tlpMainPage.Controls.Remove(currentControl)
                    currentControl.Dispose()
                Next
            End If
            ' The instructions control is added after the one control that was kept.
            tlpMainPage.Controls.Add(UserControlInstructions)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try

    End Sub

    Private Sub cmsViewLayoutReadingPane_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmsViewLayoutReadingPane.Click

        Try
            ' The menu item highlighted at click time picks the layout. Item 0 puts the reading
            ' pane beside the message list, item 1 puts it below the list, and item 2 hides it. If
            ' no item is highlighted, nothing changes.
            If cmsViewLayoutReadingPane.Items(0).Selected Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = False
                SplitContainerToolsInboxMessage.Orientation = Orientation.Vertical
            ElseIf cmsViewLayoutReadingPane.Items(1).Selected Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = False
                SplitContainerToolsInboxMessage.Orientation = Orientation.Horizontal
            ElseIf cmsViewLayoutReadingPane.Items(2).Selected Then
                SplitContainerToolsInboxMessage.Panel2Collapsed = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try

    End Sub



    ''' <summary>
    ''' Runs on every navigator page change and sets up the ribbon tab, panes, search text and data
    ''' for the newly selected page.
    ''' </summary>
    Private Sub kryptonNavigatorMain_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles kryptonNavigatorMain.Selected
        Dim intControlIndex As Integer = 0
        Dim i As Integer
        Dim c As Object
        Dim c0 As Object
        Dim t As DataTable
        Dim intTaskView As Integer
        Dim j As Integer
        Dim item As Object


        ' These resets run before any branch, so every page starts from the same toolbar, search
        ' width and message layout.
        tlbTasks.Visible = False
        txtSearch.Width = 500
        tlpMessageMain.Visible = True
        Try
            ' Contacts is handled separately because it uses the contact ribbon tab instead of
            ' tabHome.
            If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageContacts" Then
                tabHome.Visible = False
                tabHomeAppointment.Visible = False
                tabHomeNote.Visible = False
                tabHomeTask.Visible = False
                tabHomeContact.Visible = True
                LoadContactsFolders()
                SelectedNode = trContactsFolders.Nodes(0)
                trContactsFolders.ExpandAll()
                treeViewMailFavs.SelectedNode = Nothing
                treeViewMailFolders.SelectedNode = Nothing

                ' Finds the ribbon page named tabHomeContact; if none matches, intControlIndex
                ' stays 0. The selected index is changed only when a page other than the first is
                ' currently selected, so a ribbon left on its first page stays there. The other
                ' branches find their ribbon page the same way.
                If tabCtrlMainMenu.Pages.Count > 0 Then
                    For i = 0 To tabCtrlMainMenu.Pages.Count - 1

                        If tabCtrlMainMenu.Pages(i).Name = "tabHomeContact" Then
                            intControlIndex = i
                            Exit For
                        End If

                    Next i


                    If tabCtrlMainMenu.Pages(intControlIndex).Visible = True Then


                        If tabCtrlMainMenu.SelectedIndex > 0 Then
                            tabCtrlMainMenu.SelectedIndex = intControlIndex
                        End If
                    End If
                End If

                ' The placeholder is written only while the flag is set; after a contacts search
                ' has been typed, the flag is False and the typed text is kept.
                If bolSetSearchContact = True Then

                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في جهات الاتصال  (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search in the Contacts (Ctrl + E)"
                    End If
                End If

                ' The message list and reading pane are hidden, leaving panel 1 for the contacts
                ' view.
                tlpListViewMessages.Visible = False
                SplitContainerToolsInboxMessage.Panel2Collapsed = True
                SplitContainerToolsInboxMessage.Panel1Collapsed = False

                DeleteUserControlHomeContactDetailButtons()
            Else

                ' Every page other than Contacts first gets the mail ribbon tab; the Calendar and
                ' Tasks branches below hide it again and show their own.
                tabHome.Visible = True
                tabHomeAppointment.Visible = False
                tabHomeContact.Visible = False
                tabHomeNote.Visible = False
                tabHomeTask.Visible = False

                If tabCtrlMainMenu.Pages.Count > 0 Then
                    For i = 0 To tabCtrlMainMenu.Pages.Count - 1

                        If tabCtrlMainMenu.Pages(i).Name = "tabHome" Then
                            intControlIndex = i
                            Exit For
                        End If

                    Next i

                    If tabCtrlMainMenu.Pages(intControlIndex).Visible = True Then
                        If tabCtrlMainMenu.SelectedIndex > 0 Then
                            tabCtrlMainMenu.SelectedIndex = intControlIndex
                        End If
                    End If
                End If

                ' Mail reopens everything that the Contacts, Calendar and Tasks branches collapse
                ' or hide.
                If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageMail" Then

                    txtSearch.Visible = True
                    tlpListViewMessages.Visible = True
                    lstViewMessages.Visible = True
                    SplitContainerToolsInboxMessage.Panel2Collapsed = False
                    SplitContainerToolsInbox.Panel2Collapsed = False
                    SplitContainer1.Panel2Collapsed = False
                    trContactsFolders.SelectedNode = Nothing
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        txtSearch.Text = "البحث في علبة البريد الحالية (Ctrl + E)"
                    Else
                        txtSearch.Text = "Search in the Inbox (Ctrl + E)"
                    End If

                    ' The controls are enumerated as Object, so each one is type-checked before
                    ' its Visible property is set through a late-bound call.
                    For Each c In tlpMessageMain.Controls
                        If TypeOf c Is Control Then
                            c.visible = True
                        End If
                    Next


                    For Each c0 In SplitContainer1.Panel1.Controls
                        If TypeOf c0 Is Control Then
                            c0.visible = True
                        End If
                    Next


                    ' Setting both flags means the next visit to Contacts shows the placeholder
                    ' and the full list again.
                    bolGetAllContact = True
                    bolSetSearchContact = True

                ElseIf kryptonNavigatorMain.SelectedPage.Name = "kryptonPageCalendar" Then
                    tabHome.Visible = False
                    tabHomeContact.Visible = False
                    tabHomeNote.Visible = False
                    tabHomeTask.Visible = False
                    tabHomeAppointment.Visible = True

                    ' The calendar always opens on today's date, whatever was selected before.
                    KryptonMonthCalendar1.SelectionStart = DateTime.Today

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
                        For i = 0 To tabCtrlMainMenu.Pages.Count - 1

                            If tabCtrlMainMenu.Pages(i).Name = "tabHomeAppointment" Then
                                intControlIndex = i
                                Exit For
                            End If

                        Next i

                        If tabCtrlMainMenu.Pages(intControlIndex).Visible = True Then


                            If tabCtrlMainMenu.SelectedIndex > 0 Then
                                tabCtrlMainMenu.SelectedIndex = intControlIndex
                            End If
                        End If
                    End If

                ElseIf kryptonNavigatorMain.SelectedPage.Name = "kryptonPageTasks" Then


                    ' Repeats the values already set at the top of the handler.
                    tlbTasks.Visible = False
                    txtSearch.Width = 500
                    tlpMessageMain.Visible = True

                    ' Moves the navigator's selection to KryptonPageNavigationOptions; the
                    ' remaining steps of this branch still run afterwards.
                    kryptonNavigatorMain.SelectedPage = KryptonPageNavigationOptions

                    tabHome.Visible = False
                    tabHomeAppointment.Visible = False
                    tabHomeNote.Visible = False
                    tabHomeContact.Visible = False
                    tabHomeTask.Visible = True

                    If tabCtrlMainMenu.Pages.Count > 0 Then
                        For i = 0 To tabCtrlMainMenu.Pages.Count - 1

                            If tabCtrlMainMenu.Pages(i).Name = "tabHomeTask" Then
                                intControlIndex = i
                                Exit For
                            End If

                        Next i

                        If tabCtrlMainMenu.Pages(intControlIndex).Visible = True Then


                            If tabCtrlMainMenu.SelectedIndex > 0 Then
                                tabCtrlMainMenu.SelectedIndex = intControlIndex
                            End If
                        End If
                    End If


                    ' The controls are copied into an ArrayList first. Disposing a control removes
                    ' it from its parent's collection, which would otherwise change
                    ' pnlListViewMessages.Controls during enumeration.
                    For Each item In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                        If TypeOf item Is UserControl Then
                            item.dispose()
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

                    ' Reads the stored task view from options row 0; with no table the value stays
                    ' -1 and is treated as 0. For example, 0 gives LoadTasksList(False), 1 gives
                    ' the simple list, and any other value such as 2 gives LoadTasksList(True).
                    t = OutlookDB.GetGeneralOptions(0)
                    intTaskView = -1
                    If t IsNot Nothing Then
                        intTaskView = t.Rows(0)("opt_Tasks_View")
                    End If
                    If intTaskView <> -1 Then
                        If intTaskView = 0 Then
                            LoadTasksList(False)

                        ElseIf intTaskView = 1 Then
                            LoadTasksListSimple(False)

                        Else
                            LoadTasksList(True)

                        End If
                    Else
                        intTaskView = 0
                        LoadTasksList(False)
                    End If

                    ' Clears the highlight from every view choice before one is marked.
                    For j = 0 To ListViewTasks.Items.Count - 1
                        ListViewTasks.Items(j).BackColor = Color.Transparent
                    Next


                    ' The view number is also the index of its entry in ListViewTasks, so view 1
                    ' selects the second item. A stored value outside the item range throws and is
                    ' reported with prefix 11.
                    ListViewTasks.Items(intTaskView).Selected = True
                    ListViewTasks.Items(intTaskView).Checked = True

                    ' After the explicit selection, SelectedItems(0) is the first selected entry,
                    ' and that entry is the one highlighted light sky blue.
                    ListViewTasks.SelectedItems(0).Selected = True
                    ListViewTasks.SelectedItems(0).Checked = True

                    ListViewTasks.SelectedItems(0).BackColor = Color.LightSkyBlue

                End If

            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub


    Private Sub btnHomeContactNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeContactNew.Click
        Dim intFolderID As Integer
        Dim strEditCase As String
        Try
            ' A new contact is always created in folder 1 with group 0.
            intFolderID = 1

            ' strEditCase is a String, so the 0 is held as the text "0" and then assigned on to
            ' mdlVariables.intGroupID.
            strEditCase = 0
            ' The contact form takes its edit mode, folder and group from these shared module
            ' variables, so they must be set before it opens.
            mdlVariables.strEditCase = "New"
            mdlVariables.intFolderID = intFolderID
            mdlVariables.intGroupID = strEditCase

            ' ShowDialog blocks until the form closes, so Dispose runs only afterwards; the next
            ' access to the default form instance creates a fresh one.
            frmCreateNewContactsSimulator.ShowDialog()
            frmCreateNewContactsSimulator.Dispose()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("12:" & ex.Message)
        End Try
    End Sub

    Private Sub btnHomeContactFindBookAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeContactFindBookAddress.Click
        Try
            ' Opens the address book without blocking, so the main window stays usable while it is
            ' open.
            frmAddressBook.Show()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Copy and move share frmEdit and differ only in the caption and prompt text set before Show.
    ''' Here the toolbar button and a context menu entry run the same code.
    ''' </summary>
    Private Sub btnProcedureCopyFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProcedureCopyFolder.Click, ToolStripcmsHomeTransfer3.Click

        Try

            frmEdit.Text = "Copy"
            frmEdit.lblInfo.Text = "Copy the item(s) to selected Folder :"

            frmEdit.Show()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("14:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reached from the toolbar button and from two context menu entries.
    ''' </summary>
    Private Sub btnProcedureMoveFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProcedureMoveFolder.Click, ToolStripcmsHomeTransfer2.Click, ToolStripcmsHomeTransfer4.Click


        Try

            frmEdit.Text = "Move"
            frmEdit.lblInfo.Text = "Move the item(s) to selected Folder:"

            frmEdit.Show()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("15:" & ex.Message)
        End Try


    End Sub

    Private Sub txtSearch_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        Try
            ' Clears the contacts or inbox placeholder, in either language, when the box gains
            ' focus. The calendar and notes placeholders are not in this list and are left in the
            ' box.
            If txtSearch.Text.Trim = "البحث في جهات الاتصال  (Ctrl + E)" Or txtSearch.Text.Trim = "Search in the Contacts (Ctrl + E)" Or txtSearch.Text.Trim = "البحث في علبة البريد الحالية (Ctrl + E)" Or txtSearch.Text.Trim = "Search in the Inbox (Ctrl + E)" Then txtSearch.Text = ""
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

        Try
            ' Only the Contacts page searches as the user types; on other pages, text changes do
            ' nothing here.
            If kryptonNavigatorMain.SelectedPage.Name = "kryptonPageContacts" Then
                ' The exact placeholder is ignored, so writing it from the page handler does not
                ' start a search.
                If txtSearch.Text.Trim() = "البحث في جهات الاتصال  (Ctrl + E)" Or txtSearch.Text.Trim() = "Search in the Contacts (Ctrl + E)" Then
                    Exit Sub
                End If

                ' If the user typed next to the placeholder, the placeholder is cut out. For
                ' example, "annSearch in the Contacts (Ctrl + E)" becomes "ann". Each assignment
                ' to Text raises this event again, so the cleaned text also goes through the
                ' search.
                If txtSearch.Text.Trim().Contains("البحث في جهات الاتصال  (Ctrl + E)") Or txtSearch.Text.Trim().Contains("Search in the Contacts (Ctrl + E)") Then
                    txtSearch.Text = txtSearch.Text.Replace("البحث في جهات الاتصال  (Ctrl + E)", "")
                    txtSearch.Text = txtSearch.Text.Replace("Search in the Contacts (Ctrl + E)", "")
                End If


                ' Clearing both flags tells the page handler to keep this text on the next
                ' Contacts visit instead of writing the placeholder.
                bolGetAllContact = False
                bolSetSearchContact = False

                ' The contacts view is rebuilt with the current search text. (A detour through the
                ' Tasks page wrote the Tasks placeholder over the typed text.)
                DeleteUserControlHomeContactDetailButtons()

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("17:" & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Works out which folder and message buttons are enabled from the selected folder node and the
    ''' current message selection.
    ''' </summary>
    Private Sub checkToOpen()
        Try
            If Not treeViewMailFolders.SelectedNode Is Nothing Then
                ' Folders tagged 2 through 9 inclusive cannot be renamed, moved or deleted. For
                ' example, Tag 5 disables the three buttons, while Tag 1 or 10 enables them. With
                ' no node selected, the folder buttons keep their previous state.
                If treeViewMailFolders.SelectedNode.Tag >= 2 And treeViewMailFolders.SelectedNode.Tag <= 9 Then
                    btnProcedureRenameFolder.Enabled = False
                    btnProcedureMoveFolder.Enabled = False
                    btnProcedureDeleteFolder.Enabled = False

                Else
                    btnProcedureRenameFolder.Enabled = True
                    btnProcedureMoveFolder.Enabled = True
                    btnProcedureDeleteFolder.Enabled = True
                End If

            End If

            ' Message actions need at least one selected message and intMessageFolder above 2.
            ' With intMessageFolder equal to 2, every button below is disabled even when messages
            ' are selected. And evaluates both conditions, with no short-circuit.
            If lstViewMessages.SelectedItems.Count > 0 And intMessageFolder > 2 Then
                btnIgnore.Enabled = True
                btnDelete.Enabled = True
                btnReply.Enabled = True
                btnReplyAll.Enabled = True
                btnForward.Enabled = True
                btnMeeting.Enabled = True
                btnMore.Enabled = True
                btnMove.Enabled = True
                btnOneNote.Enabled = True
                btnUnreadRead.Enabled = True
                btnCategorize.Enabled = True
                btnFollowUp.Enabled = True
                btnSaveAs.Enabled = True
                btnPrint.Enabled = True
            Else
                btnIgnore.Enabled = False
                btnDelete.Enabled = False
                btnReply.Enabled = False
                btnReplyAll.Enabled = False
                btnForward.Enabled = False
                btnMeeting.Enabled = False
                btnMore.Enabled = False
                btnMove.Enabled = False
                btnOneNote.Enabled = False
                btnUnreadRead.Enabled = False
                btnCategorize.Enabled = False
                btnFollowUp.Enabled = False
                btnSaveAs.Enabled = False
                btnPrint.Enabled = False
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" & ex.Message)
        End Try

    End Sub

End Class
