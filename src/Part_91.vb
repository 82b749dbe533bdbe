''' <summary>
''' Grades an Excel exam part based on a sheet named "computer courses". StartPart opens the part's
''' workbook file and activates that sheet. CorrectPart then uses CheckOpen to re-acquire the single
''' open workbook and its sheet into the shared objWorkbookOne and objWorkbookOneSheetOne fields,
''' which the five question checks read. Each check adds a sub-question mark or reports it failed.
''' If the workbook cannot be used, all ten sub-questions, 1135 to 1144, are reported failed, and
''' the part's mark is then added to the total as one share among the exam's parts.
''' </summary>
Public Class Part_91
    Inherits PartsBase
    ''' <summary>
    ''' CheckOpen sets this flag when Excel rejects a call with the second handled error code.
    ''' CorrectPart clears it before every correction and reads it to decide on one retry.
    ''' </summary>
    Private bolErr As Boolean = False
#Region " Start Part "
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim dtb_FileParts As DataTable = IntStartPartExcel(intPartID)
        Dim drw_FilePart As DataRow
        For Each drw_FilePart In dtb_FileParts.Rows
            ' Only a row whose path contains this file name is opened; if several rows match, the
            ' last one opened is left in the shared fields.
            If CStr(drw_FilePart.Item("tefl_filePath")).Contains("Innovation Skills.xlsx") Then
                objWorkbookOne = objExcelApplication.Workbooks.Open(drw_FilePart.Item("tefl_filePath"))
                objWorkbookOneSheetOne = objWorkbookOne.Worksheets("computer courses")
                objWorkbookOne.Activate()
                objWorkbookOneSheetOne.Activate()
            End If
        Next
        objExcelApplication.ActiveWindow.Activate()
    End Sub
#End Region
#Region " Correct Exam Part "
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)
        objGlobalCandidate.Can_Part_Mark = 0
        bolErr = False
        Dim intQuestionID As Integer
        ' CheckOpen fails when zero or several workbooks are open, or when a handled COM error
        ' occurs. Only the second handled error code sets bolErr, which earns one more attempt
        ' before every sub-question is reported failed.
        If CheckOpen() = True Then
            Question1()
            Question2()
            Question3()
            Question4()
            Question5()
        Else
            If bolErr = True Then
                If CheckOpen() = True Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                Else
                    ' These ten IDs are exactly the sub-questions that the five checks award, so
                    ' an unusable workbook scores zero for the part.
                    For intQuestionID = 1135 To 1144
                        ReportQuestion(intQuestionID, False)
                    Next
                End If
            Else
                For intQuestionID = 1135 To 1144
                    ReportQuestion(intQuestionID, False)
                Next
            End If
        End If
        objGlobalCandidate.Can_Mark = objGlobalCandidate.Can_Mark + (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)
    End Sub
#End Region
#Region " Check Open "
    Private Function CheckOpen() As Boolean
        Try
            ' Exactly one open workbook is required, and it is taken by position rather than by
            ' name.
            If objExcelApplication.Workbooks.Count = 1 Then
                objWorkbookOne = objExcelApplication.Workbooks.Item(1)
                Dim arrSheetsName As List(Of String) = GetWorkBookSheets(objWorkbookOne)
                ' The sheet field is cleared first, so a missing sheet leaves it Nothing, which
                ' each question treats as a failure. The function still returns True in that case.
                objWorkbookOneSheetOne = Nothing
                If arrSheetsName.Contains("computer courses") Then
                    objWorkbookOneSheetOne = objWorkbookOne.Worksheets("computer courses")
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' COM errors are told apart by their error code. Any other exception is rethrown.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' For the first handled error code, the candidate is shown a message with the part
                ' number filled in, the error is logged, and no retry is made.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' The result of this retry is not returned, so this path ends with the function's
                ' default of False. CorrectPart then sees bolErr set and calls CheckOpen once
                ' more.
                CheckOpen()
            Else
                Throw ex
            End If
        End Try
    End Function
#End Region
#Region " Question 1 "
    Private Sub Question1()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                Dim intQuestionID As Integer
                For intQuestionID = 1135 To 1138
                    ReportQuestion(intQuestionID, False)
                Next
                Exit Sub
            End If
            If Trim(objWorkbookOneSheetOne.Range("A1").Value) = "training courses of 2009" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1135))
            Else
                ReportQuestion(1135, False)
            End If
            If Trim(objWorkbookOneSheetOne.Range("E1").Value) = "reviewed" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1136))
            Else
                ReportQuestion(1136, False)
            End If
            ' VB's And evaluates both sides, so size and bold are both read; the mark needs size
            ' 16 and bold together.
            If objWorkbookOneSheetOne.Range("A1").Font.Size = 16 And objWorkbookOneSheetOne.Range("A1").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1137))
            Else
                ReportQuestion(1137, False)
            End If
            If objWorkbookOneSheetOne.Range("E1").Font.Size = 16 And objWorkbookOneSheetOne.Range("E1").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1138))
            Else
                ReportQuestion(1138, False)
            End If
        Catch ex As Exception
            Dim intQuestionID As Integer
            For intQuestionID = 1135 To 1138
                ReportQuestion(intQuestionID, False)
            Next
        End Try
    End Sub
#End Region
#Region " Question 2 "
    Private Sub Question2()
        Try
            Dim intR As Integer
            Dim intrCells As Integer
            Dim strFormula As String
            Dim strFormat As String
            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1139, False)
                ReportQuestion(1140, False)
                Exit Sub
            End If
            Dim bolTrue As Boolean = False
            Dim bolAns As Boolean = True
            intrCells = 0
            ' Rows 3 to 8 must each hold a product in column D. After spaces are stripped, row 5
            ' for example accepts =B5*C5 or =C5*B5, and one wrong row fails 1139.
            For intR = 3 To 8
                strFormula = CStr(objWorkbookOneSheetOne.Range("D" & intR).Formula)
                strFormula = strFormula.Replace(" ", "")
                bolTrue = (strFormula = "=B" & intR & "*C" & intR) Or (strFormula = "=C" & intR & "*B" & intR)
                If bolTrue = False Then bolAns = False
            Next
            If bolAns = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1139))
            Else
                ReportQuestion(1139, False)
            End If
            For intR = 3 To 8
                strFormat = CStr(objWorkbookOneSheetOne.Range("D" & intR).NumberFormat)
                ' A format counts when it contains JOD anywhere, which also covers both exact
                ' formats listed; all six rows must count for 1140 to be awarded.
                If strFormat = "[$JOD] #,##0.00_-" Or InStr(strFormat, "JOD") > 0 Or strFormat = "[$JOD] #,##0.00" Then
                    intrCells = intrCells + 1
                End If
            Next
            If intrCells = 6 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1140))
            Else
                ReportQuestion(1140, False)
            End If
        Catch ex As Exception
            ReportQuestion(1139, False)
            ReportQuestion(1140, False)
        End Try
    End Sub
#End Region
#Region " Question 3 "
    Private Sub Question3()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1141, False)
                Exit Sub
            End If
            ' A16 must be blank after trimming for 1141 to be awarded.
            If Trim(objWorkbookOneSheetOne.Range("A16").Value) = "" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1141))
            Else
                ReportQuestion(1141, False)
            End If
        Catch ex As Exception
            ReportQuestion(1141, False)
        End Try
    End Sub
#End Region
#Region " Question 4 "
    Private Sub Question4()
        Try
            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1142, False)
                ReportQuestion(1143, False)
                Exit Sub
            End If
            Dim bolAnsTemp As Boolean
            ' Both A9 and A10 need font color index 23 for 1142, and both must be bold for 1143;
            ' the two are marked separately.
            Dim bolAns As Boolean = _
            objWorkbookOneSheetOne.Range("A9").Font.ColorIndex = 23 And _
            objWorkbookOneSheetOne.Range("A10").Font.ColorIndex = 23
            If bolAns = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1142))
            Else
                ReportQuestion(1142, False)
            End If
            bolAnsTemp = objWorkbookOneSheetOne.Range("A9").Font.Bold = True And _
            objWorkbookOneSheetOne.Range("A10").Font.Bold = True
            If bolAnsTemp = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1143))
            Else
                ReportQuestion(1143, False)

            End If
        Catch ex As Exception
            ReportQuestion(1142, False)
            ReportQuestion(1143, False)
        End Try
    End Sub
#End Region
#Region " Question 5 "
    Private Sub Question5()
        Try
            ' The open workbook must have exactly this name in lower case, and a file of that name
            ' must exist in the English folder. This check reads objWorkbookOne directly, so it
            ' still runs when the sheet is missing.
            If objWorkbookOne.Name.ToLower = "planning and innovation skills.xlsx" And FileExists(strEnglishFolderPath & "\planning and innovation skills.xlsx") = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1144))
            Else
                ReportQuestion(1144, False)
            End If
        Catch ex As Exception
            ReportQuestion(1144, False)
        End Try
    End Sub
#End Region


End Class
