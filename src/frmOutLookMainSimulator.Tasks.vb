' Manages the task views, task commands, rule and search-folder menus, emptying deleted messages
' and contact-folder naming for the main form. The task handlers share one pattern: every
' UserControl in pnlListViewMessages is disposed, then a new task list control is docked to fill
' the panel. After a delete or a status change, the list is rebuilt according to the
' opt_Tasks_View value read from GetGeneralOptions(0). Commands act on shared form state such as
' intTaskID, intMessageFolder and SelectedFolderOperation rather than on parameters.
Imports ComponentFactory.Krypton.Toolkit
Imports AgcaFile2cls
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Docking
Imports Ionic.Utils.Zip
Imports System.Data.SqlServerCe
Imports System.Threading

Partial Public Class frmOutLookMainSimulator
    Inherits KryptonForm

    ''' <summary>
    ''' Read by txtContactFolderName_LostFocus, which renames the folder for "RenameFolder", creates
    ''' one for "NewFolder", does neither for any other value, and then clears it.
    ''' </summary>
    Private SelectedFolderOperation As String

#Region "Declare Variables"
    ''' <summary>
    ''' Declared WithEvents so the Handles clause of cmsHomeTransferRules_Click can bind to its
    ''' Click event.
    ''' </summary>
    Friend WithEvents cmsHomeTransferRules As ContextMenuStrip

#End Region
#Region "Tasks"

    ' <remarks>Create A new task</remarks>
    Private Sub btnNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTask.Click
        Try
            ' strEditCase is cleared before the creation form opens. Show is modeless, so this
            ' handler returns at once.
            strEditCase = ""
            Dim frm As New frmCreateNewTasks(0)
            frm.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Errors are swallowed silently here, so a failure leaves the panel empty or partly cleared
    ''' with no message. Ordered becomes the new control's OrderedByDate.
    ''' </summary>
    Public Sub LoadTasksList(ByVal Ordered As Boolean)
        Try

            txtSearch.Visible = True
            ' The loop walks backwards because disposing a control removes it from the panel's
            ' Controls collection, and walking forwards would skip the control after each removed
            ' one.
            For index As Integer = pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                Dim control As Object = pnlListViewMessages.Controls(index)
                If TypeOf (control) Is UserControl Then
                    control.dispose()
                End If
            Next
            Dim objUserContorlTasks As New UserControlHomeTasksListTasks_Ar
            objUserContorlTasks.OrderedByDate = Ordered
            objUserContorlTasks.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(objUserContorlTasks)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadTasksListSimple(ByVal Ordered As Boolean)
        Try

            txtSearch.Visible = True
            ' Enumerates an ArrayList copy of the collection so that disposals removing controls
            ' do not disturb the loop.
            For Each control As Object In New System.Collections.ArrayList(pnlListViewMessages.Controls)
                If TypeOf (control) Is UserControl Then
                    control.dispose()
                End If
            Next
            Dim objUserContorlTasks As New UserControlHomeTasksListTasks_Simple_Ar
            objUserContorlTasks.OrderedByDate = Ordered
            objUserContorlTasks.Dock = DockStyle.Fill
            pnlListViewMessages.Controls.Add(objUserContorlTasks)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDeleteTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTask.Click
        Try
            DeleteTask(intTaskID)
            DeleteUserControlHomeNoteDetailButtons()
            'INPUT:/OUTPUT:/RETURN:All items
            Dim dt As DataTable = GetGeneralOptions(0)
            Dim intTaskViewType As Integer = -1 'default none
            If Not dt Is Nothing Then
                ' Only the first row is read; an empty table throws here and is reported with code
                ' 25.
                intTaskViewType = CInt(dt.Rows(0).Item("opt_Tasks_View"))
            End If
            If intTaskViewType <> -1 Then
                If intTaskViewType = TasksView.ListView Then
                    LoadTasksList(False)
                ElseIf intTaskViewType = TasksView.ListSimpleView Then
                    LoadTasksListSimple(False)
                Else
                    LoadTasksList(True)
                End If
            Else
                intTaskViewType = TasksView.ListView
                LoadTasksList(False)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("25:" & ex.Message)
        End Try
    End Sub

    Private Sub ListViewTasks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListViewTasks.SelectedIndexChanged
        ' Every item's highlight is cleared before the new selection is applied.
        For index As Integer = 0 To ListViewTasks.Items.Count - 1
            ListViewTasks.Items(index).BackColor = Color.Transparent
        Next

        DeleteUserControlHomeNoteDetailButtons()

        'INPUT:/OUTPUT:/RETURN:All items
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            txtSearch.Text = "البحث في الملاحظات  (Ctrl + E)"
        Else
            txtSearch.Text = "Search Notes (Ctrl +E)"
        End If
        ' SelectedIndexChanged also fires when the selection is cleared, so nothing loads when no
        ' item is selected.
        If ListViewTasks.SelectedItems.Count > 0 Then
            ' Item index 0 gives the full list, 1 the simple list and any higher index the
            ' date-ordered list. The same index (0, 1 or 2) is passed to UpdateTasksView.
            If ListViewTasks.SelectedItems(0).Index = 0 Then
                LoadTasksList(False)
                UpdateTasksView(0)
            ElseIf ListViewTasks.SelectedItems(0).Index = 1 Then
                LoadTasksListSimple(False)
                UpdateTasksView(1)
            Else
                LoadTasksList(True)
                UpdateTasksView(2)
            End If
        End If
    End Sub

    Private Sub btnCompleteMarkTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompleteMarkTask.Click
        Try
            'INPUT:/OUTPUT:/RETURN:All items
            Dim dt As DataTable = getTaskByTaskID(intTaskID)
            If Not dt Is Nothing Then
                ' Toggles the status: a task that is not Completed gets status 3, and a completed
                ' one gets status 1. The comparison relies on late binding of the row's Object
                ' value.
                If dt.Rows(0).Item("Task_StatusID") <> TaskStatus.Completed Then
                    UpdateTaskStatus(intTaskID, 3)
                Else
                    UpdateTaskStatus(intTaskID, 1)
                End If
                'Load the list
                DeleteUserControlHomeNoteDetailButtons()
                Dim dt1 As DataTable = GetGeneralOptions(0)
                If Not dt1 Is Nothing Then
                    ' Unlike the delete handler, a stored view matching none of the three
                    ' TasksView values reloads no list.
                    If dt1.Rows(0).Item("opt_Tasks_View") = TasksView.ListView Then
                        LoadTasksList(False)
                    ElseIf dt1.Rows(0).Item("opt_Tasks_View") = TasksView.ListSimpleView Then
                        LoadTasksListSimple(False)
                    ElseIf dt1.Rows(0).Item("opt_Tasks_View") = TasksView.Last7DaysView Then
                        LoadTasksList(True)
                    End If
                Else
                    LoadTasksList(False)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("26:" & ex.Message)
        End Try
    End Sub

#End Region

    Private Sub cmsHomeTransferRules_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmsHomeTransferRules.Click
        Try
            ' Only the third and fourth menu items open anything. The third shows frmCreateRule
            ' modelessly, and the fourth shows frmMessageRules modally. A menu with fewer items
            ' throws and is reported with code 38.
            If cmsHomeTransferRules.Items(0).Selected = True Then
            ElseIf cmsHomeTransferRules.Items(1).Selected = True Then
            ElseIf cmsHomeTransferRules.Items(2).Selected = True Then
                frmCreateRule.Show()
            ElseIf cmsHomeTransferRules.Items(3).Selected = True Then
                frmMessageRules.ShowDialog()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNewFolderSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewFolderSearch.Click
        ' ShowDialog blocks, so the folder tree reloads only after the search-folder dialog
        ' closes.
        frmOutlookSearchFolder.ShowDialog()
        LoadFolders(True)
    End Sub

    ''' <remarks> Empty Items</remarks>
    Private Sub tsMailEmptyItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMailEmptyItems.Click
        Try
            Dim intSelectedIndex As Integer
            Dim intsearchFolder As Integer
            ' Deletion happens only in folder 7 and only after a Yes answer. Each item's Tag is
            ' taken as the message ID passed to DeleteMsg.
            If intMessageFolder = 7 Then  '7 is Delete Items
                If EVVENIXMessage.Show(objGlobalKeys.GetKey("key_deleted_items", EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    For Each item As ListViewItem In lstViewMessages.Items
                        If lstViewMessages.SelectedItems.Count > 0 Then
                            ' Records the first selected item's index so the refill can restore
                            ' that selection. It stays 0 when nothing was selected.
                            intSelectedIndex = lstViewMessages.SelectedItems(0).Index
                            intsearchFolder = CInt(lstViewMessages.SelectedItems(0).Tag)
                        End If
                        DeleteMsg(CInt(item.Tag), True)
                    Next
                End If
            End If
            'Reload the list with the previews one selected
            FillMessages(intMessageFolder, intSelectedIndex)
            checkToOpen()
            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub

#Region "tvOutLookFolders"

    Private Sub txtContactFolderName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContactFolderName.LostFocus
        Try
            ' Acts only for a non-blank name with a folder node selected. The previously selected
            ' node is reselected after the tree is rebuilt.
            If txtContactFolderName.Text.Trim.Length > 0 Then
                If Not trContactsFolders.SelectedNode Is Nothing Then
                    Dim tmpNode As New TreeNode
                    ' The selected node's Tag is stored in intNodeID before RenameFolder or
                    ' CreateNewFolder runs.
                    intNodeID = trContactsFolders.SelectedNode.Tag
                    tmpNode = trContactsFolders.SelectedNode
                    If SelectedFolderOperation = "RenameFolder" Then
                        RenameFolder()
                    ElseIf SelectedFolderOperation = "NewFolder" Then
                        CreateNewFolder(trContactsFolders)
                    End If
                    LoadContactsFolders()
                    Me.trContactsFolders.SelectedNode = tmpNode
                    Me.trContactsFolders.ExpandAll()
                    fillAddresses()
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try
        ' These resets run after both success and failure: the editor hides and the pending
        ' operation clears, so a later LostFocus does nothing until a new operation is set.
        txtContactFolderName.Text = ""
        txtContactFolderName.Visible = False
        SelectedFolderOperation = ""
    End Sub

#End Region

    ''' <summary>
    ''' The field order and types follow the Win32 LVITEM structure, so it can be marshaled in its
    ''' default sequential layout. Reordering or retyping any field would break that layout.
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
End Class
