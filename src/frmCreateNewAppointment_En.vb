Imports FenlaNia.TORVATEC.DataAccessLayer
''' <summary>
''' The appointment editor: subject, location, start and end (date and time) and the notes of
''' one Appointments row. Id 0 is a new appointment; an id with strEditCase "Edit" opens that
''' appointment and shows the window.
''' </summary>
Partial Public Class frmCreateNewِAppointment_En
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    Private intAppointmentID As Integer

    Public Sub New(ByVal intID As Integer)
        InitializeComponent()
        dtpStart.Value = dateAppointment
        dtpEnd.Value = dateAppointment
        txtStartDate.Text = dtpStart.Value.ToLongDateString()
        txtEndDate.Text = dtpEnd.Value.ToLongDateString()
        If strEditCase = "Edit" AndAlso intID > 0 Then
            intAppointmentID = intID
            FillAppointment()
            Me.Show()
        End If
    End Sub

    Private Sub FillAppointment()
        Dim tbl As DataTable = DBClass.ExecuteSelect("select * from Appointments where app_ID = ?", strGlobalOutlookDNS, intAppointmentID)
        If tbl.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = tbl.Rows(0)
        txtSubject.Text = CheckNullToStr(row("app_Subject"))
        Me.Text = txtSubject.Text
        txtLocation.Text = CheckNullToStr(row("app_Location"))
        If IsDate(row("app_StartDate")) Then dtpStart.Value = CDate(row("app_StartDate"))
        If IsDate(row("app_EndDate")) Then dtpEnd.Value = CDate(row("app_EndDate"))
        cmbStartTime.Text = CheckNullToStr(row("app_StartTime"))
        cmbEndTime.Text = CheckNullToStr(row("app_EndTime"))
        rtbAppointmentDetail.Text = CheckNullToStr(row("app_Description"))
    End Sub

    ''' <summary>Stores the appointment (a new row for id 0) and redraws the calendar.</summary>
    Private Sub btnSaveAndClose_Click(sender As Object, e As EventArgs) Handles btnSaveAndClose.Click, btnSave.Click
        Try
            Dim arrValues As Object() = {txtSubject.Text.Trim, txtLocation.Text.Trim, dtpStart.Value.Date, dtpEnd.Value.Date, cmbStartTime.Text, cmbEndTime.Text, rtbAppointmentDetail.Text}
            If intAppointmentID = 0 Then
                DBClass.ExecuteNoneQuery("insert into Appointments (app_Subject, app_Location, app_StartDate, app_EndDate, app_StartTime, app_EndTime, app_Description) values (?, ?, ?, ?, ?, ?, ?)",
                                         strGlobalOutlookDNS, arrValues)
            Else
                DBClass.ExecuteNoneQuery("update Appointments set app_Subject = ?, app_Location = ?, app_StartDate = ?, app_EndDate = ?, app_StartTime = ?, app_EndTime = ?, app_Description = ? where app_ID = ?",
                                         strGlobalOutlookDNS, arrValues(0), arrValues(1), arrValues(2), arrValues(3), arrValues(4), arrValues(5), arrValues(6), intAppointmentID)
            End If
            strEditCase = ""
            frmOutLookMainSimulator_En.DrawCalender()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If intAppointmentID <> 0 Then
                DBClass.ExecuteNoneQuery("delete from Appointments where app_ID = ?", strGlobalOutlookDNS, intAppointmentID)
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
        dtpStart.BringToFront()
        dtpStart.Focus()
    End Sub

    Private Sub btnsaEndDate_Click(sender As Object, e As EventArgs) Handles btnsaEndDate.Click
        dtpEnd.Visible = True
        dtpEnd.BringToFront()
        dtpEnd.Focus()
    End Sub

    Private Sub dtpStart_ValueChanged(sender As Object, e As EventArgs) Handles dtpStart.ValueChanged
        txtStartDate.Text = dtpStart.Value.ToLongDateString()
    End Sub

    Private Sub dtpEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpEnd.ValueChanged
        txtEndDate.Text = dtpEnd.Value.ToLongDateString()
    End Sub
End Class
