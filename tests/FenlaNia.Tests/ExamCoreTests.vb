' Tests of the exam core: the part runner and the result, and the rules they rest on.
Public Class ExamCoreTests

    Private Shared Sub SetEnglishCandidate()
        objGlobalCandidate = New Candidate With {.CAN_ID = 2, .CAN_Code = "E1001", .CAN_Name = "John Smith", .CAN_Language = Language.English}
        objGlobalCenter = New Center With {.Tcnt_name = "Demo Test Centre", .Tcnt_NameAr = "مركز", .Tcnt_IP = "127.0.0.1"}
    End Sub

    <Fact>
    Public Sub Runner_UnpacksThePartShowsItsQuestionsAndFinishesIntoTheSavedResult()
        SetEnglishCandidate()
        objGlobalExam = New Exam(Exam.ie, "")
        GlobalSetCurrentExam()
        Dim objSDFData As New GetSDFData
        objSDFData.ClearHistory(2, Exam.ie)
        ' The same part written twice, as after an exam left unfinished, is one part.
        objSDFData.InsertExamHistory(2, CStr(Now), 0.0, 30, Exam.ie, 117, False)
        objSDFData.InsertExamHistory(2, CStr(Now), 0.0, 30, Exam.ie, 117, False)
        Dim strUnpacked As String = IO.Path.Combine(IO.Path.GetTempPath(), "04000101.accdb")
        IO.File.Delete(strUnpacked)
        Dim strMarkFile As String = IO.Path.Combine(Application.StartupPath, "LocalData", "Demo", "Local Marks", "LocalMark-John Smith - Internet and E-mail.xml")
        If IO.Directory.Exists(IO.Path.Combine(Application.StartupPath, "LocalData")) Then IO.Directory.Delete(IO.Path.Combine(Application.StartupPath, "LocalData"), True)

        Dim frm As New frmExams
        frm.Show()
        Assert.True(IO.File.Exists(strUnpacked))
        Assert.StartsWith("1. Visit the TAG academies page.", frm.txtQuestions.Text)
        Assert.Equal("Part 1 / 1", frm.lblPart.Text)
        Using objAnswerer As New MessageAnswerer
            frm.btnFinishExam.PerformClick()
            Assert.Equal({"Do you want to finish the exam?"}, objAnswerer.Texts.ToArray)
        End Using

        Assert.Equal(0, objSDFData.GetDataUnfinished(2, Exam.ie).Rows.Count)
        Assert.True(IO.File.Exists(strMarkFile))
        Dim frmShown As frmResult = Application.OpenForms("frmResult")
        Assert.Equal("70", frmShown.lblPassMarkVal.Text)
        frmShown.Dispose()
    End Sub

    <Fact>
    Public Sub UnhandledExceptionWrite_ShowsTheErrorAndAddsItToTheDaysLogWithItsStylesheet()
        Dim strFolder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Bugs Report")
        If IO.Directory.Exists(strFolder) Then IO.Directory.Delete(strFolder, True)
        SetEnglishCandidate()
        objUnhandledExceptionRegister.UnhandledExceptionWrite(New InvalidOperationException("Word is busy"))
        objUnhandledExceptionRegister.UnhandledExceptionWrite(New InvalidOperationException("Part file missing"))
        Assert.StartsWith("Part file missing", Global.FenlaNia.My.MyProject.Forms.frmBugReport.txtDetails.Text)
        Assert.True(Global.FenlaNia.My.MyProject.Forms.frmBugReport.Visible)
        Global.FenlaNia.My.MyProject.Forms.frmBugReport.btnClose.PerformClick()
        Dim strLog As String = IO.File.ReadAllText(IO.Path.Combine(strFolder, Now.Day & "-" & Now.Month & "-" & Now.Year & ".xml"))
        Assert.Contains("<bug_message>Word is busy</bug_message>", strLog)
        Assert.Contains("<bug_message>Part file missing</bug_message>", strLog)
        Assert.Contains("<bug_can_code>E1001</bug_can_code>", strLog)
        Assert.Contains("TORVATEC/Table1", IO.File.ReadAllText(IO.Path.Combine(strFolder, "Style.xsl")))
    End Sub

    <Fact>
    Public Sub GlobalSetCurrentExam_GivesBothIdsOfAnExamTheSameExam()
        objGlobalExam = New Exam(Exam.excel2010, "")
        GlobalSetCurrentExam()
        Assert.Equal(EVVENIXExams.Access, objGlobalCurrentExam)
        objGlobalExam = New Exam(Exam.word2010, "")
        GlobalSetCurrentExam()
        Assert.Equal(EVVENIXExams.Typing, objGlobalCurrentExam)
    End Sub

    ''' <summary>
    ''' An empty question report (the columns the runner gives it) and the part loaded for grading.
    ''' </summary>
    Private Shared Function LoadPart(ByVal intPartID As Integer) As PartsBase
        tblGlobalQuestionReport = New DataTable
        For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
            tblGlobalQuestionReport.Columns.Add(strColumn, GetType(String))
        Next
        Dim objPart As New PartsBase
        objPart.CorrectPart(intPartID)
        Return objPart
    End Function

    <Fact>
    Public Sub PartsBase_MarksPassedSubQuestionsAndReportsFailedOnesWithTheirDescription()
        SetEnglishCandidate()
        Dim objPart As PartsBase = LoadPart(117)

        Assert.Equal(20.0, objPart.GetSubQuestionMark(1472))
        objPart.ReportQuestion(1473, False)
        Assert.Equal(0.0, objPart.GetSubQuestionMark(9999))

        Dim arrRows = tblGlobalQuestionReport.Rows
        Assert.Equal({"1472", "True", " "}, {arrRows(0)("rep_sub_ques_id"), arrRows(0)("rep_answer"), arrRows(0)("rep_ques_report")})
        Assert.Equal({"1473", "False", "Visit the AKMS page."}, {arrRows(1)("rep_sub_ques_id"), arrRows(1)("rep_answer"), CStr(arrRows(1)("rep_ques_report")).Trim})
        Assert.Equal(2, arrRows.Count)
    End Sub

    <Fact>
    Public Sub PartsBase_ReportsAFailedArabicSubQuestionWithItsArabicDescription()
        Dim objPart As PartsBase = LoadPart(42)
        objPart.ReportQuestion(514)
        Assert.Equal("زر صفحة موقع زنليدكس.", CStr(tblGlobalQuestionReport.Rows(0)("rep_ques_report")).Trim)
    End Sub

    <Fact>
    Public Sub PartsBase_ReportsAnUnknownSubQuestionAsError()
        Dim objPart As PartsBase = LoadPart(117)
        objPart.ReportQuestion(9999)
        Assert.Equal({"9999", "Error", "Error"}, {tblGlobalQuestionReport.Rows(0)("rep_sub_ques_id"), tblGlobalQuestionReport.Rows(0)("rep_ques_report"), tblGlobalQuestionReport.Rows(0)("rep_ques_id")})
    End Sub

    <Fact>
    Public Sub GlobalCheckExamFiles_NeedsThePackedFilesOfEveryPart()
        Assert.True(GlobalCheckExamFiles(New ArrayList From {117, 27}))
        ' Without the key (.jar) of part 27's database the exam may not start.
        Dim strKey As String = IO.Path.Combine(Application.StartupPath, "EVVENIX Files", "الأكاديميات.jar")
        IO.File.Move(strKey, strKey & ".away")
        Try
            Assert.False(GlobalCheckExamFiles(New ArrayList From {117, 27}))
        Finally
            IO.File.Move(strKey & ".away", strKey)
        End Try
    End Sub

End Class

''' <summary>
''' Answers each of the program's message boxes with its first button (Yes or OK) and keeps
''' their texts.
''' </summary>
Friend Class MessageAnswerer
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        For Each frm As Form In New ArrayList(Application.OpenForms)
            If frm.Name = "frmEVVENIXMessage" AndAlso frm.Visible Then
                Texts.Add(frm.Controls.Find("lblText", True)(0).Text)
                frm.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Dispose()
    End Sub
End Class
