Imports FenlaNia.TORVATEC.DataAccessLayer
''' <summary>
''' The meeting editor: attendees, subject, location, start and end (date and time) and the
''' notes of one Meetings row. Id 0 is a new meeting; an id with strEditCase "Edit" opens that
''' meeting and shows the window. Send stores the meeting.
''' </summary>
Partial Public Class frmCreateNewِMeeting_En
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    Private intMeetingID As Integer

    Public Sub New(ByVal intID As Integer)
        InitializeComponent()
        dtpStart.Value = dateAppointment
        dtpEnd.Value = dateAppointment
        txtStartDate.Text = dtpStart.Value.ToLongDateString()
        txtEndDate.Text = dtpEnd.Value.ToLongDateString()
        If strEditCase = "Edit" AndAlso intID > 0 Then
            intMeetingID = intID
            FillMeeting()
            Me.Show()
        End If
    End Sub

    Private Sub FillMeeting()
        Dim tbl As DataTable = DBClass.ExecuteSelect("select * from Meetings where mee_ID = ?", strGlobalOutlookDNS, intMeetingID)
        If tbl.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = tbl.Rows(0)
        txtTo.Text = CheckNullToStr(row("mee_To"))
        txtSubject.Text = CheckNullToStr(row("mee_Subject"))
        Me.Text = txtSubject.Text
        txtLocation.Text = CheckNullToStr(row("mee_Location"))
        If IsDate(row("mee_StartDate")) Then dtpStart.Value = CDate(row("mee_StartDate"))
        If IsDate(row("mee_EndDate")) Then dtpEnd.Value = CDate(row("mee_EndDate"))
        cmbStartTime.Text = CheckNullToStr(row("mee_StartTime"))
        cmbEndTime.Text = CheckNullToStr(row("mee_EndTime"))
        rtbMeetingDetail.Text = CheckNullToStr(row("mee_Description"))
    End Sub

    ''' <summary>Stores the meeting (a new row for id 0) and redraws the calendar.</summary>
    Private Sub btnSendEmail_Click(sender As Object, e As EventArgs) Handles btnSendEmail.Click, btnSave.Click
        Try
            Dim arrValues As Object() = {txtTo.Text.Trim, txtSubject.Text.Trim, txtLocation.Text.Trim, dtpStart.Value.Date, dtpEnd.Value.Date, cmbStartTime.Text, cmbEndTime.Text, rtbMeetingDetail.Text}
            If intMeetingID = 0 Then
                DBClass.ExecuteNoneQuery("insert into Meetings (mee_To, mee_Subject, mee_Location, mee_StartDate, mee_EndDate, mee_StartTime, mee_EndTime, mee_Description) values (?, ?, ?, ?, ?, ?, ?, ?)",
                                         strGlobalOutlookDNS, arrValues)
            Else
                DBClass.ExecuteNoneQuery("update Meetings set mee_To = ?, mee_Subject = ?, mee_Location = ?, mee_StartDate = ?, mee_EndDate = ?, mee_StartTime = ?, mee_EndTime = ?, mee_Description = ? where mee_ID = ?",
                                         strGlobalOutlookDNS, arrValues(0), arrValues(1), arrValues(2), arrValues(3), arrValues(4), arrValues(5), arrValues(6), arrValues(7), intMeetingID)
            End If
            strEditCase = ""
            frmOutLookMainSimulator_En.DrawCalender()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>The attendees are picked in the address book's To box.</summary>
    Private Sub btnTo_Click(sender As Object, e As EventArgs) Handles btnTo.Click
        strMessageTo = ""
        FrmTo.ShowDialog()
        If strMessageTo <> "" Then txtTo.Text = strMessageTo
        FrmTo.Dispose()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If intMeetingID <> 0 Then
                DBClass.ExecuteNoneQuery("delete from Meetings where mee_ID = ?", strGlobalOutlookDNS, intMeetingID)
                frmOutLookMainSimulator_En.DrawCalender()
            End If
            strEditCase = ""
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        strEditCase = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' The File tab stretches the ribbon over the window to show the backstage menu, as the
    ''' compose window does; every other tab gives the ribbon back its 116 pixels.
    ''' </summary>
    Private Sub tabCtrlMainMenu_Selected(sender As Object, e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        tabCtrlMainMenu.Height = If(tabCtrlMainMenu.SelectedPage Is tabFile, Me.Height - 40, 116)
    End Sub

    Private Sub btnsaStartDate_Click(sender As Object, e As EventArgs) Handles btnsaStartDate.Click
        dtpStart.Visible = True
        dtpStart.Focus()
    End Sub

    Private Sub btnsaEndDate_Click(sender As Object, e As EventArgs) Handles btnsaEndDate.Click
        dtpEnd.Visible = True
        dtpEnd.Focus()
    End Sub

    Private Sub dtpStart_ValueChanged(sender As Object, e As EventArgs) Handles dtpStart.ValueChanged
        txtStartDate.Text = dtpStart.Value.ToLongDateString()
    End Sub

    Private Sub dtpEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpEnd.ValueChanged
        txtEndDate.Text = dtpEnd.Value.ToLongDateString()
    End Sub
End Class
