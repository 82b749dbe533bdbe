''' <summary>
''' Shows tasks from OutlookDB in a ListView and opens the selected task in frmCreateNewTasks_En. On
''' load, the control rebuilds the columns and calls fillTaks. That method either lists every task
''' sorted by Task_StartDate or, when OrderedByDate is set, lists only the past week's tasks. Each
''' row keeps its Task_ID in its Tag. Selecting a row copies that ID into intTaskID, and
''' double-clicking a row opens it through properties.
''' </summary>
Public Class UserControlHomeTasksListTasks_Simple_En

    ''' <summary>
    ''' When True, the sort is descending and the list is limited to the past week. fillTaks resets
    ''' it to False after each fill, so it must be set again before every load.
    ''' </summary>
    Public OrderedByDate As Boolean
    Dim objEx As New UnhandledExceptionRegister.cls_Exception

    Private Sub UserControlHomeTasksListTasks_Simple_En_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lstvTask.Items.Clear()
        Me.lstvTask.Columns.Clear()

        Me.lstvTask.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Task_Subject, Me.Task_DueDate})

        fillTaks(Me.lstvTask)
    End Sub

    Private Sub lstvTask_DoubleClick(sender As Object, e As EventArgs) Handles lstvTask.DoubleClick
        Try
            ' SelectedItems(0) throws when nothing is selected, and the empty Catch swallows that.
            ' Rows whose Tag is not above zero are ignored.
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                properties()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lstvTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstvTask.SelectedIndexChanged
        Try
            If Me.lstvTask.SelectedItems(0).Tag > 0 Then
                intTaskID = Me.lstvTask.SelectedItems(0).Tag
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub fillTaks(ByVal lstView As ListView)
        Try

            Dim IntRow As Integer
            Dim strCol1 As String
            Dim strCol2 As String
            Dim lVItem As Integer
            lstView.Items.Clear()

            Dim dtAll As New DataTable
            Dim dtResult As New DataTable
            Dim dtOrdered As New DataTable
            Dim DVMain As DataView
            dtAll = OutlookDB.GetAllTaks()

            If Not (dtAll Is Nothing) Then
                'Full and ordered Table all The Tasks
                DVMain = dtAll.DefaultView
                If Me.OrderedByDate = False Then
                    DVMain.Sort = "Task_StartDate ASC "
                Else
                    DVMain.Sort = "Task_StartDate desc "
                End If
                dtOrdered = DVMain.ToTable

                'Last week Tasks
                Dim dtRows() As DataRow
                Dim dateLimit As Date = Date.Today.AddDays(-7)

                If Me.OrderedByDate = True Then

                    ' Keeps start dates after seven days ago, up to and including today. For
                    ' example, if today is day 10, the limit is day 3, so days 4 through 10 match.
                    ' The dates are written in invariant MM/dd/yyyy form inside # delimiters, as
                    ' DataTable expressions expect.
                    dtRows = dtOrdered.Select("Task_StartDate > #" & dateLimit.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# and Task_StartDate <= #" & Date.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#")
                    ' The local filter only checks whether any rows match. The rows shown come
                    ' from getTasksByOneWeek, in whatever order it returns them.
                    If dtRows.Length = 0 Then
                        dtResult = Nothing
                    Else
                        dtResult = OutlookDB.getTasksByOneWeek(dateLimit)
                    End If
                Else
                    dtResult = dtOrdered
                End If

                If Not (dtResult Is Nothing) Then
                    For IntRow = 0 To dtResult.Rows.Count - 1
                        lstView.Items.Add("", 1)
                        lVItem = lstView.Items.Count - 1
                        ' Each column's Tag names the DataTable field it shows. Prefixing "" turns
                        ' DBNull into an empty string.
                        strCol1 = lstView.Columns(1).Tag
                        strCol2 = lstView.Columns(2).Tag

                        lstView.Items(lVItem).SubItems.Add("" & dtResult.Rows(IntRow)(strCol1))
                        lstView.Items(lVItem).SubItems.Add("" & dtResult.Rows(IntRow)(strCol2))
                        ' Task_ID is added as a sub-item beyond the three columns. It is also
                        ' stored in Tag for the selection handlers.
                        lstView.Items(lVItem).SubItems.Add(dtResult.Rows(IntRow)("Task_ID"))
                        lstView.Items(lVItem).ImageIndex = 0
                        lstView.Items(lVItem).StateImageIndex = 0
                        lstView.Items(lVItem).Tag = dtResult.Rows(IntRow)("Task_ID")

                    Next
                End If

                If lstView.Items.Count > 0 Then
                    ' Selecting the first row raises SelectedIndexChanged, which sets intTaskID to
                    ' that task.
                    lstView.Items(0).Selected = True
                End If

                Me.OrderedByDate = False
            End If

        Catch ex As Exception
            ' The "2:" prefix tells these errors apart from the "1:" errors in properties.
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub properties()
        Try
            strEditCase = "Edit"
            ' The ID is read again from the current selection, so it matches the row that was
            ' double-clicked.
            intTaskID = Me.lstvTask.SelectedItems.Item(0).Tag
            Dim objTaskDetails As New frmCreateNewTasks_En(intTaskID)
            objTaskDetails.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
End Class
