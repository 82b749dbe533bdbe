' Office exam parts: a part starts its application through CreateObject and opens
' the part's file in the Office stand-in, the test does the candidate's work on the files in the exam
' folder, and CorrectPart grades that work with the exam database's sub-questions.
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
        ' As the part runner sets them; the parts compare the saved names in lower case.
        strEnglishFolderPath = "c:\evvenix"
        strArabicFolderPath = "c:\الشهادة الدولية"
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

    ''' <summary>Edits a part file of the English exam folder in the stand-in's XML form and saves it
    ''' under strSavedName: under another name, the file is renamed, as the README tells.</summary>
    Private Shared Sub EditFile(ByVal strName As String, ByVal strSavedName As String, ByVal actEdit As Action(Of Xml.Linq.XElement))
        Dim strFile As String = IO.Path.Combine("C:", "EVVENIX", strName)
        Dim xdoc As Xml.Linq.XDocument = Xml.Linq.XDocument.Load(strFile)
        actEdit(xdoc.Root)
        xdoc.Save(IO.Path.Combine("C:", "EVVENIX", strSavedName))
        If strSavedName <> strName Then IO.File.Delete(strFile)
    End Sub

    ''' <summary>Sets the attributes written as "name=value".</summary>
    Private Shared Sub SetAttributes(ByVal xel As Xml.Linq.XElement, ByVal ParamArray arrAttributes() As String)
        For Each strAttribute As String In arrAttributes
            xel.SetAttributeValue(strAttribute.Split({"="c}, 2)(0), strAttribute.Split({"="c}, 2)(1))
        Next
    End Sub

    ''' <summary>Sets the attributes of the sheet's cell element at strRef, added where there is none.</summary>
    Private Shared Sub SetCell(ByVal xsheet As Xml.Linq.XElement, ByVal strRef As String, ByVal ParamArray arrAttributes() As String)
        Dim xcell As Xml.Linq.XElement = xsheet.Elements("cell").FirstOrDefault(Function(x) x.Attribute("ref").Value = strRef)
        If xcell Is Nothing Then
            xcell = New Xml.Linq.XElement("cell", New Xml.Linq.XAttribute("ref", strRef))
            xsheet.Add(xcell)
        End If
        SetAttributes(xcell, arrAttributes)
    End Sub

    ''' <summary>Of the reported sub-questions only these passed, for a part mark between none and full.</summary>
    Private Shared Sub AssertPassedOnly(ByVal ParamArray arrPassed() As Integer)
        Assert.Equal(arrPassed, Reported().Where(Function(kv) kv.Value).Select(Function(kv) kv.Key).ToArray)
        Assert.InRange(objGlobalCandidate.Can_Part_Mark, 1, 99)
    End Sub

    <Fact>
    Public Sub WordPart_GradesTheDocumentFileAsTheCandidateSavesIt()
        Dim objPart As PartsBase = StartPart(New Part_123, 123)
        EditFile("international certificate.docx", "international certificate.docx", Sub(xroot) xroot.Element("p").Value = "Northwind Computing Diploma")
        objPart.CorrectPart(123)
        ' Only the title's text is done.
        AssertPassedOnly(1536)

        objPart = StartPart(New Part_123, 123)
        EditFile("international certificate.docx", "northwind computing diploma.docx",
            Sub(xroot)
                Dim arrParagraphs() As Xml.Linq.XElement = xroot.Elements("p").ToArray
                arrParagraphs(0).Value = "Northwind Computing Diploma"
                SetAttributes(arrParagraphs(0), "align=1", "font=Arial", "size=18", "bold=1", "italic=1")
                Dim strMoved As String = arrParagraphs(3).Value
                arrParagraphs(3).Value = arrParagraphs(2).Value
                arrParagraphs(2).Value = strMoved
            End Sub)
        objPart.CorrectPart(123)
        AssertGraded(100, 1536, 1543, True)
    End Sub

    <Fact>
    Public Sub ExcelPart_GradesTheWorkbookFileAsTheCandidateSavesIt()
        Dim objPart As PartsBase = StartPart(New Part_91, 91)
        IO.File.Move(IO.Path.Combine("C:", "EVVENIX", "Innovation Skills.xlsx"), IO.Path.Combine("C:", "EVVENIX", "planning and innovation skills.xlsx"))
        objPart.CorrectPart(91)
        ' Only saved under the new name.
        AssertPassedOnly(1144)

        objPart = StartPart(New Part_91, 91)
        EditFile("Innovation Skills.xlsx", "planning and innovation skills.xlsx",
            Sub(xroot)
                Dim xsheet As Xml.Linq.XElement = xroot.Element("sheet")
                SetCell(xsheet, "A1", "formula=training courses of 2009", "size=16", "bold=1")
                SetCell(xsheet, "E1", "formula=reviewed", "size=16", "bold=1")
                For intRow As Integer = 3 To 8
                    SetCell(xsheet, "D" & intRow, "formula==B" & intRow & "*C" & intRow, "format=[$JOD] #,##0.00")
                Next
                SetCell(xsheet, "A16", "formula=")
                SetCell(xsheet, "A9", "colorindex=23", "bold=1")
                SetCell(xsheet, "A10", "colorindex=23", "bold=1")
            End Sub)
        objPart.CorrectPart(91)
        AssertGraded(100, 1135, 1144, True)
    End Sub

    <Fact>
    Public Sub PowerPointPart_GradesThePresentationFileAsTheCandidateSavesIt()
        Dim objPart As PartsBase = StartPart(New Part_104, 104)
        EditFile("Northwind Language Services.pptx", "Northwind Language Services.pptx", Sub(xroot) xroot.Elements("slide")(1).SetAttributeValue("layout", 16))
        objPart.CorrectPart(104)
        ' Only the layout of slide 2 is done.
        AssertPassedOnly(1297)

        objPart = StartPart(New Part_104, 104)
        EditFile("Northwind Language Services.pptx", "action plan.pptx",
            Sub(xroot)
                Dim arrSlides() As Xml.Linq.XElement = xroot.Elements("slide").ToArray
                arrSlides(1).SetAttributeValue("layout", 16)
                arrSlides(1).Elements("shape").First(Function(x) x.Attribute("name").Value = "Rectangle 17").Value = "Northwind Language Services offers translation and interpreting services."
                SetAttributes(arrSlides(3).Element("shape"), "bold=-1", "italic=-1", "size=40")
                arrSlides(4).Remove()
            End Sub)
        objPart.CorrectPart(104)
        AssertGraded(100, 1297, 1303, True)

        ' Saved as the slide show, its first slide's box "Rectangle 17" made anew under another
        ' name: the presentation is still found by its name.
        objPart = StartPart(New Part_107, 107)
        EditFile("Nordelor Obvedor Intellectual Proprty.pptx", "intellectual property.ppsx", Sub(xroot) xroot.Element("slide").Elements("shape").First(Function(x) x.Attribute("name").Value = "Rectangle 17").SetAttributeValue("name", "TextBox 5"))
        objPart.CorrectPart(107)
        AssertPassedOnly(1330)
    End Sub

    <Fact>
    Public Sub AccessPart_GradesTheTablesAndRowsOfTheDatabase()
        StartPart(New Part_94, 94).CorrectPart(94)
        ' Without the table Semester Courses its fields (1175 to 1178) are reported failed too.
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

        ' The Arabic part, with a fifth field after the four asked for: the four are still graded.
        objPart = StartPart(New Part_27, 27)
        Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("create table [المواد المطروحة] ([رقم المادة] SHORT primary key, [اسم المادة] TEXT(55), [حقل المادة] MEMO, [تم التأكيد] YESNO, [ملاحظات] TEXT(20))", strProvider & strDBPath.Replace("\", "/")))
        objPart.CorrectPart(27)
        AssertPassedOnly(284, 285, 286, 287)
    End Sub

    <Fact>
    Public Sub AccessPart_GradesTheFieldsAskedForWhenTheTableHasMore()
        ' A fourth field after the three asked for: the three and the key are still graded.
        Dim objPart As PartsBase = StartPart(New Part_31, 31)
        Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("create table [الشركات الزميلة] ([رمز الشركة] SHORT primary key, [اسم الشركة] TEXT(55), [الدولة] TEXT(40), [الهاتف] TEXT(20))", strProvider & strDBPath.Replace("\", "/")))
        objPart.CorrectPart(31)
        AssertPassedOnly(332, 333, 334, 335)

        ' A fifth field after the four asked for.
        objPart = StartPart(New Part_34, 34)
        Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("create table [مستندات للترجمة] ([رقم المستند] SHORT primary key, [المستند] TEXT(44), [اسم المترجم] TEXT(33), [لغتان] YESNO, [ملاحظات] TEXT(20))", strProvider & strDBPath.Replace("\", "/")))
        objPart.CorrectPart(34)
        AssertPassedOnly(371, 373, 374, 375, 376, 377)

        objPart = StartPart(New Part_98, 98)
        Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("create table [Sister Companies] ([Company Code] SHORT primary key, [Company Name] TEXT(55), [Country] TEXT(50), [Phone] TEXT(20))", strProvider & strDBPath.Replace("\", "/")))
        objPart.CorrectPart(98)
        AssertPassedOnly(1223, 1224, 1225, 1226)
    End Sub

    <Fact>
    Public Sub AccessPart_FailsTheCopyOfATableWithAColumnRenamed()
        Dim objPart As PartsBase = StartPart(New Part_34, 34)
        For Each strSQL As String In {"create table [ترجمات حالية] ([رقم المستند] LONG primary key, [العنوان] TEXT(100), [البلد] TEXT(20))",
                                      "insert into [ترجمات حالية] select * from [ترجمة انجليزية]"}
            Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSQL, strProvider & strDBPath.Replace("\", "/")))
        Next
        objPart.CorrectPart(34)
        AssertPassedOnly(371)
    End Sub

    <Fact>
    Public Sub AccessPart_FailsEverySubQuestionWhenAnotherDatabaseIsOpen()
        ' The candidate opens a copy of the part's database instead of it.
        Dim objPart As PartsBase = StartPart(New Part_31, 31)
        IO.File.Copy(strDBPath, "C:\الشهادة الدولية\نسخة.accdb")
        objAccessApplication.OpenCurrentDatabase("C:\الشهادة الدولية\نسخة.accdb", False, "")
        objPart.CorrectPart(31)
        AssertGraded(0, 332, 342, False)

        ' Where the candidate opens the database, saving the copy opens it.
        objPart = StartPart(New Part_34, 34)
        IO.File.Copy(strDBPath, "C:\الشهادة الدولية\نسخة.accdb")
        objPart.CorrectPart(34)
        AssertGraded(0, 371, 381, False)

        objPart = StartPart(New Part_98, 98)
        IO.File.Copy(strDBPath, "C:\EVVENIX\Copy.accdb")
        objAccessApplication.OpenCurrentDatabase("C:\EVVENIX\Copy.accdb")
        objPart.CorrectPart(98)
        AssertGraded(0, 1223, 1233, False)
    End Sub

    <Fact>
    Public Sub AccessPart_GradesTheFormTheCandidateMakesAsAView()
        StartPart(New Part_98, 98).CorrectPart(98)
        Assert.False(Reported()(1233))

        Dim objPart As PartsBase = StartPart(New Part_98, 98)
        Assert.True(TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery("create view [Issued Certificates] as SELECT * FROM Certificates", strProvider & strDBPath.Replace("\", "/")))
        objPart.CorrectPart(98)
        Assert.True(Reported()(1233))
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
