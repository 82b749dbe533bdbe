' Swaps what the central panel pnlListViewMessages shows between a grid of note cards and three
' task list views, and handles several toolbar, menu and tree events of the main form. Before a
' new view is added, the user controls already in the panel are disposed, either inline or through
' DeleteUserControlHomeNoteDetailButtons, which also removes the note grid named "tlpControls".
' Task actions read the saved "opt_Tasks_View" option from OutlookDB.GetGeneralOptions(0) so they
' can rebuild the same view afterwards. The task view list writes that option back through
' UpdateTasksView. The panel-loading helpers swallow their errors, while most handlers report them
' through objEx.DoMyExceptionEvent.
Imports System.Data.OleDb

Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Fields follow the member order of the Win32 list-view item record.
    ''' </summary>
    Friend Structure LVITEM
        Friend mask As Integer
        Friend iItem As Integer
        Friend subItem As Integer
        Friend state As Integer
        Friend stateMask As Integer
        Friend lpszText As String
        Friend cchTextMax As Integer
        Friend iImage As Integer
        Friend lParam As IntPtr
        Friend iIndent As Integer
    End Structure
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on cmsHomeTransferRules_Click can bind to it.
    ''' </summary>
    Friend WithEvents cmsHomeTransferRules As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' When bolGetAll is True every note is loaded; otherwise notes are filtered by the trimmed
    ''' search box text. One card per row of the DataTable is added, in table order, to a new
    ''' five-column grid named "tlpControls". This method does not clear the panel, so the grid
    ''' lands on top of whatever pnlListViewMessages already holds.
    ''' </summary>
    Public Sub LoadNotesIcons(ByVal bolGetAll As Boolean, Optional ByVal Note As String = "")
        Try
            Dim dtNote As DataTable
            Dim dtNoteCount As Integer
            Dim intNumberOfRows As Integer = 0
            Dim tlpNoteControls As New TableLayoutPanel

            If bolGetAll Then
                dtNote = OutlookDB.GetAllNotes()
            Else
                Dim strSearchText As String = txtSearch.Text.Trim
                dtNote = OutlookDB.getNotesByText(strSearchText)
            End If

            dtNoteCount = dtNote.Rows.Count

            dtNoteCount = dtNote.Rows.Count
            intNumberOfRows = 0
            ' Rows for five cards each. "/" is floating division, so 7 notes give Ceiling(1.4) = 2
            ' rows, and 0 notes give 0 rows.
            intNumberOfRows = Math.Ceiling(dtNoteCount / 5)
            ' Must stay equal to the divisor used for the row count just above, or the rows will
            ' not match the cards.
            tlpNoteControls.ColumnCount = 5
            tlpNoteControls.RowCount = intNumberOfRows
            tlpNoteControls.Dock = DockStyle.Fill
            ' Lets the grid scroll when there are more rows of cards than fit in the panel.
            tlpNoteControls.AutoScroll = True
            ' DeleteUserControlHomeNoteDetailButtons finds the grid by this exact name, so the two
            ' must change together.
            tlpNoteControls.Name = "tlpControls"
            tlpNoteControls.RightToLeft = Windows.Forms.RightToLeft.No

            pnlListViewMessages.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(tlpNoteControls)

            Dim ucHomeNoteDetailsButton As New UserControlHomeNoteDetailsButton_En

            ucHomeNoteDetailsButton.Dock = DockStyle.Fill

            For Each dr As DataRow In dtNote.Rows

                ' CStr throws on a DBNull Note_Text. The error is reported with the "3:" prefix,
                ' and the cards added up to that point remain.
                Dim strNote As String = CStr(dr.Item("Note_Text"))
                ' IIf evaluates both branches before choosing. A null date becomes "" and a null
                ' ID becomes 0.
                Dim strNoteDate As String = IIf(IsDBNull(dr.Item("Note_StrDate")) = False, dr.Item("Note_StrDate"), "")
                Dim intNoteID As Integer = IIf(IsDBNull(dr.Item("Note_ID")) = False, dr.Item("Note_ID"), 0)


                ucHomeNoteDetailsButton = New UserControlHomeNoteDetailsButton_En

                ' The grid places each added control in its next free cell row by row. Seven notes
                ' therefore give five cards in row one and two in row two.
                tlpNoteControls.Controls.Add(ucHomeNoteDetailsButton)

                ucHomeNoteDetailsButton.lblNote.Text = strNote
                ' The note ID travels with the card on the label's Tag.
                ucHomeNoteDetailsButton.lblNote.Tag = intNoteID
                ucHomeNoteDetailsButton.NoteDate = strNoteDate

            Next
        Catch ex As Exception
            ' The number before the colon tells which handler raised the report (1, 3, 38, 42, 48,
            ' 75, 76 in this file).
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the panel in two passes: first any UserControl placed directly in it, then the
    ''' "tlpControls" grid together with its UserControl children. Both passes loop over an
    ''' ArrayList copy, because disposing a control removes it from its parent's Controls collection
    ''' while the loop runs. Calls on Object are late-bound, and any error is ignored.
    ''' </summary>
    Private Sub DeleteUserControlHomeNoteDetailButtons()
        Try
            txtSearch.Visible = True
            For Each ctrActions As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (ctrActions) Is UserControl Then
                    ctrActions.dispose()
                End If
            Next
            For Each ctrActions As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (ctrActions) Is TableLayoutPanel Then
                    If ctrActions.Name = "tlpControls" Then
                        For Each ctrHomeAction As Object In ctrActions.Controls
                            If TypeOf (ctrHomeAction) Is UserControl Then
                                ctrHomeAction.Dispose()
                            End If
                        Next
                        ctrActions.Dispose()
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the panel's user controls with one notes list control, passing Ordered as
    ''' OrderedByDate. A TableLayoutPanel in the panel is not a UserControl, so this loop leaves it
    ''' in place.
    ''' </summary>
    Public Sub LoadNotesList(ByVal Ordered As Boolean)
        Try
            txtSearch.Visible = True
            For Each ctrActions As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (ctrActions) Is UserControl Then
                    ctrActions.dispose()
                End If
            Next
            Dim ucHomeNotes As New UserControlHomeNotesListNotes_En
            ucHomeNotes.OrderedByDate = Ordered
            ucHomeNotes.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(ucHomeNotes)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' strEditCase is cleared before the task form opens non-modally with constructor argument 0.
    ''' </summary>
    Private Sub btnNewTask_Click(sender As System.Object, e As System.EventArgs) Handles btnNewTask.Click
        Try
            strEditCase = ""
            Dim frmCreateNewTasks As New frmCreateNewTasks_En(0)
            frmCreateNewTasks.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same replace-the-panel pattern as LoadNotesList, using the full task list control.
    ''' </summary>
    Public Sub LoadTasksList(ByVal Ordered As Boolean)
        Try
            txtSearch.Visible = True
            For Each ctrActions As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (ctrActions) Is UserControl Then
                    ctrActions.dispose()
                End If
            Next
            Dim ucHomeTasks As New UserControlHomeTasksListTasks_En
            ucHomeTasks.OrderedByDate = Ordered
            ucHomeTasks.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(ucHomeTasks)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again, using the simple task list control.
    ''' </summary>
    Public Sub LoadTasksListSimple(ByVal Ordered As Boolean)
        Try
            txtSearch.Visible = True
            For Each ctrActions As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (ctrActions) Is UserControl Then
                    ctrActions.dispose()
                End If
            Next
            Dim ucHomeTasksSimple As New UserControlHomeTasksListTasks_Simple_En
            ucHomeTasksSimple.OrderedByDate = Ordered
            ucHomeTasksSimple.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(ucHomeTasksSimple)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes task intTaskID, clears the panel and rebuilds the saved view. A value of 0 gives the
    ''' list, 1 the simple list and any other value the date-ordered list. A missing options table
    ''' also gives the list.
    ''' </summary>
    Private Sub btnDeleteTask_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteTask.Click
        Try
            OutlookDB.DeleteTask(intTaskID)
            DeleteUserControlHomeNoteDetailButtons()
            Dim dt As DataTable = OutlookDB.GetGeneralOptions(0)
            Dim intTaskView As Integer = -1
            If Not dt Is Nothing Then
                ' Rows(0) throws if the options table is empty, and the error is reported with
                ' "75:".
                intTaskView = dt.Rows(0)("opt_Tasks_View")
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

        Catch ex As Exception
            objEx.DoMyExceptionEvent("75:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets every item's colour, clears the panel and restores the search prompt in the current
    ''' language. The selected index then picks the view (0 list, 1 simple, 2 or higher ordered by
    ''' date) and saves 0, 1 or 2 as the value the task handlers read back. With no selection the
    ''' panel stays empty, and there is no Try block here.
    ''' </summary>
    Private Sub ListViewTasks_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListViewTasks.SelectedIndexChanged
        For i As Integer = 0 To ListViewTasks.Items.Count - 1
            ListViewTasks.Items(i).BackColor = Color.Transparent
        Next i
        DeleteUserControlHomeNoteDetailButtons()
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
        Else
            txtSearch.Text = "Search Notes (Ctrl +E)"
        End If

        If Not ListViewTasks.SelectedItems.Count <= 0 Then
            If ListViewTasks.SelectedItems(0).Index = 0 Then
                LoadTasksList(False)
                OutlookDB.UpdateTasksView(0)
            ElseIf ListViewTasks.SelectedItems(0).Index = 1 Then
                LoadTasksListSimple(False)
                OutlookDB.UpdateTasksView(1)
            Else
                LoadTasksList(True)
                OutlookDB.UpdateTasksView(2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the task's status: any status other than Completed becomes Completed, and Completed
    ''' becomes NotStarted. If the lookup returns Nothing, nothing happens.
    ''' </summary>
    Private Sub btnCompleteMarkTask_Click(sender As System.Object, e As System.EventArgs) Handles btnCompleteMarkTask.Click
        Try
            Dim dt As DataTable = OutlookDB.getTaskByTaskID(intTaskID)
            If Not dt Is Nothing Then
                ' Rows(0) throws when the task table is empty, and the error is reported with
                ' "76:".
                If dt.Rows(0)("Task_StatusID") <> OutlookDB.TaskStatus.Completed Then
                    OutlookDB.UpdateTaskStatus(intTaskID, OutlookDB.TaskStatus.Completed)
                Else
                    OutlookDB.UpdateTaskStatus(intTaskID, OutlookDB.TaskStatus.NotStarted)
                End If
                DeleteUserControlHomeNoteDetailButtons()
                Dim dtTaskView As DataTable = OutlookDB.GetGeneralOptions(0)
                If Not dtTaskView Is Nothing Then
                    ' The saved view is compared against TasksView members. If the stored value
                    ' matches none of the three branches, the panel is left cleared.
                    If dtTaskView.Rows(0)("opt_Tasks_View") = OutlookDB.TasksView.ListView Then
                        LoadTasksList(False)
                    ElseIf dtTaskView.Rows(0)("opt_Tasks_View") = OutlookDB.TasksView.ListSimpleView Then
                        LoadTasksListSimple(False)
                    ElseIf dtTaskView.Rows(0)("opt_Tasks_View") = OutlookDB.TasksView.Last7DaysView Then
                        LoadTasksList(True)
                    End If
                Else
                    LoadTasksList(False)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("76:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Items 2 and 3 open the rule forms, item 2 non-modally and item 3 modally.
    ''' </summary>
    Private Sub cmsHomeTransferRules_Click(sender As System.Object, e As System.EventArgs) Handles cmsHomeTransferRules.Click
        Try
            If cmsHomeTransferRules.Items(0).Selected Then
            ElseIf cmsHomeTransferRules.Items(1).Selected Then
            ElseIf cmsHomeTransferRules.Items(2).Selected Then
                frmCreateRule.Show()
            ElseIf cmsHomeTransferRules.Items(3).Selected Then

                frmMessageRules.ShowDialog()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNewFolderSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewFolderSearch.Click
        frmOutlookSearchFolder.ShowDialog()
        ' Runs only after the modal search-folder dialog closes, so the folder list reflects
        ' anything it changed.
        LoadFolders(True)

    End Sub
    ''' <summary>
    ''' Only in folder 7, and only after the user answers Yes, is every message in the list deleted
    ''' by its Tag, passing True. The list, the open state and the tool buttons are refreshed in
    ''' every case.
    ''' </summary>
    Private Sub tsMailEmptyItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMailEmptyItems.Click
        Dim lstindex As Integer
        Dim intID As Integer
        Try
            If intMessageFolder = 7 Then
                If EVVENIXMessage.Show(objGlobalKeys.GetKey("key_deleted_items", EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    For Each Messages As ListViewItem In lstViewMessages.Items
                        If lstViewMessages.SelectedItems.Count > 0 Then
                            ' Keeps the index of the first selected item so that FillMessages can
                            ' restore the position. When nothing is selected, 0 is passed.
                            lstindex = lstViewMessages.SelectedItems.Item(0).Index
                            intID = lstViewMessages.SelectedItems.Item(0).Tag
                        End If
                        OutlookDB.DeleteMsg(Messages.Tag, True)
                    Next
                End If
            End If
            FillMessages(intMessageFolder, lstindex)
            checkToOpen()
            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending rename or new-folder action named in SelectedFolderOperation. This
    ''' happens only when the text is not blank and a tree node is selected. Afterwards the folders
    ''' are reloaded, the earlier node is reselected, the tree is expanded and the addresses are
    ''' refilled.
    ''' </summary>
    Private Sub txtContactFolderName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContactFolderName.LostFocus
        Try
            If txtContactFolderName.Text.Trim.Length > 0 Then
                If Not trContactsFolders.SelectedNode Is Nothing Then
                    Dim SelectedNode As New TreeNode
                    ' The selected node's Tag is stored in intNodeID before either folder
                    ' operation runs.
                    intNodeID = trContactsFolders.SelectedNode.Tag
                    SelectedNode = trContactsFolders.SelectedNode
                    If SelectedFolderOperation = "RenameFolder" Then
                        Call RenameFolder()
                    ElseIf SelectedFolderOperation = "NewFolder" Then
                        Call CreateNewFolder(trContactsFolders)
                    End If
                    Call LoadContactsFolders()
                    trContactsFolders.SelectedNode = SelectedNode
                    trContactsFolders.ExpandAll()
                    fillAddresses()
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try
        ' These resets sit after the Try block, so they run on every path. The edit box is always
        ' hidden and the pending operation cleared, even when the text was blank or the operation
        ' failed.
        txtContactFolderName.Text = ""
        txtContactFolderName.Visible = False
        SelectedFolderOperation = ""
    End Sub
End Class
