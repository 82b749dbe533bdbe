''' <summary>
''' The part runner, docked at the bottom of the screen below the part's application. It unpacks
''' each part's files, creates the part's Part_N class by name and starts it, shows its questions
''' and the time left; leaving a part grades it, and the last one leads to the result.
''' </summary>
Public Class frmExams
    Protected arrParts As New ArrayList
    Private intCurrentPart As Integer = 0
    Private objCurrentPart As PartsBase
    Private datEndTime As Date

    Private Sub frmExams_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        objGlobalCandidate.Can_Mark = 0
        PrepareQuestionReport()
        ' The parts compare the saved files with these lower-case folders.
        strArabicFolderPath = "c:\الشهادة الدولية"
        strEnglishFolderPath = "c:\evvenix"
        LoadParts()

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            Me.RightToLeft = RightToLeft.Yes
            Me.RightToLeftLayout = True
        End If
        lblExamName.Text = IIf(objGlobalCandidate.CAN_Language = Language.Arabic, objGlobalExam.EXAM_ARABIC_NAME, objGlobalExam.EXAM_ENGLISH_NAME) & " - " & objGlobalCandidate.CAN_Name
        btnNextPart.Text = objGlobalKeys.GetKey("key_next_part")
        btnFinishExam.Text = objGlobalKeys.GetKey("key_finish_exam")
        ExamForms.SetLocationsOnScreen(Me)

        datEndTime = Now.AddMinutes(objGlobalExam.EXAM_TIME_DURATION)
        ShowTimeLeft()
        StartCurrentPart()
        tmrExam.Start()
    End Sub

    ''' <summary>
    ''' The parts the exam list wrote to the candidate's history for this exam, in their order.
    ''' </summary>
    Protected Overridable Sub LoadParts()
        Dim objSDFData As New GetSDFData
        For Each drHistory As DataRow In objSDFData.GetDataUnfinished(objGlobalCandidate.CAN_ID, objGlobalExam.EXAM_ID).Rows
            arrParts.Add(CInt(drHistory("texh_part_id")))
        Next
    End Sub

    ''' <summary>
    ''' Writes the candidate's history rows of the picked parts, for the runner to read back, and
    ''' checks their exam files; missing files are named in message 8 and False is returned.
    ''' </summary>
    Friend Shared Function WriteExamParts(ByVal arrPickedParts As ArrayList) As Boolean
        Dim objSDFData As New GetSDFData
        objSDFData.ClearHistory(objGlobalCandidate.CAN_ID, objGlobalExam.EXAM_ID)
        For Each intPartID As Integer In arrPickedParts
            objSDFData.InsertExamHistory(objGlobalCandidate.CAN_ID, CStr(Now()), 0.0, objGlobalExam.EXAM_TIME_DURATION, objGlobalExam.EXAM_ID, intPartID, False)
        Next
        If GlobalCheckExamFiles(arrPickedParts) Then Return True
        EVVENIXMessage.Show(objGlobalKeys.GetKey(8).Replace("@@@", String.Join(", ", arrPickedParts.ToArray)), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
        Return False
    End Function

    ''' <summary>
    ''' Gives the shared report tables their columns (once) and empties them for this exam; the
    ''' parts add a row per sub-question and frmResult writes them.
    ''' </summary>
    Private Sub PrepareQuestionReport()
        If tblGlobalQuestionReport.Columns.Count = 0 Then
            For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
                tblGlobalQuestionReport.Columns.Add(strColumn, GetType(String))
            Next
        End If
        If tblGlobalQuestionReportInfo.Columns.Count = 0 Then
            tblGlobalQuestionReportInfo.Columns.Add("rep_can_id", GetType(Int64))
            For Each strColumn As String In {"rep_can_code", "rep_can_name", "rep_computer_name", "rep_cct_id", "rep_exam"}
                tblGlobalQuestionReportInfo.Columns.Add(strColumn, GetType(String))
            Next
        End If
        tblGlobalQuestionReport.Rows.Clear()
        tblGlobalQuestionReportInfo.Rows.Clear()
        tblGlobalQuestionReportInfo.Rows.Add(objGlobalCandidate.CAN_ID, objGlobalCandidate.CAN_Code, objGlobalCandidate.CAN_Name, My.Computer.Name, strGlobalCCTID, objGlobalExam.EXAM_ENGLISH_NAME)
    End Sub

    Private Sub StartCurrentPart()
        Dim intPartID As Integer = arrParts(intCurrentPart)
        intPartNumber = intCurrentPart + 1
        lblPart.Text = objGlobalKeys.GetKey("key_part") & " " & intPartNumber & " / " & arrParts.Count
        btnNextPart.Enabled = intCurrentPart < arrParts.Count - 1

        If Not CopyExamFiles(intPartID) Then
            EVVENIXMessage.Show(objGlobalKeys.GetKey("key_copy_error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
            End
        End If

        Dim objSDFData As New GetSDFData
        Dim strQuestions As String = ""
        Dim intQuestion As Integer = 1
        For Each drQuestion As DataRow In objSDFData.GetExamQuestionsByPartID(intPartID).Rows
            strQuestions &= intQuestion & ". " & drQuestion("texq_text") & vbCrLf
            intQuestion += 1
        Next
        txtQuestions.Text = strQuestions

        objCurrentPart = ObjectFinder.CreateObject("Part_" & intPartID)
        If Not objCurrentPart Is Nothing Then
            Try
                objCurrentPart.StartPart(intPartID)
            Catch ex As Exception
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unpacks each file of the part from "EVVENIX Files" to its path; "[Temp]" stands for the
    ''' temp folder.
    ''' </summary>
    Private Function CopyExamFiles(ByVal intPartID As Integer) As Boolean
        Dim objSDFData As New GetSDFData
        Dim objCompressor As New TextCompressor
        Dim bolCopied As Boolean = True
        For Each drFile As DataRow In objSDFData.GetPartFilesByPartID(intPartID).Rows
            Try
                If Not objCompressor.DecompressFile(CStr(drFile("tefl_filePath")).Replace("[Temp]", IO.Path.GetTempPath())) Then
                    bolCopied = False
                End If
            Catch ex As Exception
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                bolCopied = False
            End Try
        Next
        Return bolCopied
    End Function

    ''' <summary>
    ''' Grades the part on screen; its CorrectPart adds its share to Can_Mark.
    ''' </summary>
    Private Sub CorrectCurrentPart()
        If Not objCurrentPart Is Nothing Then
            Try
                objCurrentPart.CorrectPart(arrParts(intCurrentPart))
            Catch ex As Exception
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            End Try
            objCurrentPart = Nothing
        End If
    End Sub

    Private Sub btnNextPart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNextPart.Click
        If EVVENIXMessage.Show(objGlobalKeys.GetKey(2).Replace("[object]", lblPart.Text), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterScreen, False) = DialogResult.Yes Then
            CorrectCurrentPart()
            intCurrentPart += 1
            StartCurrentPart()
        End If
    End Sub

    Private Sub btnFinishExam_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinishExam.Click
        If EVVENIXMessage.Show(objGlobalKeys.GetKey(3), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterScreen, False) = DialogResult.Yes Then
            FinishExam()
        End If
    End Sub

    Private Sub tmrExam_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrExam.Tick
        If ShowTimeLeft() Then FinishExam()
    End Sub

    ''' <summary>
    ''' Shows the minutes and seconds left; returns True when the time is over.
    ''' </summary>
    Private Function ShowTimeLeft() As Boolean
        Dim span As TimeSpan = datEndTime - Now
        If span.Ticks < 0 Then span = TimeSpan.Zero
        lblTimeLeft.Text = objGlobalKeys.GetKey("key_time_left") & vbCrLf & CInt(Math.Floor(span.TotalMinutes)).ToString("00") & ":" & span.Seconds.ToString("00")
        lblTimeLeft.ForeColor = If(span.TotalMinutes < 2, Color.Red, Color.Black)
        Return span.Ticks = 0
    End Function

    ''' <summary>
    ''' Grades the part on screen, clears the candidate's history of this exam so that a restart
    ''' does not resume it, and shows the result.
    ''' </summary>
    Private Sub FinishExam()
        tmrExam.Stop()
        CorrectCurrentPart()
        Dim objSDFData As New GetSDFData
        objSDFData.ClearHistory(objGlobalCandidate.CAN_ID, objGlobalExam.EXAM_ID)
        Operations.EnableTskMngr()
        frmResult.Show()
        Me.Close()
    End Sub
End Class
