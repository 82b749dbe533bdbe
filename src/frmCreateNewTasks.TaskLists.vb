' Replaces what the main simulator window's message list panel shows with task views, and fills
' this form's subject and start fields from a stored task. Each panel method first picks the
' Arabic or English main form instance from the candidate's language, and then works only on that
' form's pnlListViewMessages. The two list loaders dispose every UserControl in the panel, show
' the search box, and add one new task list control docked to fill the panel. Any exception in the
' panel methods is caught and discarded, so a failure part-way leaves the panel as far as it got.
Imports System.Drawing.Imaging
Imports System.Linq
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization


Partial Public Class frmCreateNewTasks
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Empties the active-language panel in two passes: first it disposes the UserControls sitting
    ''' directly in the panel, and then it disposes each TableLayoutPanel named "tlpControls" along
    ''' with the UserControls inside it.
    ''' </summary>
    Private Sub DeleteUserControlHomeNoteDetailButtons()
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' ToList takes a snapshot of the panel's children, because disposing a control
                ' removes it from its parent's Controls collection, which would otherwise change
                ' under the loop.
                For Each aControl In frmOutLookMainSimulator.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                ' The search box is made visible again once the panel has been cleared.
                frmOutLookMainSimulator.txtSearch.Visible = True
                For Each MessageView In frmOutLookMainSimulator.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (MessageView) Is TableLayoutPanel AndAlso MessageView.Name = "tlpControls" Then

                        For Each Control In MessageView.Controls
                            If TypeOf (Control) Is UserControl Then
                                Control.Dispose()
                            End If
                        Next
                        ' Disposing the table layout also disposes any child controls it still
                        ' holds, in keeping with WinForms Control.Dispose.
                        MessageView.Dispose()
                    End If

                Next
            Else
                ' This is the same two-pass clearing as the Arabic branch, but on the English form
                ' instance.
                For Each aControl In frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each MessageView In frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (MessageView) Is TableLayoutPanel AndAlso MessageView.Name = "tlpControls" Then

                        For Each Control In MessageView.Controls
                            If TypeOf (Control) Is UserControl Then
                                Control.Dispose()
                            End If
                        Next
                        MessageView.Dispose()
                    End If

                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads only the first row of the lookup result, so a non-null table is assumed to hold at
    ''' least one row.
    ''' </summary>
    Private Sub LoadTaskByID(TaskID As Integer)
        Dim dt As DataTable
        dt = OutlookDB.getTaskByTaskID(TaskID)
        If dt IsNot Nothing Then
            txtSubject.Text = dt.Rows(0).Item("Task_Subject")
            dtpStart.Value = dt.Rows(0).Item("Task_StartDate")
            ' The start text is the day name followed by the date part of the picker value, with
            ' the time of day dropped.
            txtStartDate.Text = dtpStart.Value.DayOfWeek.ToString & " " & dtpStart.Value.Date
        End If
    End Sub
    ''' <summary>
    ''' Clears the UserControls in the panel and then shows the full task list; Ordered is passed on
    ''' unchanged as the control's OrderedByDate.
    ''' </summary>
    Public Sub LoadTasksList(Ordered As Boolean)
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                frmOutLookMainSimulator.txtSearch.Visible = True
                For Each aControl In frmOutLookMainSimulator.pnlListViewMessages.Controls.Cast(Of Control)().ToList()

                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                Dim c As New UserControlHomeTasksListTasks_Ar
                ' OrderedByDate and Dock are set before the control is added to the panel.
                c.OrderedByDate = Ordered
                c.Dock = DockStyle.Fill

                frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(c)
            Else
                frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each aControl In frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                Dim c As New UserControlHomeTasksListTasks_En
                c.OrderedByDate = Ordered
                c.Dock = DockStyle.Fill
                frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(c)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as LoadTasksList, but adds the simple task list control of the
    ''' matching language in place of the full one.
    ''' </summary>
    Public Sub LoadTasksListSimple(Ordered As Boolean)
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                frmOutLookMainSimulator.txtSearch.Visible = True
                For Each aControl In frmOutLookMainSimulator.pnlListViewMessages.Controls.Cast(Of Control)().ToList()

                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                Dim c As New UserControlHomeTasksListTasks_Simple_Ar
                c.OrderedByDate = Ordered
                c.Dock = DockStyle.Fill

                frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(c)
            Else
                frmOutLookMainSimulator_En.txtSearch.Visible = True
                For Each aControl In frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Cast(Of Control)().ToList()
                    If TypeOf (aControl) Is UserControl Then
                        aControl.dispose()
                    End If
                Next
                Dim c As New UserControlHomeTasksListTasks_Simple_En
                c.OrderedByDate = Ordered
                c.Dock = DockStyle.Fill
                frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(c)
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
