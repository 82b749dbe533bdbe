' Handles drag-and-drop between contact folders and groups, inline creation and renaming of mail
' and contact folders, deleting contacts and groups, opening new appointments, meetings and notes,
' and switching the notes view. Content is shown in pnlListViewMessages, and each routine that
' fills it first disposes the UserControls already there. The notes routines share one view index
' (0 icons, 1 list, 2 or more date-ordered list), which OutlookDB stores and the notes page reads
' back. Folder edits rely on SelectedFolderOperation being set before txtFolderName loses focus.
Imports System.Data.OleDb

Partial Public Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Drops a semicolon-separated list of ids onto the contacts tree. Positive ids are contacts
    ''' and negative ids are groups. Node tags follow the same rule: positive tags are folders and
    ''' non-positive tags are groups. Any exception, such as a part that is not a number, ends the
    ''' drop without reloading the tree.
    ''' </summary>
    Private Sub trContactsFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragDrop
        Try
            Dim strClipboard As String
            strClipboard = ""

            ' Only string data is accepted. Any other drag leaves strClipboard empty and the drop
            ' is ignored.
            If e.Data.GetDataPresent(DataFormats.StringFormat) Then
                strClipboard = e.Data.GetData(DataFormats.Text).ToString()
            End If


            If strClipboard = "" Then
                Exit Sub
            End If
            ' Drag coordinates are in screen space, so they are converted to tree client space
            ' before the hit test.
            Dim target_point As New Point(e.X, e.Y)
            target_point = trContactsFolders.PointToClient(target_point)
            Dim target_node As TreeNode = trContactsFolders.GetNodeAt(target_point)
            If target_node Is Nothing Then
                Exit Sub
            End If
            ' Drops the last character, the trailing separator. For example, "5;-3;" becomes
            ' "5;-3" and splits into "5" and "-3".
            strClipboard = Strings.Left(strClipboard, Len(strClipboard) - 1)
            Dim strParts As String() = strClipboard.Split(";")
            ' Dropped on a folder, contact 5 moves to that folder and its group is reset to 0.
            ' Group -3 moves as group 3 into the folder.
            If target_node.Tag > 0 Then
                For Each item As String In strParts
                    If CInt(item) > 0 Then
                        OutlookDB.ChangeContactFolder(Math.Abs(CInt(item)), CInt(target_node.Tag))
                        OutlookDB.ChangeGroup(item, 0)
                    Else
                        OutlookDB.ChangeGroupFolder(Math.Abs(CInt(item)), CInt(target_node.Tag))
                    End If
                Next

            Else
                ' Dropped on a group node, each contact joins group |Tag| and moves to the folder
                ' of the node's parent. Group ids are skipped, because groups cannot be nested.
                For Each item As String In strParts
                    If CInt(item) > 0 Then
                        OutlookDB.ChangeGroup(item, Math.Abs(target_node.Tag))
                        OutlookDB.ChangeContactFolder(item, target_node.Parent.Tag)
                    End If
                Next
            End If

            ' The tree and the address view are reloaded only after every part has been applied.
            LoadContactsFolders()

            fillAddresses()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub trContactsFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragEnter
        Try
            ' The effect is set only when AllowedEffect equals Move exactly. A source that allows
            ' Copy and Move together gets no drop effect here.
            If e.Data.GetDataPresent(DataFormats.StringFormat) And e.AllowedEffect = DragDropEffects.Move Then
                trContactsFolders.Focus()
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects and expands the node under the pointer so that nested folders open during a drag.
    ''' Over empty space target_node is Nothing, so Expand throws and the effect is not set for that
    ''' event.
    ''' </summary>
    Private Sub trContactsFolders_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragOver
        Try
            Dim target_point As New Point(e.X, e.Y)
            target_point = trContactsFolders.PointToClient(target_point)
            Dim target_node As TreeNode = trContactsFolders.GetNodeAt(target_point)
            ' Cleared before SelectedNode is changed, so the flag is already false when selection
            ' handlers run during the drag.
            bolActiveSelectFolder = False
            trContactsFolders.SelectedNode = target_node
            target_node.Expand()
            If e.Data.GetDataPresent(DataFormats.StringFormat) And e.AllowedEffect = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub trContactsFolders_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles trContactsFolders.GotFocus


        conActiveControl = trContactsFolders

    End Sub
    ''' <summary>
    ''' Replaces the panel content with the contact detail buttons control. It also sets the search
    ''' flags so that searches run against folders instead of all contacts.
    ''' </summary>
    Public Sub fillAddresses()
        Try
            txtSearch.Visible = True
            bolSearhFolders = True
            bolGetAllContact = False
            ' Iterates over a copy, because disposing a control removes it from the live Controls
            ' collection.
            For Each itm In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf itm Is UserControl Then
                    itm.dispose()
                End If
            Next


            Dim objUserControlHomeContactDetailButtons As New UserControlHomeContactDetailButtons

            objUserControlHomeContactDetailButtons.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(objUserControlHomeContactDetailButtons)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending folder operation when the inline name box loses focus. It then reloads
    ''' the mail folders and shows the messages of the folder that was selected before.
    ''' </summary>
    Private Sub txtFolderName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolderName.LostFocus
        Try
            If (txtFolderName.Text.Trim.Length > 0) AndAlso (treeViewMailFolders.SelectedNode IsNot Nothing) Then
                Dim tvNode As TreeNode = New TreeNode
                ' The tag and node are captured before LoadFolders runs, so the same folder can be
                ' reselected and filled afterwards.
                intNodeID = treeViewMailFolders.SelectedNode.Tag
                tvNode = treeViewMailFolders.SelectedNode
                If SelectedFolderOperation = "RenameFolder" Then
                    RenameFolder()
                ElseIf SelectedFolderOperation = "NewFolder" Then
                    CreateNewFolder(treeViewMailFolders)
                End If
                Call LoadFolders(True)
                treeViewMailFolders.SelectedNode = tvNode
                FillMessages(intNodeID, 0)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)

        End Try
        ' These resets follow the Try block, so they run even when the operation fails. This
        ' leaves the box hidden and no operation pending.
        txtFolderName.Text = ""
        txtFolderName.Visible = False
        SelectedFolderOperation = ""
    End Sub
    ''' <summary>
    ''' Inserts a child folder under the selected node of the given tree, using the node's Tag as
    ''' the parent id. An empty name or a duplicate sibling name shows a message and inserts
    ''' nothing.
    ''' </summary>
    Private Sub CreateNewFolder(ByVal treeView As TreeView)

        strFolderName = txtFolderName.Text.Trim
        If strFolderName = "" Then
            ' The "###" marker in the language text is replaced by a carriage return to split the
            ' message into lines.
            MessageBox.Show(objGlobalKeys.GetKey(32, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not checkExisting(treeView.SelectedNode, strFolderName) Then
            MessageBox.Show(objGlobalKeys.GetKey(33, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        OutlookDB.InsertOutlookFolder(strFolderName, treeView.SelectedNode.Tag, False)


    End Sub
    ''' <summary>
    ''' Renames the selected folder in the mail tree, or, when no mail node is selected, in the
    ''' contacts tree. The new name is read from a different text box for each tree.
    ''' </summary>
    Private Sub RenameFolder()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                strFolderName = txtFolderName.Text.Trim
                If strFolderName <> "" Then
                    ' Mail folders with tags up to 9 are protected and cannot be renamed. For
                    ' example, tag 5 shows message 28 and tag 10 is renamed.
                    If treeViewMailFolders.SelectedNode.Tag <= 9 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        OutlookDB.RenameFolder(treeViewMailFolders.SelectedNode.Tag, strFolderName)
                    End If
                    ' Returns only after a non-empty name. An empty name falls through to the End
                    ' If without checking the contacts tree, because the ElseIf was not taken.
                    Exit Sub
                End If
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                strFolderName = txtContactFolderName.Text.Trim
                If strFolderName <> "" Then
                    ' In the contacts tree only tags up to 2 are protected.
                    If trContactsFolders.SelectedNode.Tag <= 2 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        OutlookDB.RenameContactFolder(trContactsFolders.SelectedNode.Tag, strFolderName)
                    End If
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when strName is free among the direct children of node, and False on the first
    ''' exact text match. Deeper descendants are not checked.
    ''' </summary>
    Private Function checkExisting(ByVal node As TreeNode, ByVal strName As String) As Boolean

        checkExisting = True
        For Each itm As TreeNode In node.Nodes
            If itm.Text = strName Then
                checkExisting = False
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Deletes the contact or group held in intContactID, whose sign tells which one it is. The
    ''' selection ids are cleared only after the user confirms.
    ''' </summary>
    Private Sub btnHomeContactDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeContactDelete.Click
        Try
            If intContactID = 0 Then
                MessageBox.Show("No Items were selected", "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf intContactID < 0 Then
                If EVVENIXMessage.Show("هل تريد بالتأكيد حذف هذه المجموعة نهائيا ؟", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                    OutlookDB.deleteGroup(Math.Abs(intContactID))
                    intContactID = 0
                    intFolderID = 0
                    intGroupID = 0
                End If
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(38, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                    OutlookDB.DeleteData(intContactID)
                    intContactID = 0
                    intFolderID = 0
                    intGroupID = 0
                End If
            End If
            ' Switching to the tasks page and back reselects the contacts page with
            ' bolGetAllContact already set. This is what refreshes the contacts view after a
            ' delete or a cancel.
            kryptonNavigatorMain.SelectedPage = kryptonPageTasks

            bolGetAllContact = True
            kryptonNavigatorMain.SelectedPage = kryptonPageContacts

        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAppointment.Click
        Try

            ' An empty strEditCase and id 0 open the form for a new item rather than an edit.
            strEditCase = ""
            Dim objNewAppointment As frmCreateNewِAppointment = New frmCreateNewِAppointment(0)
            objNewAppointment.Show()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the first selected day as a short date string before redrawing, so DrawCalender works
    ''' from the new date.
    ''' </summary>
    Private Sub KryptonMonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles KryptonMonthCalendar1.DateChanged
        Dim fDate As DateTime = KryptonMonthCalendar1.SelectionStart
        dateAppointment = fDate.ToShortDateString
        DrawCalender()

    End Sub

    ''' <summary>
    ''' Saves the conversation setting as soon as the box changes. Nothing is reloaded here.
    ''' </summary>
    Private Sub chkShowConversations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowConversations.CheckedChanged
        Try
            If chkShowConversations.Checked Then
                OutlookDB.ShowAsConversation(True)
            Else
                OutlookDB.ShowAsConversation(False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNewMeeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMeeting.Click
        Try

            strEditCase = ""
            Dim objNewMeeting As frmCreateNewِMeeting = New frmCreateNewِMeeting(0)
            objNewMeeting.Show()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the notes area: it shows the notes ribbon tab, sets the search prompt and loads the
    ''' notes in the view saved in the general options.
    ''' </summary>
    Private Sub tsmNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmNotes.Click
        Dim tabHomeIndex = 0
        tlbTasks.Visible = False
        txtSearch.Width = 500
        tlpMessageMain.Visible = True

        kryptonNavigatorMain.SelectedPage = KryptonPageNavigationOptions
        For Each itm In New System.Collections.ArrayList(pnlListViewMessages.Controls)
            If TypeOf itm Is UserControl Then
                itm.dispose()
            End If
        Next

        Try

            ' Continues only if the navigator actually switched to the options page.
            If kryptonNavigatorMain.SelectedPage.Name = "KryptonPageNavigationOptions" Then
                tabHome.Visible = False
                tabHomeContact.Visible = False
                tabHomeAppointment.Visible = False
                tabHomeTask.Visible = False
                tabHomeNote.Visible = True
                bolSetSearchContact = True
                bolGetAllContact = True


                ' tabHomeIndex stays 0 if no page named tabHomeNote is found.
                If tabCtrlMainMenu.Pages.Count > 0 Then
                    For intCounter As Integer = 0 To tabCtrlMainMenu.Pages.Count - 1
                        If tabCtrlMainMenu.Pages.Item(intCounter).Name = "tabHomeNote" Then
                            tabHomeIndex = intCounter
                            Exit For
                        End If
                    Next

                    If tabCtrlMainMenu.Pages.Item(tabHomeIndex).Visible Then
                        ' The tab changes only when a page other than the first is selected, so a
                        ' selection of index 0 is kept.
                        If tabCtrlMainMenu.SelectedIndex > 0 Then
                            tabCtrlMainMenu.SelectedIndex = tabHomeIndex
                        End If
                    End If
                End If

                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
                Else
                    txtSearch.Text = "Search Notes (Ctrl +E)"
                End If

                tlpListViewMessages.Visible = False
                ' Collapses the second panel so that the notes content in pnlListViewMessages gets
                ' the space.
                SplitContainerToolsInboxMessage.Panel2Collapsed = True
                SplitContainerToolsInboxMessage.Panel1Collapsed = False
                ' show notes
                DeleteUserControlHomeNoteDetailButtons()
                ' With no options table the view is -1, icons are shown and the icons item is
                ' marked. Any stored value other than 0 or 1 loads the date-ordered list.
                Dim dtGeneralOption As DataTable = OutlookDB.getGeneralOptions(0)
                Dim Notes_View As Integer = -1
                If dtGeneralOption IsNot Nothing Then
                    Notes_View = dtGeneralOption.Rows(0).Item("opt_Notes_View")
                End If

                If (Notes_View <> -1) Then
                    If Notes_View = 0 Then
                        LoadNotesIcons(True)
                    ElseIf Notes_View = 1 Then
                        LoadNotesList(False)
                    Else
                        LoadNotesList(True)
                    End If
                Else
                    LoadNotesIcons(True)
                    Notes_View = 0
                End If

                ' Clears the highlight on every view item, then marks the item that matches
                ' Notes_View, which is 0 by default.
                For I As Integer = 0 To lstNoteCurrentView.Items.Count - 1
                    lstNoteCurrentView.Items(I).BackColor = Color.Transparent

                Next
                lstNoteCurrentView.Items(Notes_View).Selected = True
                lstNoteCurrentView.Items(Notes_View).Checked = True
                lstNoteCurrentView.SelectedItems(0).Selected = True
                lstNoteCurrentView.SelectedItems(0).Checked = True
                lstNoteCurrentView.SelectedItems(0).BackColor = Color.LightSkyBlue

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The "New" edit case tells frmNotes to open empty. It uses the shared default form instance.
    ''' </summary>
    Private Sub btnNewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewNote.Click

        strEditCase = "New"
        My.Forms.frmNotes.Show()

    End Sub
    ''' <summary>
    ''' Applies the picked notes view and saves its index through UpdateNotesView, so tsmNotes_Click
    ''' restores it later.
    ''' </summary>
    Private Sub lstNoteCurrentView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNoteCurrentView.SelectedIndexChanged


        For I As Integer = 0 To lstNoteCurrentView.Items.Count - 1
            lstNoteCurrentView.Items(I).BackColor = Color.Transparent

        Next
        ' The panel is emptied before the new view is built. When the event fires because an item
        ' was deselected, SelectedItems is empty and the panel stays empty.
        DeleteUserControlHomeNoteDetailButtons()
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
        Else
            txtSearch.Text = "Search Notes (Ctrl +E)"
        End If

        If lstNoteCurrentView.SelectedItems.Count > 0 Then

            If lstNoteCurrentView.SelectedItems(0).Index = 0 Then
                LoadNotesIcons(True)
                OutlookDB.UpdateNotesView(0)
            ElseIf lstNoteCurrentView.SelectedItems(0).Index = 1 Then
                Me.LoadNotesList(False)
                OutlookDB.UpdateNotesView(1)
            Else
                LoadNotesList(True)
                OutlookDB.UpdateNotesView(2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current note, then rebuilds the panel in the view that is selected. The stored
    ''' view setting is not changed.
    ''' </summary>
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        OutlookDB.deleteNote(intNoteID)
        DeleteUserControlHomeNoteDetailButtons()
        If lstNoteCurrentView.SelectedItems.Count > 0 Then
            If lstNoteCurrentView.SelectedItems(0).Index = 0 Then
                LoadNotesIcons(True)
            ElseIf lstNoteCurrentView.SelectedItems(0).Index = 1 Then
                Me.LoadNotesList(False)
            Else
                LoadNotesList(True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows notes as cards in a 5-column right-to-left grid. With bolGetAll False, only notes
    ''' matching the search box text are shown. The panel is not cleared here, so callers dispose
    ''' the old content first.
    ''' </summary>
    Public Sub LoadNotesIcons(ByVal bolGetAll As Boolean, Optional ByVal Note As String = "")

        Try

            Dim tblControls As New TableLayoutPanel

            Dim dtNotes As DataTable
            If bolGetAll Then
                ' Two or more notes give 2 rows, as the comment below shows. With 0 notes the grid
                ' gets 0 rows and no cards.
                dtNotes = OutlookDB.GetAllNotes
            Else
                Dim strSearch As String = txtSearch.Text.Trim
                dtNotes = OutlookDB.getNotesByText(strSearch)
            End If

            Dim rowsNumber As Integer = dtNotes.Rows.Count
            Dim tlpRowCount As Integer = dtNotes.Rows.Count
            Dim tlpRowIndex As Integer = 0
            Dim tlpColumnIndex As Integer = 0
            ' Rows for five cards each, rounded up. For example, 7 notes give 2 rows in a
            ' 5-column grid.
            tlpRowCount = (Math.Ceiling(rowsNumber / 5))
            tblControls.ColumnCount = 5
            tblControls.RowCount = tlpRowCount
            tblControls.Dock = DockStyle.Fill
            tblControls.AutoScroll = True
            ' The name lets DeleteUserControlHomeNoteDetailButtons find and dispose this grid
            ' later.
            tblControls.Name = "tlpControls"
            tblControls.RightToLeft = Windows.Forms.RightToLeft.Yes
            pnlListViewMessages.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(tblControls)
            Dim header = New UserControlHomeNoteDetailsButton_En
            header.Dock = DockStyle.Fill
            Dim objNote_Text As String
            Dim objNote_DateTime As String
            Dim objNote_ID As Integer
            Dim objUserControlHomeNoteDetailsButton As UserControlHomeNoteDetailsButton_En
            For Each itm As DataRow In dtNotes.Rows

                objNote_Text = itm.Item("Note_Text")
                ' A null date becomes an empty string and a null id becomes 0. Note_Text is read
                ' without a null check.
                objNote_DateTime = IIf(Not IsDBNull(itm.Item("Note_StrDate")), itm.Item("Note_StrDate"), "")
                objNote_ID = IIf(Not IsDBNull(itm.Item("Note_ID")), itm.Item("Note_ID"), 0)
                objUserControlHomeNoteDetailsButton = New UserControlHomeNoteDetailsButton_En

                ' Each card goes into the next free cell of the 5-column grid.
                tblControls.Controls.Add(objUserControlHomeNoteDetailsButton)
                objUserControlHomeNoteDetailsButton.lblNote.Text = objNote_Text
                ' The note id is kept in the label Tag for later lookup.
                objUserControlHomeNoteDetailsButton.lblNote.Tag = objNote_ID
                objUserControlHomeNoteDetailsButton.NoteDate = objNote_DateTime

            Next

        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Empties the notes area in two passes. The first pass disposes UserControls placed directly
    ''' in the panel. The second finds the tlpControls grid, disposes its cards and then the grid
    ''' itself.
    ''' </summary>
    Private Sub DeleteUserControlHomeNoteDetailButtons()
        Try

            txtSearch.Visible = True

            For Each itm In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf itm Is UserControl Then
                    itm.dispose()
                End If
            Next
            For Each itm In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf itm Is TableLayoutPanel Then
                    If itm.Name = "tlpControls" Then
                        For Each item In itm.Controls
                            If TypeOf item Is UserControl Then
                                item.Dispose()
                            End If
                        Next
                        itm.Dispose()
                    End If
                End If
            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows notes with the list control. Ordered makes it sort by date. Only UserControls are
    ''' cleared here, so callers remove any icon grid first.
    ''' </summary>
    Public Sub LoadNotesList(ByVal Ordered As Boolean)

        Try

            txtSearch.Visible = True

            For Each itm In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf itm Is UserControl Then
                    itm.dispose()
                End If
            Next

            Dim objNotesList As New UserControlHomeNotesListNotes_Ar
            objNotesList.OrderedByDate = Ordered

            objNotesList.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(objNotesList)

        Catch ex As Exception
        End Try


    End Sub

End Class
