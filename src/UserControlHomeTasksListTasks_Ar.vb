' Shows the task list in a ListView and lets the user open a task for editing. On load the columns
' are rebuilt and fillTaks fills the rows from OutlookDB. Selecting a row stores its Task_ID in
' the shared intTaskID, and double-clicking opens frmCreateNewTasks in edit mode. The public
' OrderedByDate flag changes only the next fill: when it is set, rows are sorted newest first and
' limited to the past week. After a fill that gets a table back, the flag is false again.
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon

Public Class UserControlHomeTasksListTasks_Ar
    Public OrderedByDate As Boolean
    ''' <summary>
    ''' Failures in fillTaks and properties are passed here with a "1:" prefix. The list events
    ''' swallow their errors instead.
    ''' </summary>
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    Private Sub UserControlHomeTasksListTasks_Ar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns are re-added in a fixed order because fillTaks reads columns 1 to 5 by index.
        ' Their Tag values are the DataTable field names.
        Me.lstvTask.Items.Clear()
        Me.lstvTask.Columns.Clear()
        Me.lstvTask.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Task_Subject, Me.Task_DueDate, Me.Task_StatusID, Me.Task_ModifiedDate, Me.Task_CompletedDate})
        fillTaks(Me.lstvTask)
    End Sub
    Private Sub lstvTask_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.DoubleClick
        Try
            ' SelectedItems(0) throws when nothing is selected, and the empty Catch ignores that.
            ' Only rows whose Tag is a positive Task_ID open the editor.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                properties()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lstvTask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.SelectedIndexChanged
        Try
            ' This event also fires when the selection is cleared. In that case indexing throws,
            ' the exception is swallowed, and intTaskID keeps its last value.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                intTaskID = Me.lstvTask.SelectedItems(0).Tag
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub fillTaks(ByVal lstView As ListView)
        Try
            lstView.Items.Clear()
            Dim TaskTable As New DataTable
            Dim TaskTableWeek As New DataTable
            Dim TaskTableThisWeek As New DataTable

            TaskTable = OutlookDB.GetAllTaks()
            If Not TaskTable Is Nothing Then
                Dim dv As DataView = TaskTable.DefaultView
                If Not OrderedByDate Then
                    dv.Sort = "Task_StartDate ASC "
                Else
                    dv.Sort = "Task_StartDate desc "

                End If
                ' The sorted copy is used as the row source only in ascending mode.
                TaskTableThisWeek = dv.ToTable()

                Dim TodaytakDate As Date = Date.Today.AddDays(-7)


                If OrderedByDate Then
                    ' DataTable expressions need dates between # marks in invariant MM/dd/yyyy
                    ' form. For example, if today is day 10, rows starting after day 3 and up to
                    ' day 10 match.
                    Dim selectday As DataRow() = TaskTableThisWeek.Select("Task_StartDate > #" & TodaytakDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# and Task_StartDate <= #" & Date.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#")
                    ' The local match only decides whether anything is shown. The displayed rows
                    ' come from getTasksByOneWeek, so their order is whatever that call returns.
                    If selectday.Length = 0 Then
                        TaskTableWeek = Nothing
                    Else

                        TaskTableWeek = OutlookDB.getTasksByOneWeek(TodaytakDate)

                    End If
                Else
                    TaskTableWeek = TaskTableThisWeek
                End If
                If Not TaskTableWeek Is Nothing Then


                    For intCount As Integer = 0 To TaskTableWeek.Rows.Count - 1
                        lstView.Items.Add("", 1)
                        Dim i As Integer = lstView.Items.Count - 1
                        Dim TitlCol As String = lstView.Columns(1).Tag
                        Dim Task_DueDateCol As String = lstView.Columns(2).Tag
                        Dim Task_StatusIDCol As String = lstView.Columns(3).Tag
                        Dim Task_ModifiedDateCol As String = lstView.Columns(4).Tag
                        Dim Task_CompletedDateCol As String = lstView.Columns(5).Tag
                        Dim strStatus As String = ""

                        ' Each row triggers a status lookup, and its first row supplies the status
                        ' name. If the lookup returns Nothing, the status cell stays blank.
                        Dim StateTask As DataTable = OutlookDB.getTaskStatesByID(TaskTableWeek.Rows(intCount)(Task_StatusIDCol))
                        If Not StateTask Is Nothing Then
                            strStatus = StateTask.Rows(0)("Status_NameAr")
                        End If
                        lstView.Items(i).SubItems.Add("" & TaskTableWeek.Rows(intCount)(TitlCol))
                        lstView.Items(i).SubItems.Add("" & TaskTableWeek.Rows(intCount)(Task_DueDateCol))
                        lstView.Items(i).SubItems.Add("" & strStatus)
                        lstView.Items(i).SubItems.Add("" & TaskTableWeek.Rows(intCount)(Task_ModifiedDateCol))
                        ' The completed date is shown only when the status ID equals 3. Otherwise
                        ' the cell is left empty so the columns stay aligned.
                        If TaskTableWeek.Rows(intCount)(Task_StatusIDCol) = 3 Then
                            lstView.Items(i).SubItems.Add("" & TaskTableWeek.Rows(intCount)(Task_CompletedDateCol))
                        Else
                            lstView.Items(i).SubItems.Add("")
                        End If
                        ' This seventh subitem has no matching column.
                        lstView.Items(i).SubItems.Add(TaskTableWeek.Rows(intCount)("Task_ID"))

                        lstView.Items(i).ImageIndex = 0
                        lstView.Items(i).StateImageIndex = 0
                        lstView.Items(i).Tag = (TaskTableWeek.Rows(intCount)("Task_ID"))

                    Next
                End If
                If lstView.Items.Count > 0 Then
                    ' Selecting the first row raises SelectedIndexChanged, which sets intTaskID to
                    ' that row's Task_ID.
                    lstView.Items.Item(0).Selected = True
                End If
                ' The flag is reset so a later fill shows all tasks in ascending order unless the
                ' caller sets it again.
                OrderedByDate = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
        
    End Sub
    Private Sub properties()
        Try

            ' The shared edit flag and task ID are set before the form is created.
            strEditCase = "Edit"
            intTaskID = Me.lstvTask.SelectedItems(0).Tag
            Dim frm As New frmCreateNewTasks(intTaskID)
            frm.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
End Class
