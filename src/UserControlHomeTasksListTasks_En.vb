''' <summary>
''' Lists tasks fetched from OutlookDB in a list view and opens the selected one in an edit form.
''' Load rebuilds the columns and calls fillTaks, which takes the DataTable field name for each
''' column from that column's Tag. Each row's Tag holds its Task_ID: selecting a row copies it into
''' the shared intTaskID, and double-clicking passes it through properties to a new
''' frmCreateNewTasks_En. The public OrderedByDate switches a single fill to last week's tasks and
''' is then cleared, so a caller must set it before each fillTaks call.
''' </summary>
Public Class UserControlHomeTasksListTasks_En
    Public OrderedByDate As Boolean
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Columns are re-added in this fixed order because fillTaks reads field names by index from
    ''' the Tag of columns 1 to 5.
    ''' </summary>
    Private Sub UserControlHomeTasksListTasks_En_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lstvTask.Items.Clear()
        lstvTask.Columns.Clear()
        lstvTask.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Task_Subject, Task_DueDate, Task_StatusID, Task_ModifiedDate, Task_CompletedDate})
        fillTaks(Me.lstvTask)
    End Sub
    Private Sub lstvTask_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.DoubleClick
        Try
            ' With no row selected, SelectedItems(0) throws and the empty Catch drops the click; a
            ' Tag of 0 or less also skips the edit form.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                Call properties()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lstvTask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvTask.SelectedIndexChanged
        Try
            ' This event also fires when the selection is cleared; the throw is then swallowed and
            ' intTaskID keeps its previous value.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                intTaskID = Me.lstvTask.SelectedItems(0).Tag
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub fillTaks(ByVal lstView As System.Windows.Forms.ListView)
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
                    ' Keeps start dates after today minus 7 and up to today: with today as day D,
                    ' a task starting on D-3 passes, while one on D-7 or D+1 does not. The dates
                    ' are written MM/dd/yyyy in the invariant culture because DataTable.Select
                    ' reads #...# literals in that form.
                    Limted = dtStartingDate.Select("Task_StartDate > #" & LastWeek.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and Task_StartDate <= #" & Date.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
                    If Limted.Length = 0 Then
                        dtWithDate = Nothing
                    Else
                        ' When a recent task exists, the rows come from getTasksByOneWeek and not
                        ' from the sorted copy, so they appear in that call's order.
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
                        Dim strStatusID As String = lstView.Columns(3).Tag
                        Dim strModifiedDate As String = lstView.Columns(4).Tag
                        Dim strCompDate As String = lstView.Columns(5).Tag
                        Dim strSatusName As String = ""
                        ' The status name is taken from the first row of the status lookup. If the
                        ' lookup returns Nothing, the cell stays blank.
                        Dim dtStatus As DataTable = OutlookDB.getTaskStatesByID(dtWithDate.Rows(i)(strStatusID))
                        If dtStatus IsNot Nothing Then
                            strSatusName = dtStatus.Rows(0).Item("Status_Name")
                        End If
                        lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strSubject))
                        lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strDueDate))
                        lstView.Items(mylstItem).SubItems.Add("" & strSatusName)
                        lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strModifiedDate))
                        ' Only status ID 3 shows a completed date; other statuses get an empty
                        ' cell so every row has the same sub-item count.
                        If dtWithDate.Rows(i)(strStatusID) = 3 Then
                            lstView.Items(mylstItem).SubItems.Add("" & dtWithDate.Rows(i)(strCompDate))
                        Else
                            lstView.Items(mylstItem).SubItems.Add("")
                        End If
                        ' Task_ID goes into a sub-item with no column and again into Tag, which
                        ' the event handlers read.
                        lstView.Items(mylstItem).SubItems.Add(dtWithDate.Rows(i)("Task_ID"))
                        lstView.Items(mylstItem).ImageIndex = 0
                        lstView.Items(mylstItem).StateImageIndex = 0
                        lstView.Items(mylstItem).Tag = dtWithDate.Rows(i)("Task_ID")
                    Next
                End If
                If lstView.Items.Count > 0 Then
                    ' Selecting the first row raises SelectedIndexChanged, which sets intTaskID.
                    lstView.Items(0).Selected = True
                End If
                ' This is cleared only after a successful fetch, so the week filter lasts for one
                ' fill.
                OrderedByDate = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent(ex.Message)
        End Try
    End Sub
    Private Sub properties()
        Try
            strEditCase = "Edit"
            intTaskID = Me.lstvTask.SelectedItems(0).Tag
            Dim editTasks As New frmCreateNewTasks_En(intTaskID)
            editTasks.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
End Class
