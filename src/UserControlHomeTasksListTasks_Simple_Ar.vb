''' <summary>
''' Shows a short task list from OutlookDB with subject and due date, and opens the selected task in
''' frmCreateNewTasks for editing. Load sets up three columns and fills them, and each column's Tag
''' names the DataTable field it shows. Each row's Tag carries its Task_ID: selection copies it into
''' the shared intTaskID, and a double-click hands it to properties. OrderedByDate narrows the fill
''' to tasks that started within the last week, and is cleared once a fill completes.
''' </summary>
Public Class UserControlHomeTasksListTasks_Simple_Ar
    Public OrderedByDate As Boolean
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    Private Sub UserControlHomeTasksListTasks_Simple_Ar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lstvTask.Items.Clear()
        lstvTask.Columns.Clear()
        ' Only three columns are added, so fillTaks reads field names from the Tags of columns 1
        ' and 2 alone.
        lstvTask.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Task_Subject, Task_DueDate})
        fillTaks(Me.lstvTask)
    End Sub
    Private Sub lstvTask_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.DoubleClick
        Try
            ' An empty selection makes SelectedItems(0) throw; the empty Catch then ignores the
            ' double-click.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                Call properties()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lstvTask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.SelectedIndexChanged
        Try
            ' This handler also runs when the selection is cleared, and intTaskID keeps its
            ' previous value.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                intTaskID = Me.lstvTask.SelectedItems(0).Tag
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Being private, this runs only from Load, so OrderedByDate must be set before the control
    ''' loads to take effect.
    ''' </summary>
    Private Sub fillTaks(ByVal lstView As System.Windows.Forms.ListView)
        Try
            lstView.Items.Clear()
            Dim dtView As New DataTable
            Dim dtWithDate As New DataTable
            Dim dtStartingDate As New DataTable

            dtView = OutlookDB.GetAllTaks
            If dtView IsNot Nothing Then
                Dim dv As DataView = dtView.DefaultView
                If Not OrderedByDate Then
                    dv.Sort = "Task_StartDate ASC "
                Else
                    dv.Sort = "Task_StartDate desc "
                End If
                dtStartingDate = dv.ToTable
                Dim LastWeek = Date.Today.AddDays(-7)
                Dim Limted As DataRow() = Nothing
                If OrderedByDate Then
                    ' Uses the range after today minus 7 and up to today. For example, a start
                    ' three days ago is included, but one exactly seven days ago is not.
                    ' MM/dd/yyyy in the invariant culture matches how DataTable.Select parses
                    ' #...# dates.
                    Limted = dtStartingDate.Select("Task_StartDate > #" & LastWeek.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# and Task_StartDate <= #" & Date.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#")
                    If Limted.Length = 0 Then
                        dtWithDate = Nothing
                    Else
                        ' The displayed rows come from this call, not from the descending copy
                        ' used for the check.
                        dtWithDate = OutlookDB.getTasksByOneWeek(LastWeek)
                    End If
                Else
                    dtWithDate = dtStartingDate
                End If
                If dtWithDate IsNot Nothing Then
                    For i As Integer = 0 To dtWithDate.Rows.Count - 1
                        lstView.Items.Add("", 1)
                        Dim mylstItem As Integer = lstView.Items.Count - 1
                        Dim strSubject As String = lstView.Columns(1).Tag
                        Dim strDueDate As String = lstView.Columns(2).Tag
                        lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strSubject))
                        lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strDueDate))
                        ' Task_ID is added as a sub-item with no column, and is also stored in Tag
                        ' for the handlers.
                        lstView.Items(mylstItem).SubItems.Add(dtWithDate.Rows(i)("Task_ID"))
                        lstView.Items(mylstItem).ImageIndex = 0
                        lstView.Items(mylstItem).StateImageIndex = 0
                        lstView.Items(mylstItem).Tag = dtWithDate.Rows(i)("Task_ID")
                    Next
                End If
                If lstView.Items.Count > 0 Then
                    ' This selection fires SelectedIndexChanged and sets intTaskID.
                    lstView.Items(0).Selected = True
                End If
                OrderedByDate = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub
    Private Sub properties()
        Try
            strEditCase = "Edit"
            intTaskID = Me.lstvTask.SelectedItems(0).Tag
            Dim editTasks As New frmCreateNewTasks(intTaskID)
            editTasks.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
End Class
