' Tests of the typing exam: frmTypingExam on the shipped texts (exam 6, parts 130
' Arabic and 131 English) and frmResultTypingExam.
Public Class TypingExamTests

    ''' <summary>
    ''' An Arabic candidate with both typing parts unfinished, and the typing window opened on the
    ''' Arabic part. The clock is stopped unless bolClockRunning.
    ''' </summary>
    Private Shared Function OpenArabicPart(Optional ByVal bolClockRunning As Boolean = False) As frmTypingExam
        objGlobalCandidate = New Candidate With {.CAN_ID = 1, .CAN_Code = "A1001", .CAN_Name = "ليلى حسن", .CAN_Language = Language.Arabic}
        objGlobalCenter = New Center With {.Tcnt_name = "Demo Test Centre", .Tcnt_NameAr = "مركز الامتحانات التجريبي", .Tcnt_IP = "127.0.0.1"}
        objGlobalExam = New Exam(6, "")
        GlobalSetCurrentExam()
        intPartNumber = 0
        intArabicPartTime = 10
        intEnglishPartTime = 5
        Dim objSDFData As New GetSDFData
        objSDFData.ClearHistory(1, 6)
        objSDFData.InsertExamHistory(1, CStr(Now), 0.0, 15, 6, 130, False)
        objSDFData.InsertExamHistory(1, CStr(Now), 0.0, 15, 6, 131, False)
        Dim frm As New frmTypingExam
        frm.Show()
        frm.timExamTimer.Enabled = bolClockRunning
        Return frm
    End Function

    ''' <summary>
    ''' Types strTyped, finishes the part on screen (answering Yes) and returns the messages shown.
    ''' </summary>
    Private Shared Function TypeAndFinish(ByVal frm As frmTypingExam, ByVal strTyped As String) As String()
        frm.richFileTypied.Text = strTyped
        Using objAnswerer As New MessageAnswerer
            frm.btnFinishExam.PerformClick()
            Return objAnswerer.Texts.ToArray
        End Using
    End Function

    Private Shared Function GradeArabicPart(ByVal fncTyped As Func(Of String, String)) As Integer()
        Using frm As frmTypingExam = OpenArabicPart()
            TypeAndFinish(frm, fncTyped(frm.richFileOrderd.Text))
        End Using
        Return {intCorrectWordAr, intWrongWordAr, intForgetWordAr, intSpeedOfTypingAr, objGlobalCandidate.Can_Mark}
    End Function

    <Fact>
    Public Sub Open_ShowsTheArabicTextAndLoadsItsWords()
        Dim strAnswer As String = IO.Path.Combine(Application.StartupPath, "C", "الشهادة الدولية", "Typing Arabic Answer.docx")
        Using frm As frmTypingExam = OpenArabicPart()
            Assert.Equal({"الطباعة", "ليلى حسن"}, {frm.lblExamName.Text, frm.lblCandNameVal.Text})
            Assert.StartsWith("تعد مهارة الكتابة على لوحة المفاتيح", frm.richFileOrderd.Text)
            ' 277 words, 39 punctuation marks and the 5 paragraph marks; hamza forms read as plain alef.
            Assert.Equal(321, arrFileWords.Count)
            Assert.Equal({"تعد", "مهارة", "الكتابة"}, arrFileWords.GetRange(0, 3).ToArray)
            Assert.Equal("اهم", arrFileWords(7))
            Assert.Equal("******", arrFileWords(58))
            ' The text to copy is deleted once read; the file that takes the typing is there.
            Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "C", "الشهادة الدولية", "Typing Arabic.docx")))
            Assert.True(IO.File.Exists(strAnswer))
        End Using
    End Sub

    <Fact>
    Public Sub Grade_AWrongWordCountsWrongAndTheRestCorrect()
        Assert.Equal({284, 1, 0, 28, 1}, GradeArabicPart(Function(s) s.Replace("يستخدم الحاسوب في", "يستخدم الهاتف في")))
        Assert.Equal({"الهاتف"}, arrWrongWord.ToArray)
    End Sub

    <Fact>
    Public Sub Grade_AMissingWordCountsForgotten()
        Assert.Equal({284, 0, 1, 28, 1}, GradeArabicPart(Function(s) s.Replace("يستخدم الحاسوب في", "يستخدم في")))
        Assert.Equal({"الحاسوب"}, arrForgetWord.ToArray)
    End Sub

    <Fact>
    Public Sub Grade_AConjunctionTypedApartFromAHamzaWordCountsCorrect()
        Assert.Equal({285, 0, 0, 28, 1}, GradeArabicPart(Function(s) s.Replace("وإنتاجا", "و إنتاجا")))
    End Sub

    <Fact>
    Public Sub PassRule_AnArabicPartNeeds250CorrectWordsAtAnySpeed()
        Using frm As frmTypingExam = OpenArabicPart(True)
            ' The clock's first tick. (The 1 ms timer that right-aligns the text early in the part keeps
            ' DoEvents busy for those seconds; it is stopped.)
            frm.tmrPrintScreen.Enabled = False
            Dim datStop As Date = Now.AddSeconds(3)
            While frm.btnRemainingTime.Text = "" AndAlso Now < datStop
                Application.DoEvents()
            End While
            frm.timExamTimer.Enabled = False
            Assert.Equal("9:59", frm.btnRemainingTime.Text)
            ' The first four paragraphs, typed within the first minute: speed 227 a minute, but 227
            ' correct words.
            Dim arrParagraphs() As String = frm.richFileOrderd.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            TypeAndFinish(frm, String.Join(vbLf, arrParagraphs, 0, 4))
        End Using
        Assert.Equal({227, 0, 58, 227, 0}, {intCorrectWordAr, intWrongWordAr, intForgetWordAr, intSpeedOfTypingAr, objGlobalCandidate.Can_Mark})
    End Sub

    <Fact>
    Public Sub ExamList_ResumesAnUnfinishedTypingExamOnceAndTimesTheEnglishPartFiveMinutes()
        ' A start left unfinished wrote both parts to the history; the exam list writes them again.
        OpenArabicPart().Dispose()
        intArabicPartTime = 0
        intEnglishPartTime = 0
        Dim frmList As New frmExamList
        frmList.Show()
        For Each ctl As Control In frmList.TableLayoutExams.Controls
            If ctl.Text.Trim = "الطباعة" Then CType(ctl, Button).PerformClick()
        Next
        Using objAnswerer As New MessageAnswerer
            frmList.btnStartExam.PerformClick()
        End Using
        Dim frm As frmTypingExam = Application.OpenForms("frmTypingExam")
        Try
            frm.timExamTimer.Enabled = False
            frm.tmrPrintScreen.Enabled = False
            Assert.Equal({10, 5}, {intArabicPartTime, intEnglishPartTime})
            TypeAndFinish(frm, "")
            Assert.StartsWith("Typing is a skill that grows with practice.", frm.richFileOrderd.Text)
            Dim datStop As Date = Now.AddSeconds(3)
            While frm.btnRemainingTime.Text <> "4:59" AndAlso Now < datStop
                Application.DoEvents()
            End While
            Assert.Equal("4:59", frm.btnRemainingTime.Text)
        Finally
            frm.Dispose()
            frmList.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Typing_IsCutAt300Words()
        Using frm As frmTypingExam = OpenArabicPart(), objAnswerer As New MessageAnswerer
            frm.richFileTypied.Text = String.Join(" ", Enumerable.Repeat("كلمة", 305))
            Assert.Equal({"عذرا لقد تجاوزت الحد المسموح به لادخال النص"}, objAnswerer.Texts.ToArray)
            Assert.Equal(300, frm.richFileTypied.Text.Split(" "c).Length)
        End Using
    End Sub

    <Fact>
    Public Sub FinishExam_GradesBothPartsAndShowsAndSavesTheResult()
        Dim strLocalData As String = IO.Path.Combine(Application.StartupPath, "LocalData")
        If IO.Directory.Exists(strLocalData) Then IO.Directory.Delete(strLocalData, True)
        tblGlobalQuestionReport = New DataTable
        tblGlobalQuestionReportInfo = New DataTable
        Dim frm As frmTypingExam = OpenArabicPart()
        Try
            TypeAndFinish(frm, frm.richFileOrderd.Text)
            Assert.StartsWith("Typing is a skill that grows with practice.", frm.richFileOrderd.Text)
            Assert.Equal("", frm.richFileTypied.Text)
            frm.timExamTimer.Enabled = False
            Assert.Equal({"هل تريد إنهاء الامتحان؟"}, TypeAndFinish(frm, frm.richFileOrderd.Text))
        Finally
            frm.Dispose()
        End Try

        Assert.Equal({285, 0, 0, 28, 1}, {intCorrectWordAr, intWrongWordAr, intForgetWordAr, intSpeedOfTypingAr, objGlobalCandidate.Can_Mark})
        ' 152 words and 19 punctuation marks (counted as 4) in 5 minutes.
        Assert.Equal({156, 0, 0, 31}, {intCorrectWord, intWrongWord, intForgetWord, intSpeedOfTyping})
        Assert.Equal(0, New GetSDFData().GetDataUnfinished(1, 6).Rows.Count)
        Assert.False(IO.Directory.Exists(IO.Path.Combine(Application.StartupPath, "C", "EVVENIX")))
        Dim frmShown As frmResultTypingExam = Application.OpenForms("frmResultTypingExam")
        Try
            Assert.Equal({"285", "156", "28", "31"}, {frmShown.lblNumberOfCorrectWordsAr.Text, frmShown.lblNumberOfCorrectWordsEn.Text, frmShown.lblTypingSpeedAr.Text, frmShown.lblTypingSpeedEn.Text})
            Assert.True(IO.File.Exists(IO.Path.Combine(strLocalData, "Demo", "Local Marks", "LocalMark-ليلى حسن - Typing.xml")))
            Dim dsReport As New DataSet
            dsReport.ReadXml(IO.Path.Combine(strLocalData, "Demo", "Exam Reports", "ErrorReport-ليلى حسن - Typing.xml"))
            Assert.Equal({"CorrectWords", "285", "156"}, dsReport.Tables(1).Rows(0).ItemArray.Select(Function(o) CStr(o)).ToArray)
        Finally
            frmShown.Dispose()
            ' The result put the shared report tables into its report.
            tblGlobalQuestionReport = New DataTable
            tblGlobalQuestionReportInfo = New DataTable
        End Try
    End Sub

    <Fact>
    Public Sub Result_ACandidateWhoFailedSeesTheFailTextAndMark()
        OpenArabicPart().Dispose()
        objGlobalCandidate.Can_Mark = 0
        tblGlobalQuestionReport = New DataTable
        tblGlobalQuestionReportInfo = New DataTable
        Using frm As New frmResultTypingExam
            frm.Show()
            Assert.Equal({"0", objGlobalKeys.GetKey(17, EVVENIXLanguage.[Nothing]).Replace("####", vbNewLine)}, {frm.lblMarkAr.Text, frm.lblResultDesc.Text})
        End Using
        tblGlobalQuestionReport = New DataTable
        tblGlobalQuestionReportInfo = New DataTable
    End Sub

End Class
