' A one-day calendar view built on a four-column grid. The first two rows hold the weekday name
' and day number, and the remaining 48 rows give two rows to each hour from 12 AM to 11 PM. The
' load handler lays out the grid and hour labels once, then calls NextPrev2, which the next and
' previous buttons also call. NextPrev2 reads and writes the shown date through lblDate's text,
' clears the slot rows and refills them from getAppointments and getMeeting. An appointment goes
' on an hour's labelled row and a meeting on the row below it, with the entry's ID and type kept
' in two hidden columns that the double-click handler reads to build the matching edit form.
Imports DBase
Public Class UserControlCalendar
    ''' <summary>
    ''' Builds the fixed grid layout and hour labels, then loads the entries for dateAppointment;
    ''' any exception is shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub UserControlCalendar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                Me.RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                Me.RightToLeft = Windows.Forms.RightToLeft.No
            End If

            ' lblDate holds the shown date as text, and NextPrev2 parses it back into a Date, so
            ' it has to stay readable by the current culture.
            lblDate.Text = Date.Today
            ' Column 0 holds hour labels, column 1 the entry text, column 2 the entry ID and
            ' column 3 its operator type; the last two are hidden and only read by the
            ' double-click handler.
            kryDGVCalendar.ColumnCount = 4
            kryDGVCalendar.Columns(0).Width = 50

            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' Column 1 takes the main form's left panel width less 70 pixels, 50 of which go
                ' to the hour column; the Arabic and English main forms are separate, so the width
                ' comes from whichever one matches the language.
                kryDGVCalendar.Columns(1).Width = frmOutLookMainSimulator.SplitContainerToolsInboxMessage.Panel1.Width - 70
                ' In right-to-left layout the arrow images swap, so previous points right and next
                ' points left.
                btnPreviousDate.Values.Image = My.Resources.Outlook_Home_New_Appointment_Right
                btnNextDate.Values.Image = My.Resources.Outlook_Home_New_Appointment_Left

            Else
                kryDGVCalendar.Columns(1).Width = frmOutLookMainSimulator_En.SplitContainerToolsInboxMessage.Panel1.Width - 70
                btnPreviousDate.Values.Image = My.Resources.Outlook_Home_New_Appointment_Left
                btnNextDate.Values.Image = My.Resources.Outlook_Home_New_Appointment_Right
            End If
            kryDGVCalendar.Columns(2).Visible = False
            kryDGVCalendar.Columns(3).Visible = False
            ' Rows 0 and 1 are the date header, rows 2 to 25 the AM hours and rows 26 to 49 the PM
            ' hours, with two rows per hour.
            kryDGVCalendar.RowCount = 50

            kryDGVCalendar.ColumnHeadersVisible = False
            kryDGVCalendar.RowHeadersVisible = False


            kryDGVCalendar.Rows(0).Height = 60

            ' These header values show today; NextPrev2 rewrites both header cells for the date it
            ' loads.
            Dim myDay As Integer = DateAndTime.Day(Now)
            Dim hourAM As Integer = 0
            ' hourAM becomes 1 after the 12 AM row and HourPM starts at 1 after the 12 PM row, so
            ' each produces the labels 1 to 11.
            Dim HourPM As Integer = 1

            Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
            Dim myDayofName As System.DayOfWeek = ci.Calendar.GetDayOfWeek(Date.Today)
            Dim WeekDayName As String = ci.DateTimeFormat.GetDayName(myDayofName)
            kryDGVCalendar.Rows(0).Cells(1).Value = WeekDayName
            kryDGVCalendar.Rows(1).Cells(1).Value = myDay


            ' Only even rows get a label, and odd rows keep a Nothing value that NextPrev2 uses to
            ' skip them. Trace: row 2 is 12AM, row 2k+2 is k up to row 24 = 11, row 26 is 12PM,
            ' and row 26+2k is k up to row 48 = 11.
            For i = 2 To kryDGVCalendar.RowCount - 1
                If i = 2 Then
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        ' Only the two 12 o'clock rows carry a suffix, and the other labels are
                        ' bare numbers, so NextPrev2 tells AM from PM by the row range it
                        ' searches, not by the label.
                        kryDGVCalendar.Rows(i).Cells(0).Value = 12 & "ص"
                    Else
                        kryDGVCalendar.Rows(i).Cells(0).Value = 12 & "AM"
                    End If
                    hourAM = hourAM + 1
                ElseIf i = 26 Then
                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        kryDGVCalendar.Rows(i).Cells(0).Value = 12 & "م"
                    Else
                        kryDGVCalendar.Rows(i).Cells(0).Value = 12 & "PM"
                    End If
                    hourAM = 1
                ElseIf i >= 27 Then
                    If i Mod 2 = 0 Then
                        kryDGVCalendar.Rows(i).Cells(0).Value = HourPM
                        HourPM = HourPM + 1
                    End If

                Else
                    If i Mod 2 = 0 Then
                        kryDGVCalendar.Rows(i).Cells(0).Value = hourAM
                        hourAM = hourAM + 1
                    End If
                End If
            Next
            ' Option 3 loads the date held in dateAppointment instead of stepping from the date in
            ' lblDate.
            NextPrev2(3, dateAppointment)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnNextDate_Click(sender As Object, e As EventArgs) Handles btnNextDate.Click
        ' Option 1 adds one day to the date in lblDate and reloads the grid.
        NextPrev2(1)
    End Sub

    Private Sub btnPreviousDate_Click(sender As Object, e As EventArgs) Handles btnPreviousDate.Click
        ' Option 2 subtracts one day from the date in lblDate and reloads the grid.
        NextPrev2(2)
    End Sub

    Private Sub kryDGVCalendar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles _
        kryDGVCalendar.CellContentClick
    End Sub
    Private Sub kryDGVCalendar_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles _
        kryDGVCalendar.CellContentDoubleClick
    End Sub

    ''' <summary>
    ''' Builds the edit form for the entry in a double-clicked slot; rows 0 and 1 are the date
    ''' header and are ignored. Any exception is discarded without a message, unlike in the load
    ''' handler.
    ''' </summary>
    Private Sub kryDGVCalendar_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles _
        kryDGVCalendar.CellDoubleClick
        Try
            If kryDGVCalendar.Rows(e.RowIndex).Index >= 2 Then
                ' strEditCase is set to Edit before the record check, so it stays set even when
                ' only the prompt is shown.
                strEditCase = "Edit"
                If (kryDGVCalendar.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected) Then
                    Dim WeekDayName = kryDGVCalendar.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    ' Column 2 holds the entry ID and column 3 the value NextPrev2 wrote,
                    ' AppointmentOper or MeetingOper.
                    Dim nApp_ID = CInt(kryDGVCalendar.Rows(e.RowIndex).Cells(2).Value)
                    Dim nAppOper = CInt(kryDGVCalendar.Rows(e.RowIndex).Cells(3).Value)

                    If IsDBNull(WeekDayName) = True Then
                        If objGlobalCandidate.CAN_Language = Language.Arabic Then

                            MsgBox("الرجاء إختيار سجل.")
                        Else
                            MsgBox("Please choose one Record.")
                        End If
                    Else
                        kryDGVCalendar.Focus()
                        ' Any operator value other than AppointmentOper is treated as a meeting;
                        ' each branch constructs the form for the current language with the entry
                        ' ID.
                        If nAppOper = OutlookDB.OperatorType.AppointmentOper Then ' Edit Appointment

                            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                                Dim frmAppointmentNew As New frmCreateNewِAppointment(nApp_ID)
                            Else
                                Dim frmAppointmentNew As New frmCreateNewِAppointment_En(nApp_ID)
                            End If

                        Else   ' Edit Meeting

                            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                                Dim frmAppointmentNew As New frmCreateNewِMeeting(nApp_ID)
                            Else
                                Dim frmAppointmentNew As New frmCreateNewِMeeting_En(nApp_ID)
                            End If


                        End If


                    End If
                End If
            End If


        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Date last loaded, set by NextPrev and NextPrev2 from the label text and passed to the
    ''' appointment and meeting lookups.
    ''' </summary>
    Dim dateToday As Date
    ''' <summary>
    ''' Uses the same date stepping as NextPrev2 but a layout with one row per hour: it clears rows
    ''' 2 to 25, matches AM appointments in rows 2 to 14 and PM ones in rows 15 to 25, loads no
    ''' meetings and writes no operator type.
    ''' </summary>
    Private Sub NextPrev(AppointmentOper As Integer, Optional dateAppointment As String = "1-1-1900")

        For i = 2 To 25
            kryDGVCalendar.Rows(i).Cells(1).Value = ""
            kryDGVCalendar.Rows(i).Cells(2).Value = ""
        Next
        ' The date is read back from the label, so each step starts from the date last shown.
        Dim appointmentDate As Date = lblDate.Text

        ' Any AppointmentOper other than 1, 2 or 3 leaves nextDate unchanged, so the label gets
        ' whatever nextDate last held.
        If AppointmentOper = 1 Then ' Next Button
            nextDate = appointmentDate.AddDays(1)
        ElseIf AppointmentOper = 2 Then
            nextDate = appointmentDate.AddDays(-1)
        ElseIf AppointmentOper = 3 Then
            nextDate = CDate(dateAppointment)
        End If

        lblDate.Text = nextDate

        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim myDayofName As System.DayOfWeek = ci.Calendar.GetDayOfWeek(lblDate.Text)
        Dim WeekDayName As String = ci.DateTimeFormat.GetDayName(myDayofName)
        kryDGVCalendar.Rows(0).Cells(1).Value = WeekDayName

        Dim myDay As Integer = DateAndTime.Day(lblDate.Text)
        kryDGVCalendar.Rows(1).Cells(1).Value = myDay

        dateToday = Format(CDate(lblDate.Text), "dd-MMM-yyyy")
        ' In each returned row, column 0 is the ID, columns 1 and 2 are joined for display and
        ' column 5 is the start time text.
        Dim dtAppointments = getAppointments(kryDGVCalendar, dateToday)
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            For Each Row As DataRow In dtAppointments.Rows
                If Row(5).ToString.Contains("ص") Then
                    ' Times(0) is the text before the first colon, for example 9 from 9:30 AM, and
                    ' is compared as text with the row label after its suffix is removed.
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 2 To 14
                        Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("ص", "")
                        If (hour = Times(0)) Then
                            kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                            kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                        End If
                    Next
                ElseIf Row(5).ToString.Contains("م") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 15 To 25
                        Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("م", "")
                        If (hour = Times(0)) Then
                            kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                            kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                        End If

                    Next
                End If
            Next

        Else
            For Each Row As DataRow In dtAppointments.Rows
                If Row(5).ToString.Contains("AM") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 2 To 14
                        Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("AM", "")
                        If (hour = Times(0)) Then
                            kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                            kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                        End If
                    Next
                ElseIf Row(5).ToString.Contains("PM") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 15 To 25
                        Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("PM", "")
                        If (hour = Times(0)) Then
                            kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                            kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                        End If

                    Next
                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Loads the date chosen by AppointmentOper (1 next day, 2 previous day, 3 the date in
    ''' dateAppointment) into the header and fills the hour rows with that day's appointments and
    ''' meetings.
    ''' </summary>
    Private Sub NextPrev2(AppointmentOper As Integer, Optional dateAppointment As String = "1-1-1900")

        ' Clears every slot row, including the hidden ID and type cells, so no entry from the
        ' previously shown day remains.
        For i = 2 To 49
            kryDGVCalendar.Rows(i).Cells(1).Value = ""
            kryDGVCalendar.Rows(i).Cells(2).Value = ""
            kryDGVCalendar.Rows(i).Cells(3).Value = ""
        Next
        Dim appointmentDate As Date = lblDate.Text

        If AppointmentOper = 1 Then ' Next Button
            nextDate = appointmentDate.AddDays(1)
        ElseIf AppointmentOper = 2 Then
            nextDate = appointmentDate.AddDays(-1)
        ElseIf AppointmentOper = 3 Then
            nextDate = CDate(dateAppointment)
        End If

        ' The header, day number and lookup date below are all derived from this label text, not
        ' from nextDate directly.
        lblDate.Text = nextDate

        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim myDayofName As System.DayOfWeek = ci.Calendar.GetDayOfWeek(lblDate.Text)
        Dim WeekDayName As String = ci.DateTimeFormat.GetDayName(myDayofName)
        kryDGVCalendar.Rows(0).Cells(1).Value = WeekDayName

        Dim myDay As Integer = DateAndTime.Day(lblDate.Text)
        kryDGVCalendar.Rows(1).Cells(1).Value = myDay

        ' Formatting to dd-MMM-yyyy and converting back to Date drops any time part before the
        ' lookups.
        dateToday = Format(CDate(lblDate.Text), "dd-MMM-yyyy")
        Dim dtAppointments = getAppointments(kryDGVCalendar, dateToday)
        'Appointment Order
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            For Each Row As DataRow In dtAppointments.Rows
                If Row(5).ToString.Contains("ص") Then
                    ' For 9:30 AM, Times(0) is 9, which equals the bare label on row 20, so the
                    ' entry lands on row 20; 12:15 AM matches 12AM less its suffix on row 2.
                    ' Because the match is exact text, an hour written as 09 matches no row.
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 2 To 25
                        ' Unlabelled odd rows are skipped here, which leaves them free for
                        ' meetings.
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("ص", "")
                            If (hour = Times(0)) Then
                                ' When several appointments share an hour, each later one
                                ' overwrites the slot, so only the last in the table stays
                                ' visible.
                                kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i).Cells(3).Value = OutlookDB.OperatorType.AppointmentOper
                            End If

                        End If
                    Next
                ElseIf Row(5).ToString.Contains("م") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    ' The PM search starts at the 12PM row 26; for 3:00 PM the match is row 32.
                    For i = 26 To 49
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("م", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i).Cells(3).Value = OutlookDB.OperatorType.AppointmentOper
                            End If
                        End If
                    Next
                End If
            Next

        Else
            For Each Row As DataRow In dtAppointments.Rows
                ' Same matching as the Arabic branch, with AM and PM as the suffixes.
                If Row(5).ToString.Contains("AM") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 2 To 25
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("AM", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i).Cells(3).Value = OutlookDB.OperatorType.AppointmentOper
                            End If
                        End If
                    Next
                ElseIf Row(5).ToString.Contains("PM") Then
                    Dim Times = Row(5).ToString.Split(":"c)
                    For i = 26 To 49
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("PM", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i).Cells(3).Value = OutlookDB.OperatorType.AppointmentOper

                            End If
                        End If

                    Next
                End If
            Next
        End If

        'Meeting Order
        Dim dtMeetings = getMeeting(kryDGVCalendar, dateToday)
        ' Meetings run after appointments and come from getMeeting, whose rows keep the start time
        ' in column 6 instead of column 5.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            For Each Row As DataRow In dtMeetings.Rows
                If Row(6).ToString.Contains("ص") Then
                    Dim Times = Row(6).ToString.Split(":"c)
                    For i = 2 To 25
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("ص", "")
                            If (hour = Times(0)) Then
                                ' Writing to i + 1 puts the meeting on the unlabelled row after
                                ' the hour label: 12PM on row 26 goes to row 27, and 11 PM on row
                                ' 48 goes to row 49, the last row.
                                kryDGVCalendar.Rows(i + 1).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i + 1).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i + 1).Cells(3).Value = OutlookDB.OperatorType.MeetingOper
                            End If
                        End If

                    Next
                ElseIf Row(6).ToString.Contains("م") Then
                    Dim Times = Row(6).ToString.Split(":"c)
                    For i = 26 To 49
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("م", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i + 1).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i + 1).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i + 1).Cells(3).Value = OutlookDB.OperatorType.MeetingOper
                            End If

                        End If
                    Next
                End If
            Next

        Else
            For Each Row As DataRow In dtMeetings.Rows
                ' Same matching as the Arabic branch with AM and PM suffixes, and again each
                ' meeting goes on the row below its hour label.
                If Row(6).ToString.Contains("AM") Then
                    Dim Times = Row(6).ToString.Split(":"c)
                    For i = 2 To 25
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("AM", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i + 1).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i + 1).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i + 1).Cells(3).Value = OutlookDB.OperatorType.MeetingOper

                            End If
                        End If

                    Next
                ElseIf Row(6).ToString.Contains("PM") Then
                    Dim Times = Row(6).ToString.Split(":"c)
                    For i = 26 To 49
                        If kryDGVCalendar.Rows(i).Cells(0).Value IsNot Nothing Then
                            Dim hour = kryDGVCalendar.Rows(i).Cells(0).Value.ToString.Replace("PM", "")
                            If (hour = Times(0)) Then
                                kryDGVCalendar.Rows(i + 1).Cells(1).Value = Row(1) & " " & Row(2)
                                kryDGVCalendar.Rows(i + 1).Cells(2).Value = Row(0)
                                kryDGVCalendar.Rows(i + 1).Cells(3).Value = OutlookDB.OperatorType.MeetingOper

                            End If
                        End If

                    Next
                End If
            Next
        End If

    End Sub
End Class
