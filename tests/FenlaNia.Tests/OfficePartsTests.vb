' Office exam parts (issue 10): a part starts its application through CreateObject, opens the
' part's file in the Office stand-in, the test does the candidate's work on it, and CorrectPart
' grades that work from the stand-in's state with the exam database's sub-questions.
Public Class OfficePartsTests

    ''' <summary>
    ''' Runs in a fresh folder, where the part's files are unpacked from the packed exam files as the
    ''' part runner unpacks them; the candidate saves into the exam folder.
    ''' </summary>
    Private Shared Function StartPart(ByVal objPart As PartsBase, ByVal intPartID As Integer) As PartsBase
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "office-parts-" & Guid.NewGuid().ToString("N"))).FullName
        objGlobalCandidate = New Candidate
        objGlobalExam = New Exam(Exam.ms_access, "") With {.EXAM_PARTS_NO = 1}
        tblGlobalQuestionReport = New DataTable
        For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
            tblGlobalQuestionReport.Columns.Add(strColumn, GetType(String))
        Next
        ' As the part runner sets it; the parts compare the saved names in lower case.
        strEnglishFolderPath = "c:\evvenix"
        For Each drFile As DataRow In New GetSDFData().GetPartFilesByPartID(intPartID).Rows
            Assert.True(New TextCompressor().DecompressFile(drFile("tefl_filePath")))
        Next
        objPart.StartPart(intPartID)
        Return objPart
    End Function

    ''' <summary>The sub-questions the grading reported, with whether each passed.</summary>
    Private Shared Function Reported() As Dictionary(Of Integer, Boolean)
        Dim dicReported As New Dictionary(Of Integer, Boolean)
        For Each drReport As DataRow In tblGlobalQuestionReport.Rows
            dicReported(CInt(drReport("rep_sub_ques_id"))) = CBool(drReport("rep_answer"))
        Next
        Return dicReported
    End Function

    Private Shared Sub AssertGraded(ByVal intMark As Integer, ByVal intFirst As Integer, ByVal intLast As Integer, ByVal bolPassed As Boolean)
        Assert.Equal(intMark, objGlobalCandidate.Can_Part_Mark)
        Assert.Equal(CDbl(intMark), objGlobalCandidate.Can_Mark)
        Dim dicReported As Dictionary(Of Integer, Boolean) = Reported()
        For intSubQuestion As Integer = intFirst To intLast
            Assert.True(dicReported.ContainsKey(intSubQuestion), "sub-question " & intSubQuestion & " not reported")
            Assert.Equal(bolPassed, dicReported(intSubQuestion))
        Next
    End Sub

    <Fact>
    Public Sub WordPart_GradesTheCertificateFromTheDocument()
        StartPart(New Part_123, 123).CorrectPart(123)
        AssertGraded(0, 1536, 1543, False)

        Dim objPart As PartsBase = StartPart(New Part_123, 123)
        Dim arrDocParagraphs() As Object = objWordApplication.ActiveDocument.Paragraphs
        With arrDocParagraphs(0)
            .Range.Text = "Northwind Computing Diploma"
            .Alignment = 1
            .Range.Font.Name = "Arial"
            .Range.Font.SizeBi = 18
            .Range.Font.Bold = True
            .Range.Font.Italic = True
        End With
        Dim strMoved As String = arrDocParagraphs(3).Range.Text
        arrDocParagraphs(3).Range.Text = arrDocParagraphs(2).Range.Text
        arrDocParagraphs(2).Range.Text = strMoved
        objWordApplication.ActiveDocument.SaveAs("C:\EVVENIX\northwind computing diploma.docx")
        objPart.CorrectPart(123)
        AssertGraded(100, 1536, 1543, True)
    End Sub

    <Fact>
    Public Sub ExcelPart_GradesTheWorkbookCellsFormulasAndFormats()
        StartPart(New Part_91, 91).CorrectPart(91)
        AssertGraded(0, 1135, 1144, False)

        Dim objPart As PartsBase = StartPart(New Part_91, 91)
        Dim objSheet As Object = objExcelApplication.Workbooks.Item(1).Worksheets("computer courses")
        objSheet.Range("A1").Value = "training courses of 2009"
        objSheet.Range("E1").Value = "reviewed"
        For Each strCell As String In {"A1", "E1"}
            objSheet.Range(strCell).Font.Size = 16
            objSheet.Range(strCell).Font.Bold = True
        Next
        For intRow As Integer = 3 To 8
            objSheet.Range("D" & intRow).Formula = "=B" & intRow & "*C" & intRow
            objSheet.Range("D" & intRow).NumberFormat = "[$JOD] #,##0.00"
        Next
        objSheet.Range("A16").Value = Nothing
        For Each strCell As String In {"A9", "A10"}
            objSheet.Range(strCell).Font.ColorIndex = 23
            objSheet.Range(strCell).Font.Bold = True
        Next
        objExcelApplication.Workbooks.Item(1).SaveAs("C:\EVVENIX\planning and innovation skills.xlsx")
        objPart.CorrectPart(91)
        AssertGraded(100, 1135, 1144, True)
        Assert.Equal(480.0, objSheet.Range("D3").Value)
    End Sub

    <Fact>
    Public Sub PowerPointPart_GradesTheSlidesAndTheSavedName()
        StartPart(New Part_104, 104).CorrectPart(104)
        ' Slide 261 is still there, and only its removal is asked of sub-question 1298.
        AssertGraded(0, 1297, 1303, False)

        Dim objPart As PartsBase = StartPart(New Part_104, 104)
        Dim objSlides As OfficeItems(Of PowerPoint.Slide) = objPresentation.Slides
        objSlides(2).Layout = 16
        objSlides(2).Shapes.Item("Rectangle 17").TextFrame.TextRange.Text = "Northwind Language Services offers translation and interpreting services."
        With objSlides(4).Shapes(1).TextFrame.TextRange.Font
            .Bold = Microsoft.Office.Core.MsoTriState.msoTrue
            .Italic = Microsoft.Office.Core.MsoTriState.msoTrue
            .Size = 40
        End With
        objSlides.List.Remove(objSlides(5))
        objPresentation.SaveAs("C:\EVVENIX\action plan.pptx")
        objPart.CorrectPart(104)
        AssertGraded(100, 1297, 1303, True)
    End Sub

    <Fact>
    Public Sub AccessPart_GradesTheTablesAndRowsOfTheDatabase()
        StartPart(New Part_94, 94).CorrectPart(94)
        ' Without the table Semester Courses its fields (1175 to 1178) are not graded at all.
        AssertGraded(0, 1173, 1174, False)
        AssertGraded(0, 1179, 1183, False)

        Dim objPart As PartsBase = StartPart(New Part_94, 94)
        For Each strSQL As String In {"create table [Academies] ([Academies Names] TEXT(45))",
                                      "create table [Semester Courses] ([Course Number] SHORT primary key, [Course Name] TEXT(55), [Course Data] MEMO, [Confirmed] YESNO)",
                                      "insert into [Training Program] values (33, 'Managerial Skills', 'Second', '85')",
                                      "update [Societies] set [Society Number] = 4 where [Society Name] = 'CIMA'",
                                      "update [options] set [Show Status Bar] = 1, [Navigation Pane] = 'Tables'"}
            Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSQL, strProvider & strDBPath.Replace("\", "/")))
        Next
        objPart.CorrectPart(94)
        AssertGraded(100, 1173, 1183, True)
    End Sub

    <Fact>
    Public Sub ClosedApplication_ShowsMessage81AndFailsEverySubQuestion()
        Dim objPart As PartsBase = StartPart(New Part_91, 91)
        objExcelApplication.Quit()
        Using objAnswerer As New MessageAnswerer
            objPart.CorrectPart(91)
            Assert.Equal({objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber)}, objAnswerer.Texts.ToArray)
        End Using
        AssertGraded(0, 1135, 1144, False)
    End Sub

End Class
