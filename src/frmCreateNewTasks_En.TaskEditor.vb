Partial Public Class frmCreateNewTasks_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' The task this editor shows; 0 while a new task is written.
    ''' </summary>
    Private intCurrentTaskID As Integer
    Private dtblTasks As DataTable
    Private DTTasks As DataTable
    Private dateTask As String

    ''' <summary>
    ''' The mouse press and release that DropDownCalendar sends at a date picker's drop-down
    ''' button: on the press the picker takes the focus and opens its calendar, as a click there
    ''' does.
    ''' </summary>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Const WM_LBUTTONDOWN As Integer = &H201
        Dim dtp As DateTimePicker = TryCast(Control.FromHandle(hWnd), DateTimePicker)
        If dtp Is Nothing OrElse wMsg <> WM_LBUTTONDOWN Then Return 0
        dtp.Focus()
        Dim dropDown As Reflection.MethodInfo = GetType(DateTimePicker).GetMethod("DropDownMonthCalendar", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If dropDown IsNot Nothing Then
            dropDown.Invoke(dtp, Nothing)
        Else
            SendKeys.Send("{F4}")
        End If
        Return 1
    End Function

    Public Sub New(ByVal TaskID As Integer)
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' The combo boxes must be bound before any SelectedValue is assigned below or in
            ' FillMessage. An unbound combo does not take those values.
            GetTaskStates()
            GetTaskPriority()

            intCurrentTaskID = TaskID
            ' The task id is also kept in Tag so other code holding the form can identify it.
            Me.Tag = intCurrentTaskID
            dtblTasks = OutlookDB.getOneTask(intCurrentTaskID)
            If strEditCase = "Edit" Then
                FillMessage()
            Else
                txtStartDate.Text = nextDate
                txtDueDate.Text = nextDate
                btnShowTask.Focus()
                ' 0 means no reminder sound was picked. btnReminderAudio_Click sets it to 1, and
                ' NewTask receives it.
                Me.btnReminderAudio.Tag = 0
                cmbPriority.SelectedValue = CLng(OutlookDB.TaskPriorities.Normal)
                cmbStatus.SelectedValue = CLng(OutlookDB.TaskStatus.Not_Started)
                txtStartDate.Text = dtpStart.Value.DayOfWeek.ToString & " " & dtpStart.Value.Date
                txtDueDate.Text = dtpEnd.Value.DayOfWeek.ToString & " " & dtpEnd.Value.Date

            End If
            ' Constructing the form also displays it.
            Me.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("0:" & ex.Message)
        End Try

    End Sub

    Private Sub frmCreateNewTasks_En_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            tabCtrlMainMenu.SelectedIndex = 1
            SetSizeOfMe()
            If strEditCase = "Edit" Then
                LoadTaskByID(intTaskID)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The File tab stretches the ribbon over the window to show the backstage menu, as the
    ''' compose window does; every other tab gives the ribbon back its 116 pixels.
    ''' </summary>
    Private Sub tabCtrlMainMenu_Selected(sender As Object, e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        tabCtrlMainMenu.Height = If(tabCtrlMainMenu.SelectedPage Is tabFile, Me.Height - 40, 116)
    End Sub

    Private Sub frmCreateNewTasks_En_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' This resets the shared task id so a closed form's id is not reused.
            intCurrentTaskID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' An empty date or the placeholder text is saved as the sentinel "1/1/1990". FillMessage
        ' turns that sentinel back into the same placeholder, so both places must use the same
        ' strings.
        If txtStartDate.Text = "" Or txtStartDate.Text = "None" Then
            txtStartDate.Text = "1/1/1990"
        End If
        If txtDueDate.Text = "" Or txtDueDate.Text = "None" Then
            txtDueDate.Text = "1/1/1990"
        End If
        If txtReminderDate.Text = "" Or txtReminderDate.Text = "None" Then
            txtReminderDate.Text = "1/1/1990"
        End If
        Dim dayReminderState As String
        ' DayOfWeek.ToString gives the enum name, and every name has at least six letters, so
        ' Substring(0, 3) always succeeds. For example, "Monday" gives "Mon".
        Dim dtStartState As Date = dtpStart.Value
        If txtStartDate.Text = "1/1/1990" Then dtStartState = New Date(1990, 1, 1)
        dayReminderState = dtStartState.DayOfWeek.ToString.Substring(0, 3) & " " & Format(dtStartState, "dd/MM/yyyy h:mm tt")

        Try
            If strEditCase = "Edit" Then
                OutlookDB.UpdateTask(intCurrentTaskID, txtSubject.Text, nComplete.Value, chkReminder.Checked, txtReminderDate.Text, cmbReminderTime.SelectedItem, txtStartDate.Text, txtDueDate.Text, cmbStatus.SelectedValue, cmbPriority.SelectedValue, rtbTaskDescription.Text, Date.Today, System.DateTime.Today, dayReminderState)
            Else
                ' The percent complete is passed as Double here, and as the raw value in
                ' UpdateTask.
                OutlookDB.NewTask(txtSubject.Text, txtStartDate.Text, txtDueDate.Text, chkReminder.Checked, btnReminderAudio.Tag, txtReminderDate.Text, cmbReminderTime.SelectedItem, cmbStatus.SelectedValue, cmbPriority.SelectedValue, rtbTaskDescription.Text, CDbl(nComplete.Value), Date.Today, Date.Today, dayReminderState)
            End If
            DeleteUserControlHomeNoteDetailButtons()

            ' The task view setting picks the list loader: 0 is the full list, 1 is the simple
            ' list, and any other value is the full list with True. With no options table, the
            ' default is 0.
            Dim dtblSetView As DataTable = OutlookDB.GetGeneralOptions(0)
            Dim intCurrentView As Integer = -1
            If dtblSetView IsNot Nothing Then
                intCurrentView = dtblSetView.Rows(0).Item("opt_Tasks_View")
            End If
            If intCurrentView <> -1 Then
                If intCurrentView = TasksView.ListView Then
                    LoadTasksList(False)
                ElseIf intCurrentView = TasksView.ListSimpleView Then
                    LoadTasksListSimple(False)
                Else
                    LoadTasksList(True)
                End If
            Else
                intCurrentView = TasksView.ListView
                LoadTasksList(False)
            End If
            dateTask = txtStartDate.Text
            ' This clears the shared edit state so the next form opened starts in create mode.
            strEditCase = ""
            intCurrentTaskID = 0
            Me.Close()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try

    End Sub

    Private Sub btnsaStartDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsaStartDate.Click
        Try
            dtpStart.Visible = True
            ' This sends the picker to the back of its container's z-order, so sibling controls in
            ' the same place draw over it while its calendar opens.
            dtpStart.SendToBack()
            DropDownCalendar(dtpStart)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnsaEndDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsaDueDate.Click
        Try

            dtpEnd.Visible = True
            dtpEnd.SendToBack()
            DropDownCalendar(dtpEnd)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnsaReminderDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsaReminderDate.Click
        Try
            dtpReminderDate.Visible = True
            dtpReminderDate.SendToBack()
            DropDownCalendar(dtpReminderDate)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStart.ValueChanged
        Try
            ' The text box shows the English day name, then the date converted with the current
            ' culture.
            txtStartDate.Text = dtpStart.Value.DayOfWeek.ToString & " " & dtpStart.Value.Date

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dtpEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEnd.ValueChanged
        Try

            txtDueDate.Text = dtpEnd.Value.DayOfWeek.ToString & " " & dtpEnd.Value.Date
        Catch ex As Exception

        End Try

    End Sub

    Private Sub dtpReminderDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpReminderDate.ValueChanged
        Try
            txtReminderDate.Text = dtpReminderDate.Value.DayOfWeek.ToString & " " & dtpReminderDate.Value.Date

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            OutlookDB.DeleteTask(intCurrentTaskID)
            dateTask = txtStartDate.Text
            ' After a delete, the loader is chosen from the row selected in the main task list,
            ' not from the options table. If nothing is selected, the list is not reloaded.
            If frmOutLookMainSimulator.ListViewTasks.SelectedItems.Count > 0 Then
                If frmOutLookMainSimulator.ListViewTasks.SelectedItems(0).Index = 0 Then
                    LoadTasksList(False)
                ElseIf frmOutLookMainSimulator.ListViewTasks.SelectedItems(0).Index = 1 Then
                    LoadTasksListSimple(False)
                Else
                    LoadTasksList(True)
                End If

            End If
            strEditCase = ""
            intCurrentTaskID = 0
            Me.Close()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    Private Sub txtStartDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartDate.TextChanged

    End Sub

    Private Sub txtEndDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkReminder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReminder.CheckedChanged
        ' The reminder time and date can be edited only while the reminder is on. Turning it off
        ' also clears the date, and saving then stores the sentinel.
        cmbReminderTime.Enabled = chkReminder.Checked
        txtReminderDate.Enabled = chkReminder.Checked
        If chkReminder.Checked = False Then
            txtReminderDate.Text = ""
        End If
    End Sub

    Private Sub nComplete_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nComplete.ValueChanged
        ' Only the exact steps 0, 25, 50, 75 and 100 change the status. Any other value, such as
        ' 30, leaves the status as it is.
        If nComplete.Value = 0 Then
            cmbStatus.SelectedValue = CLng(OutlookDB.TaskStatus.Not_Started)
        ElseIf nComplete.Value = 25 Or nComplete.Value = 50 Or nComplete.Value = 75 Then
            cmbStatus.SelectedValue = CLng(OutlookDB.TaskStatus.In_Progress)
        ElseIf nComplete.Value = 100 Then
            cmbStatus.SelectedValue = CLng(OutlookDB.TaskStatus.Completed)
        End If
    End Sub

    Private Sub btnReminderAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReminderAudio.Click
        Me.btnReminderAudio.Tag = 1
    End Sub

    Private Sub btnMarkComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkComplete.Click
        ' This marks the task completed and saves through the same path as Save and Close. The
        ' percent complete is left unchanged.
        cmbStatus.SelectedValue = CLng(OutlookDB.TaskStatus.Completed)
        btnSaveAndClose_Click(sender, e)
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        ' Marking complete is offered only while the task is not already completed.
        If cmbStatus.SelectedValue <> OutlookDB.TaskStatus.Completed Then
            btnMarkComplete.Enabled = True
        Else
            btnMarkComplete.Enabled = False
        End If
    End Sub

    Private Sub SetSizeOfMe()
        Try
            Dim xMainScreen As Integer
            ' This centres the form horizontally. For example, a 1920-pixel screen and a
            ' 1000-pixel form give 460. The top edge sits at 0.
            xMainScreen = (My.Computer.Screen.Bounds.Width - Me.Width) / 2
            Me.Location = New Point(xMainScreen, 0)
            ' The height leaves room for frmExams plus a 30-pixel margin.
            Me.Height = My.Computer.Screen.Bounds.Height - frmExams.Height - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub

    Private Sub FillMessage()
        Try
            ' Clearing the fields first means a failed load does not leave values from another
            ' task.
            txtSubject.Text = ""
            Me.Text = ""
            dtpStart.Text = ""
            dtpEnd.Text = ""
            cmbStatus.Text = ""
            cmbPriority.Text = ""
            rtbTaskDescription.Text = ""
            DTTasks = OutlookDB.getOneTask(intCurrentTaskID)
            txtSubject.Text = DTTasks.Rows(0).Item("Task_Subject")
            Dim tempMailSubject As String = DTTasks.Rows(0).Item("Task_Subject")
            ' A blank subject is shown as "No Subject". Saving without editing then stores that
            ' text.
            If tempMailSubject.Trim = "" Then
                Me.Text = "No Subject"
                txtSubject.Text = "No Subject"
            Else
                Me.Text = tempMailSubject
                txtSubject.Text = tempMailSubject
            End If
            ' Dates are compared as text against the sentinel. Only an exact match shows the
            ' placeholder.
            If DTTasks.Rows(0).Item("Task_StartDate") = "1/1/1990" Then
                txtStartDate.Text = "None"
            Else
                dtpStart.Value = DTTasks.Rows(0).Item("Task_StartDate")
                txtStartDate.Text = dtpStart.Value.DayOfWeek.ToString & " " & dtpStart.Value.Date
            End If
            If DTTasks.Rows(0).Item("Task_DueDate") = "1/1/1990" Then
                txtDueDate.Text = "None"
            Else
                dtpEnd.Value = DTTasks.Rows(0).Item("Task_DueDate")
                txtDueDate.Text = dtpEnd.Value.DayOfWeek.ToString & " " & dtpEnd.Value.Date

            End If
            If DTTasks.Rows(0).Item("Task_ReminderDate") = "1/1/1990" Then
                txtReminderDate.Text = "None"
            Else
                dtpReminderDate.Value = DTTasks.Rows(0).Item("Task_ReminderDate")
                txtReminderDate.Text = dtpReminderDate.Value.DayOfWeek.ToString & " " & dtpReminderDate.Value.Date
            End If
            cmbStatus.SelectedValue = DTTasks.Rows(0).Item("Task_StatusID")
            cmbPriority.SelectedValue = DTTasks.Rows(0).Item("Task_PriorityID")
            rtbTaskDescription.Text = DTTasks.Rows(0).Item("Task_Description")
            ' Setting Checked fires chkReminder_CheckedChanged. When the stored flag is False,
            ' that handler empties txtReminderDate, which was just filled above.
            chkReminder.Checked = DTTasks.Rows(0).Item("Task_IsReminder")
            cmbReminderTime.SelectedItem = DTTasks.Rows(0).Item("Task_ReminderTime")
            ' Setting the value can fire nComplete_ValueChanged. For 0, 25, 50, 75 or 100 that
            ' overrides the status loaded above.
            nComplete.Value = DTTasks.Rows(0).Item("Task_Complete")
            Me.btnReminderAudio.Tag = DTTasks.Rows(0).Item("Task_ReminderSound")
            If DTTasks.Rows(0).Item("Task_StatusID") = OutlookDB.TaskStatus.Completed Then
                btnMarkComplete.Enabled = False
            Else
                btnMarkComplete.Enabled = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub

    Private Sub GetTaskStates()
        Dim dtblStatus As DataTable = OutlookDB.getTaskStates()

        cmbStatus.DataSource = dtblStatus
        ' Status_Name is the text shown, and Status_ID is the value stored. The ids are the
        ' database's Long values, so the values set from the enums are made Long to match them.
        cmbStatus.DisplayMember = "Status_Name"
        cmbStatus.ValueMember = "Status_ID"
    End Sub

    Private Sub GetTaskPriority()
        Dim dtblPriority As DataTable = OutlookDB.getTaskPriorities()

        cmbPriority.DataSource = dtblPriority
        cmbPriority.DisplayMember = "Priority_Name"
        cmbPriority.ValueMember = "priority_ID"
    End Sub

    Public Sub DropDownCalendar(ByVal dtpMonth As DateTimePicker)
        Dim ShowCalendarMark As Int32
        Dim CellPositionX As Int32
        Dim CellPositionY As Int32
        Const FromStartOfTextbox = 1

        ' Part of Cell Point
        CellPositionX = dtpMonth.Width - 10
        CellPositionY = dtpMonth.Height / 2
        ' The click point goes in lParam with X in the low word and Y in the high word. For a
        ' 120x20 picker, X = 110 and Y = 10, giving 110 + 10 * 65536 = 655470, which is near the
        ' right edge where the drop-down button sits.
        ShowCalendarMark = CellPositionX + (CellPositionY * 65536)
        ' Show Calendar
        SendMessage(dtpMonth.Handle, &H201, FromStartOfTextbox, ShowCalendarMark)
        SendMessage(dtpMonth.Handle, &H202, FromStartOfTextbox, ShowCalendarMark)
    End Sub

End Class
