' Runs the contacts, calendar and notes parts of the simulated mail window. The contacts tree
' stores folders as nodes with positive tags (the folder id) and groups as child nodes with
' negative tags (the negated group id), and every handler branches on that sign. Selecting,
' dropping onto or creating a folder all end in fillAddresses, which rebuilds the detail panel.
' Mail folders are created or renamed through an inline text box, and its LostFocus handler does
' the actual work. The Notes view (0 icons, 1 and 2 list variants) is read from and saved to the
' general options, and the same index selects the matching item in lstNoteCurrentView.
Imports System.Data
Imports GARRIVELCompanyDB2013.GARRIVELCompanyDB2013
Imports office = Microsoft.Office.Core
Imports Ionic.Utils.Zip
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.Timers
Imports System.Security.Cryptography
Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents tabHome As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkShowConversations As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Folder id of the current contacts selection; for a group node it is the parent folder's tag.
    ''' </summary>
    Public intCurrentContactsFolder As Integer
    ''' <summary>
    ''' Group id held as text, set to "0" when a plain folder is selected.
    ''' </summary>
    Public intCurrentContactsGroup As String

    ''' <summary>
    ''' Hangs each group under its folder node with a negated tag, so group 7 gets tag -7.
    ''' getParentNode looks up the node for grp_fld_id, so the folder nodes must already be in the
    ''' tree. Any failure, such as a missing parent, is swallowed and the remaining groups are
    ''' skipped.
    ''' </summary>
    Private Sub LoadGroups()
        Dim dtbGroups As DataTable
        Dim addNode As TreeNode
        Dim grpNode As TreeNode
        Try
            dtbGroups = OutlookDB.getGroups

            For i As Integer = 0 To dtbGroups.Rows.Count - 1
                addNode = New TreeNode()
                ' The TreeNode created on the line above is discarded and replaced by the folder
                ' node found here.
                addNode = getParentNode(CInt(dtbGroups.Rows(i).Item("grp_fld_id")))
                grpNode = addNode.Nodes.Add(dtbGroups.Rows(i).Item("grp_name"))
                grpNode.Tag = CInt(dtbGroups.Rows(i).Item("grp_id")) * -1
            Next i
            ' The tree is expanded only when some node is visible, so an empty tree is left alone.
            If trContactsFolders.VisibleCount > 0 Then trContactsFolders.ExpandAll()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub trContactsFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trContactsFolders.AfterSelect
        Try
            ' Folders (positive tags, a new subfolder too) take the folder path. Groups, with
            ' negative tags, take the second path, which reads the parent's tag.
            If CInt(e.Node.Tag) > 0 Then
                Me.intCurrentContactsFolder = CInt(e.Node.Tag)
                Me.intCurrentContactsGroup = CStr(0)
                SelectedNode = e.Node
                btnHomeContactDelete.Enabled = True
            Else
                ' A group node's tag is its negated group id; its parent is the group's folder.
                Me.intCurrentContactsGroup = CStr(Math.Abs(CInt(e.Node.Tag)))
                Me.intCurrentContactsFolder = CInt(e.Node.Parent.Tag)
                SelectedNode = e.Node
                btnHomeContactDelete.Enabled = False
            End If
            ' Runs for both folders and groups, after the current folder and group fields have
            ' been updated.
            fillAddresses()

            bolActiveSelectFolder = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The dragged text is a list of ids, each followed by ";", where positive ids are contacts and
    ''' negative ids are groups. Dropping on a folder moves contacts into that folder and clears
    ''' their group, and it moves groups into that folder. Dropping on a group puts contacts in that
    ''' group and in the group's folder, and any groups being dragged are ignored. Both trees of
    ''' state are then reloaded.
    ''' </summary>
    Private Sub trContactsFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragDrop
        Try
            Dim strNodeNews As String = ""
            Dim addNode As TreeNode
            Dim p As Point
            Dim selectedText As String()
            ' Only string payloads are taken; anything else leaves strNodeNews empty and the drop
            ' does nothing.
            If (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
                strNodeNews = e.Data.GetData(DataFormats.Text).ToString
            End If

            If strNodeNews <> "" Then
                p = New Point(e.X, e.Y)
                p = trContactsFolders.PointToClient(p)
                addNode = trContactsFolders.GetNodeAt(p)
                If addNode IsNot Nothing Then
                    ' Removes the trailing ";" so that Split yields no empty last entry. For
                    ' example, "5;-3;" becomes "5;-3", which splits into 5 and -3.
                    strNodeNews = Strings.Left(strNodeNews, Len(strNodeNews) - 1)
                    selectedText = strNodeNews.Split(";"c)
                    If addNode.Tag > 0 Then
                        For Each Str As String In selectedText
                            If CInt(Str) > 0 Then
                                Call OutlookDB.ChangeContactFolder(Math.Abs(CInt(Str)), CInt(addNode.Tag))
                                ' Group 0 means the contact no longer belongs to any group once it
                                ' lands in a plain folder.
                                Call OutlookDB.ChangeGroup(CInt(Str), 0)
                            Else
                                Call OutlookDB.ChangeGroupFolder(Math.Abs(CInt(Str)), CInt(addNode.Tag))
                            End If
                        Next
                    Else
                        For Each Str As String In selectedText
                            If CInt(Str) > 0 Then
                                ' The node's tag is the negated group id, so Abs recovers the id.
                                ' The contact's folder follows the group's parent folder, which
                                ' keeps the contact and its group in the same folder.
                                Call OutlookDB.ChangeGroup(CInt(Str), Math.Abs(addNode.Tag))
                                Call OutlookDB.ChangeContactFolder(CInt(Str), CInt(addNode.Parent.Tag))
                            End If
                        Next
                    End If
                    ' Folders are rebuilt first so that the address panel is refreshed against the
                    ' new tree.
                    Call LoadContactsFolders()
                    Call fillAddresses()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub trContactsFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragEnter
        Try
            ' Only move drags are accepted; a drag that offers only copy gets no drop effect.
            If e.Data.GetDataPresent(DataFormats.StringFormat) And e.AllowedEffect = DragDropEffects.Move Then
                trContactsFolders.Focus()
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the node under the cursor and expands it, so a drop target deep in the tree can
    ''' be reached. With no node under the cursor, Expand throws, the exception is swallowed and
    ''' Effect is not set here.
    ''' </summary>
    Private Sub trContactsFolders_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trContactsFolders.DragOver
        Try
            Dim hoverNode As TreeNode
            Dim p As New Point(e.X, e.Y)

            p = trContactsFolders.PointToClient(p)
            hoverNode = trContactsFolders.GetNodeAt(p)
            ' Cleared before the hover selection; the AfterSelect handler sets it back to True at
            ' its end.
            bolActiveSelectFolder = False
            trContactsFolders.SelectedNode = hoverNode
            hoverNode.Expand()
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
    ''' Opens the folder dialog with the content type set to its first entry. The selected node's
    ''' tag goes to intNodeID beforehand, so the dialog can read the parent from it. Afterwards the
    ''' tree is reloaded, and the selection is restored using the node reference captured before the
    ''' dialog.
    ''' </summary>
    Private Sub tsNewFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsNewFolder.Click
        Try
            If trContactsFolders.SelectedNode IsNot Nothing Then
                Dim selctedNode As New TreeNode
                intNodeID = CInt(trContactsFolders.SelectedNode.Tag)
                selctedNode = trContactsFolders.SelectedNode
                frmFolder.cmbFolderContentsType.SelectedIndex = 0
                ' The dialog is modal, so the reload below runs only after it closes.
                frmFolder.ShowDialog()
                LoadContactsFolders()
                trContactsFolders.SelectedNode = selctedNode
                trContactsFolders.ExpandAll()
                fillAddresses()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the search flags and replaces whatever user control is in the message panel with a
    ''' fresh contact detail control that fills the panel.
    ''' </summary>
    Public Sub fillAddresses()
        Dim uscHomeContactDetailButtons As UserControlHomeContactDetailButtons_En
        Try
            txtSearch.Visible = True
            bolSearhFolders = True
            bolGetAllContact = False
            ' Iterates over a copy because disposing a control removes it from the Controls
            ' collection being looped over.
            For Each ctl In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf ctl Is UserControl Then
                    ctl.dispose()
                End If
            Next

            uscHomeContactDetailButtons = New UserControlHomeContactDetailButtons_En
            uscHomeContactDetailButtons.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(uscHomeContactDetailButtons)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Commits the inline folder edit according to SelectedFolderOperation, then reloads the mail
    ''' folders and reselects the prior node and its messages. The clean-up after the Try always
    ''' runs, even after an error, so the box is hidden, emptied and the pending operation cleared
    ''' every time.
    ''' </summary>
    Private Sub txtFolderName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolderName.LostFocus
        Try
            If txtFolderName.Text.Trim.Length > 0 Then
                If treeViewMailFolders.SelectedNode IsNot Nothing Then
                    Dim selctedNode As New TreeNode
                    intNodeID = CInt(treeViewMailFolders.SelectedNode.Tag)
                    selctedNode = treeViewMailFolders.SelectedNode
                    If SelectedFolderOperation = "RenameFolder" Then
                        Call RenameFolder()
                    ElseIf SelectedFolderOperation = "NewFolder" Then
                        CreateNewFolder(treeViewMailFolders)
                    End If
                    LoadFolders(True)
                    treeViewMailFolders.SelectedNode = selctedNode
                    Call FillMessages(intNodeID, 0)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try

        ' Cleared after the operation, because CreateNewFolder and RenameFolder read the typed
        ' name from this box.
        txtFolderName.Text = ""

        txtFolderName.Visible = False

        SelectedFolderOperation = ""

    End Sub

    ''' <summary>
    ''' Rejects an empty name (key 32) or a name that a sibling under the selected node already uses
    ''' (key 33). Otherwise it inserts the folder under the selected node's tag.
    ''' </summary>
    Private Sub CreateNewFolder(ByVal treeView As TreeView)
        strFolderName = txtFolderName.Text.Trim
        If strFolderName = "" Then
            MessageBox.Show(objGlobalKeys.GetKey(32, EVVENIXLanguage.[Nothing]).Replace("###", ChrW(13)), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' checkExisting returns False when the name is already taken, so False here means a
            ' duplicate.
            If checkExisting(treeView.SelectedNode, strFolderName) = False Then
                MessageBox.Show(objGlobalKeys.GetKey(33, EVVENIXLanguage.[Nothing]).Replace("###", ChrW(13)), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                OutlookDB.InsertOutlookFolder(strFolderName, CInt(treeView.SelectedNode.Tag), False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mail tree is checked first; the contacts branch runs only when no mail folder is
    ''' selected. Mail folders with tag 9 or below, and contact folders with tag 2 or below, refuse
    ''' to be renamed. An empty name is silently ignored.
    ''' </summary>
    Private Sub RenameFolder()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                strFolderName = txtFolderName.Text.Trim
                If strFolderName <> "" Then
                    If CInt(treeViewMailFolders.SelectedNode.Tag) <= 9 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", ChrW(13)), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        OutlookDB.RenameFolder(CInt(treeViewMailFolders.SelectedNode.Tag), strFolderName)
                    End If
                End If
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                ' Contact folders take their new name from a separate text box, not from
                ' txtFolderName.
                strFolderName = txtContactFolderName.Text.Trim
                If strFolderName <> "" Then
                    If CInt(trContactsFolders.SelectedNode.Tag) <= 2 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", ChrW(13)), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        OutlookDB.RenameContactFolder(CInt(trContactsFolders.SelectedNode.Tag), strFolderName)
                    End If
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the name is free, which is the reverse of what the name suggests. Only
    ''' direct children are compared, by exact, case-sensitive text. For children "Inbox" and
    ''' "Work", "Work" gives False and "work" gives True.
    ''' </summary>
    Private Function checkExisting(ByVal node As TreeNode, ByVal strName As String) As Boolean
        Dim isExisting As Boolean = True
        For Each allNode As TreeNode In node.Nodes
            If allNode.Text = strName Then
                isExisting = False
                Exit For
            End If
        Next
        Return isExisting
    End Function

    ''' <summary>
    ''' intContactID encodes the selection: 0 means nothing is selected, a negative value is a group
    ''' (its negated id) and a positive value is a contact. After a confirmed delete, the contact,
    ''' folder and group ids are reset to 0 so that later actions do not act on the removed item.
    ''' </summary>
    Private Sub btnHomeContactDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeContactDelete.Click
        Try
            If intContactID = 0 Then
                MessageBox.Show("No Items were selected", "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If intContactID < 0 Then
                If EVVENIXMessage.Show("Are you Sure you want to permanently delete the selected group(s) ?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    OutlookDB.deleteGroup(CInt(System.Math.Abs(intContactID)))
                    intContactID = 0
                    intFolderID = 0
                    intGroupID = 0
                End If
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(38, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    OutlookDB.DeleteData(intContactID)
                    intContactID = 0
                    intFolderID = 0
                    intGroupID = 0
                End If
            End If
            ' Cycles the navigator through the Tasks page and back, so the Contacts page is
            ' selected anew with bolGetAllContact set.
            kryptonNavigatorMain.SelectedPage = kryptonPageTasks
            bolGetAllContact = True
            kryptonNavigatorMain.SelectedPage = kryptonPageContacts
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAppointment.Click
        Try
            Dim appt As frmCreateNewِAppointment_En

            ' strEditCase is cleared before a new appointment form opens; notes use "New" instead.
            ' The form is shown modeless.
            strEditCase = ""
            appt = New frmCreateNewِAppointment_En(CInt(WindowsFormType.OutlookSimulator))
            appt.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub KryptonMonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles KryptonMonthCalendar1.DateChanged
        Dim strdate As Date
        strdate = KryptonMonthCalendar1.SelectionStart
        ' Stored as a culture-formatted short date string, which DrawCalender reads when
        ' redrawing.
        dateAppointment = strdate.ToShortDateString
        DrawCalender()
    End Sub

    ''' <summary>
    ''' The conversation setting is saved through OutlookDB on every toggle and is not cached on the
    ''' form.
    ''' </summary>
    Private Sub chkShowConversations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowConversations.CheckedChanged
        Try
            If chkShowConversations.Checked = True Then
                OutlookDB.ShowAsConversation(True)
            Else
                OutlookDB.ShowAsConversation(False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNewMeeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMeeting.Click
        Try
            Dim appt As frmCreateNewِMeeting_En

            strEditCase = ""
            appt = New frmCreateNewِMeeting_En(CInt(WindowsFormType.OutlookSimulator))
            appt.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the window to Notes: the other home tabs are hidden, the panel's user controls are
    ''' disposed, and the notes are loaded in the stored view.
    ''' </summary>
    Private Sub tsmNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNotes.Click
        Dim intNavigation As Integer = 0
        tlbTasks.Visible = False
        txtSearch.Width = 500
        tlpMessageMain.Visible = True
        Me.kryptonNavigatorMain.SelectedPage = Me.btnNavagitionOptions
        For Each ctl In New System.Collections.ArrayList(pnlListViewMessages.Controls)
            If TypeOf ctl Is UserControl Then
                ctl.dispose()
            End If
        Next
        Try
            If CStr(Me.kryptonNavigatorMain.SelectedPage.Name) = "btnNavagitionOptions" Then
                Me.tabHome.Visible = False
                Me.tabHomeContact.Visible = False
                Me.tabHomeAppointment.Visible = False
                Me.tabHomeTask.Visible = False
                Me.tabHomeNote.Visible = True
                bolSetSearchContact = True
                bolGetAllContact = True
                ' Finds the index of the notes tab, which stays 0 if none matches. It switches to
                ' that tab only when the selected tab index is above 0.
                If Me.tabCtrlMainMenu.Pages.Count > 0 Then
                    For i As Integer = 0 To Me.tabCtrlMainMenu.Pages.Count - 1
                        If CStr(tabCtrlMainMenu.Pages(i).Name) = "tabHomeNote" Then
                            intNavigation = i
                            Exit For
                        End If
                    Next
                    If CBool(tabCtrlMainMenu.Pages(intNavigation).Visible) = True Then
                        If CInt(tabCtrlMainMenu.SelectedIndex) > 0 Then
                            tabCtrlMainMenu.SelectedIndex = intNavigation
                        End If
                    End If
                End If
                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
                Else
                    txtSearch.Text = "Search Notes (Ctrl +E)"
                End If
                tlpListViewMessages.Visible = False

                SplitContainerToolsInboxMessage.Panel2Collapsed = True
                SplitContainerToolsInboxMessage.Panel1Collapsed = False

                DeleteUserControlHomeNoteDetailButtons()

                Dim dtblGeneralOptions As DataTable = OutlookDB.GetGeneralOptions(0)

                Dim intOptNotesView As Integer = -1

                ' A table with no rows throws here; the exception lands in the catch and is logged
                ' as "11:".
                If dtblGeneralOptions IsNot Nothing Then intOptNotesView = CInt(dtblGeneralOptions.Rows(0).Item("opt_Notes_View"))

                ' Option 0 shows icons, option 1 shows the list with False and any other value
                ' shows it with True. A missing table falls back to icons.
                If intOptNotesView <> -1 Then
                    If intOptNotesView = 0 Then
                        LoadNotesIcons(True, "")
                    ElseIf intOptNotesView = 1 Then
                        LoadNotesList(False)
                    Else
                        LoadNotesList(True)
                    End If
                Else
                    intOptNotesView = 0
                    LoadNotesIcons(True, "")
                End If

                For i As Integer = 0 To lstNoteCurrentView.Items.Count - 1
                    lstNoteCurrentView.Items(i).BackColor = Color.Transparent
                Next
                ' The view option is used directly as an item index, so it must be smaller than
                ' the item count. For example, option 2 highlights the third item.
                lstNoteCurrentView.Items(intOptNotesView).Selected = True
                lstNoteCurrentView.Items(intOptNotesView).Checked = True
                lstNoteCurrentView.SelectedItems(0).Selected = True
                lstNoteCurrentView.SelectedItems(0).Checked = True
                lstNoteCurrentView.SelectedItems(0).BackColor = Color.LightSkyBlue
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "New" tells the notes form to create a note rather than edit one.
    ''' </summary>
    Private Sub btnNewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewNote.Click
        strEditCase = "New"
        frmNotes.Show()
    End Sub

    ''' <summary>
    ''' Uses the same index mapping as the stored option and saves the choice through
    ''' UpdateNotesView. When the selection is cleared, the highlights and detail buttons are still
    ''' reset, but nothing is reloaded.
    ''' </summary>
    Private Sub lstNoteCurrentView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNoteCurrentView.SelectedIndexChanged

        For i As Integer = 0 To lstNoteCurrentView.Items.Count - 1
            lstNoteCurrentView.Items(i).BackColor = Color.Transparent
        Next
        DeleteUserControlHomeNoteDetailButtons()

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
        Else
            txtSearch.Text = "Search Notes (Ctrl +E)"
        End If

        If lstNoteCurrentView.SelectedItems.Count > 0 Then
            If lstNoteCurrentView.SelectedItems(0).Index = 0 Then
                LoadNotesIcons(True, "")
                OutlookDB.UpdateNotesView(0)
            ElseIf lstNoteCurrentView.SelectedItems(0).Index = 1 Then
                LoadNotesList(False)
                OutlookDB.UpdateNotesView(1)
            Else
                LoadNotesList(True)
                OutlookDB.UpdateNotesView(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the note held in intNoteID and reloads the current view, leaving the saved view
    ''' option unchanged.
    ''' </summary>
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        OutlookDB.deleteNote(intNoteID)
        DeleteUserControlHomeNoteDetailButtons()
        If lstNoteCurrentView.SelectedItems.Count > 0 Then
            If lstNoteCurrentView.SelectedItems(0).Index = 0 Then
                LoadNotesIcons(True, "")
            ElseIf lstNoteCurrentView.SelectedItems(0).Index = 1 Then
                LoadNotesList(False)
            Else
                LoadNotesList(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set to True when a tree selection finishes in AfterSelect, and set to False while a drag
    ''' hovers over the tree.
    ''' </summary>
    Private bolActiveSelectFolder As Boolean

End Class
