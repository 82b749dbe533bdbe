' Swaps the main simulator window's message panel contents between task lists and fills this
' form's task fields from the database. Each panel routine picks the Arabic or English main form
' from the candidate's language setting and works on that form's pnlListViewMessages and
' txtSearch. The loaders dispose the panel's user controls, then dock a new task-list control
' whose date ordering comes from the caller. LoadTaskByID reads one task row into the subject box,
' date picker and start-date text. In the panel routines, any exception ends the routine quietly
' through an empty Catch.
Imports CLS_CALRARO_DAL._CLS_CALRARO_Language
Imports CLS_CALRARO_BLL._CLS_CALRARO_Language

Partial Public Class frmCreateNewTasks_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents txtStartDate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Clears the chosen main form's panel in two passes. The first pass removes every direct
    ''' UserControl. The second removes any TableLayoutPanel named "tlpControls" along with its
    ''' user-control children. The search box is made visible between the passes.
    ''' </summary>
    Private Sub DeleteUserControlHomeNoteDetailButtons()
        Try
            If GlobalDeclarations.objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' The controls are copied into an ArrayList so that disposing them, which takes
                ' them out of the live Controls collection, does not disturb the loop.
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                My.Forms.frmOutLookMainSimulator.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls)
                    If (TypeOf (ctl) Is TableLayoutPanel) AndAlso (ctl.Name = "tlpControls") Then
                        For Each _ctl As Object In New System.Collections.ArrayList(CType(ctl, Control).Controls)
                            If TypeOf (_ctl) Is UserControl Then
                                _ctl.Dispose()
                            End If
                        Next
                        ' The table is disposed only after its user-control children have been
                        ' disposed.
                        ctl.Dispose()
                    End If
                Next
            Else

                ' This English branch repeats the Arabic one step for step against
                ' frmOutLookMainSimulator_En.
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                My.Forms.frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                    If (TypeOf (ctl) Is TableLayoutPanel) AndAlso (ctl.Name = "tlpControls") Then
                        For Each _ctl As Object In New System.Collections.ArrayList(CType(ctl, Control).Controls)
                            If TypeOf (_ctl) Is UserControl Then
                                _ctl.Dispose()
                            End If
                        Next
                        ctl.Dispose()
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Assumes that a non-Nothing result holds at least one row, because row 0 is read without a
    ''' count check.
    ''' </summary>
    Private Sub LoadTaskByID(TaskID As Int32)
        'Load Task By ID
        Dim DT As DataTable
        DT = OutlookDB.getTaskByTaskID(TaskID)
        If DT IsNot Nothing Then
            txtSubject.Text = DT.Rows(0)("Task_Subject")
            dtpStart.Value = DT.Rows(0)("Task_StartDate")
            ' The text is the weekday name followed by the date part, so a task starting on a
            ' Monday shows "Monday" and then its date.
            txtStartDate.Text = dtpStart.Value.DayOfWeek.ToString & " " & dtpStart.Value.Date
        End If

    End Sub
    ''' <summary>
    ''' Replaces the panel's direct user controls with the full task-list control; Ordered is passed
    ''' through to OrderedByDate. Unlike the cleanup routine, this leaves any "tlpControls" table in
    ''' place.
    ''' </summary>
    Public Sub LoadTasksList(Ordered As Boolean)
        Try
            If GlobalDeclarations.objGlobalCandidate.CAN_Language = Language.Arabic Then
                My.Forms.frmOutLookMainSimulator.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                Dim l As New UserControlHomeTasksListTasks_Ar

                l.OrderedByDate = Ordered
                ' Fill docking makes the new list take up the whole cleared panel.
                l.Dock = DockStyle.Fill

                My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(l)
            Else
                My.Forms.frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                Dim l As New UserControlHomeTasksListTasks_En

                l.OrderedByDate = Ordered
                l.Dock = DockStyle.Fill

                My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(l)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as LoadTasksList but adds the Simple variant of the task-list
    ''' control.
    ''' </summary>
    Public Sub LoadTasksListSimple(Ordered As Boolean)
        Try
            If GlobalDeclarations.objGlobalCandidate.CAN_Language = Language.Arabic Then
                My.Forms.frmOutLookMainSimulator.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                Dim l As New UserControlHomeTasksListTasks_Simple_Ar

                l.OrderedByDate = Ordered
                l.Dock = DockStyle.Fill

                My.Forms.frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(l)
            Else
                My.Forms.frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                    If TypeOf ctl Is UserControl Then
                        ctl.dispose()
                    End If
                Next

                Dim l As New UserControlHomeTasksListTasks_Simple_En

                l.OrderedByDate = Ordered
                l.Dock = DockStyle.Fill

                My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(l)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
