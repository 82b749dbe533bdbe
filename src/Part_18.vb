''' <summary>
''' Grades one exam part by inspecting Excel workbooks. StartPart records the path of the workbook
''' to grade and opens a second workbook. CorrectPart then finds the graded workbook among those
''' open in Excel and checks its cells, a font colour and a file name. Each check either adds its
''' sub-question mark to Can_Part_Mark through GetSubQuestionMark or reports sub-questions 159 to
''' 165 as wrong. The workbook and sheet fields are shared state: StartPart and CheckOpen set them,
''' and the Question methods read them.
''' </summary>
Public Class Part_18
    Inherits PartsBase

    ''' <summary>
    ''' Set when Excel rejected a call during CheckOpen, so that CorrectPart tries the workbook
    ''' lookup once more.
    ''' </summary>
    Private bolErr As Boolean = False

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim tblStartPart As DataTable = IntStartPartExcel(intPartID)

        ' Only the path of the graded workbook is kept, and it is not opened here. CheckOpen later
        ' matches that path against the open workbooks. The other file is opened now so that
        ' Question5 can read its name later.
        For Each drStartPart As DataRow In tblStartPart.Rows
            If CStr(drStartPart("tefl_filePath")).Contains("المشتريات.xlsx") Then
                strDBPath = drStartPart("tefl_filePath")
            ElseIf CStr(drStartPart("tefl_filePath")).Contains("الموظفين.xlsx") Then
                objWorkbookTow = objExcelApplication.Workbooks.Open(drStartPart("tefl_filePath"))
                objWorkbookTowSheetOne = objWorkbookTow.Worksheets("الموظفين")
            End If
        Next
        objExcelApplication.ActiveWindow.Activate()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        ' The base call loads this part's sub-question rows, which GetSubQuestionMark and
        ' ReportQuestion look up. It must therefore run before any Question method.
        MyBase.CorrectPart(intPartID)

        ' Reset so that each grading run sums only this part's sub-question marks.
        objGlobalCandidate.Can_Part_Mark = 0

        If CheckOpen() Then
            Question1()
            Question2()
            Question3()
            Question4()
            Question5()
        ElseIf bolErr = True Then
            If CheckOpen() Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            Else
                For i As Integer = 159 To 165
                    MyBase.ReportQuestion(i, False)
                Next
            End If
        Else
            ' All seven sub-questions, 159 through 165, are reported wrong when the graded
            ' workbook is not open.
            For i As Integer = 159 To 165
                MyBase.ReportQuestion(i, False)
            Next

        End If
        ' The part mark is averaged over the exam's parts. For example, 10 marks with 5 parts adds
        ' 2 to Can_Mark.
        objGlobalCandidate.Can_Mark += ((objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO))
    End Sub
    Private Function CheckOpen() As Boolean
        Try
            ' Excel's Workbooks collection is indexed from 1. Paths are compared in lower case, so
            ' a difference in letter case still matches.
            If objExcelApplication.Workbooks.Count > 0 Then
                For i As Object = 1 To objExcelApplication.Workbooks.Count
                    If objExcelApplication.Workbooks.Item(i).FullName.ToLower = LCase(strDBPath) Then
                        objWorkbookOne = objExcelApplication.Workbooks.Item(i)

                        Dim getSheets As List(Of String) = GetWorkBookSheets(objWorkbookOne)

                        ' Cleared first so that a sheet found in an earlier call cannot survive
                        ' when the workbook no longer has it. The Question methods treat Nothing
                        ' as a failed answer.
                        objWorkbookOneSheetOne = Nothing
                        objWorkbookOneSheetTow = Nothing

                        If getSheets.Contains("المخزون") Then
                            objWorkbookOneSheetOne = objWorkbookOne.Worksheets("المخزون")
                        End If


                        If objWorkbookOneSheetOne IsNot Nothing Then
                            objMainRange = objWorkbookOneSheetOne.Range("A1:E15")
                        End If


                        ' True means only that the workbook is open. A missing sheet still yields
                        ' True and is handled by each question.
                        Return True
                    End If
                Next
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                CheckOpen()
            Else
                Throw ex
            End If

        End Try
    End Function
    Private Sub Question1()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                MyBase.ReportQuestion(159, False)
                Exit Sub
            End If
            ' Cell values are trimmed and compared as strings, so surrounding spaces are ignored.
            ' CType to Integer rounds a fractional mark to the nearest even number on a tie, so
            ' 2.5 becomes 2.
            If Trim(objWorkbookOneSheetOne.Range("B1").Value) = "تحويل الرواتب" Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(159), Integer)
            Else
                MyBase.ReportQuestion(159, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(159, False)
        End Try
    End Sub
    Private Sub Question2()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                MyBase.ReportQuestion(160, False)
                MyBase.ReportQuestion(161, False)
                Exit Sub
            End If
            If Trim(objWorkbookOneSheetOne.Range("F3").Value) = "نسبة الاقتطاع" Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(160), Integer)
            Else
                MyBase.ReportQuestion(160, False)
            End If
            ' Compares the font colour of F3 with a fixed Excel colour value, independently of
            ' whether the text in F3 was right.
            If objWorkbookOneSheetOne.Range("F3").Font.Color = 5287936.0 Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(161), Integer)
            Else
                MyBase.ReportQuestion(161, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(160, False)
            MyBase.ReportQuestion(161, False)
        End Try
    End Sub
    Private Sub Question3()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                MyBase.ReportQuestion(162, False)
                Exit Sub
            End If
            ' All five cells F5 to F9 must match for the single mark. And evaluates every cell,
            ' and an error reading any of them fails the sub-question in the Catch.
            If Trim(objWorkbookOneSheetOne.Range("F5").Value) = "2001" And Trim(objWorkbookOneSheetOne.Range("F6").Value) = "2002" And Trim(objWorkbookOneSheetOne.Range("F7").Value) = "2003" And Trim(objWorkbookOneSheetOne.Range("F8").Value) = "2004" And Trim(objWorkbookOneSheetOne.Range("F9").Value) = "2005" Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(162), Integer)
            Else
                MyBase.ReportQuestion(162, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(162, False)
        End Try
    End Sub
    Private Sub Question4()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                MyBase.ReportQuestion(163, False)
                MyBase.ReportQuestion(164, False)
                Exit Sub
            End If
            If Trim(objWorkbookOneSheetOne.Range("A10").Value) = "محمد علي" Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(163), Integer)
            Else
                MyBase.ReportQuestion(163, False)
            End If
            ' Both forms are accepted. A numeric cell holding 56789.4 converts to "56789.4", while
            ' text typed with a trailing zero reads "56789.40".
            If Trim(objWorkbookOneSheetOne.Range("D10").Value) = "56789.40" Or Trim(objWorkbookOneSheetOne.Range("D10").Value) = "56789.4" Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(164), Integer)
            Else
                MyBase.ReportQuestion(164, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(163, False)
            MyBase.ReportQuestion(164, False)
        End Try
    End Sub
    Private Sub Question5()
        Try
            ' Passes only when the workbook opened in StartPart now has the expected name and a
            ' file of that name exists in strArabicFolderPath. If that workbook was never opened,
            ' the exception reports the sub-question wrong.
            If objWorkbookTow.Name.ToLower = "المتقاعدين.xlsx" And FileExists(strArabicFolderPath & "\المتقاعدين.xlsx") Then
                objGlobalCandidate.Can_Part_Mark += CType(MyBase.GetSubQuestionMark(165), Integer)
            Else
                MyBase.ReportQuestion(165, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(165, False)
        End Try
    End Sub
End Class
