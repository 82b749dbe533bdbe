' Grades an exam part in which the candidate works on two Excel workbooks in one Excel instance.
' StartPart opens the workbook whose path contains Employees.xlsx on its "employees" sheet, and
' only records the Purchases.xlsx path in strDBPath. CorrectPart resets the part mark and calls
' CheckOpen, which finds that second workbook among exactly two open ones and binds its
' "inventory" sheet. Five checks then each add a sub-question mark or report codes 1050 to 1056.
' The part mark, divided by the exam's part count, is then added to the candidate total.
Imports System.Data.OleDb
Imports TorvatecFile2

Public Class Part_85
    Inherits PartsBase
    ''' <summary>
    ''' Set only in CheckOpen's busy-call branch, and lets CorrectPart make one more CheckOpen
    ''' attempt.
    ''' </summary>
    Dim bolErr As Boolean = False
    Public Overrides Sub StartPart(intPartID As Integer)
        Dim DT As DataTable = intStartPartExcel(intPartID)
        For Each RT As DataRow In DT.Rows
            ' Paths are matched by substring, and rows matching neither name are ignored.
            If RT("tefl_filePath").ToString.Contains("Employees.xlsx") Then

                objWorkbookOne = objExcelApplication.Workbooks.Open(RT("tefl_filePath"))
                objWorkbookOneSheetOne = objWorkbookOne.Worksheets("employees")
                objWorkbookOne.Activate()
                objWorkbookOneSheetOne.Activate()
            ElseIf RT("tefl_filePath").ToString.Contains("Purchases.xlsx") Then
                ' This workbook is not opened here; CheckOpen compares this path with the FullName
                ' of each open workbook.
                strDBPath = RT("tefl_filePath")
            End If
        Next
        objExcelApplication.ActiveWindow.Activate()
    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        MyBase.CorrectPart(intPartID)
        ' Reset so that each correction starts from zero before the questions add their marks.
        objGlobalCandidate.Can_Part_Mark = 0
        If CheckOpen() Then
            Question1()
            Question2()
            Question3()
            Question4()
            Question5()
        Else
            ' A second attempt happens only after the busy error; otherwise every sub-question of
            ' the part is reported as unanswered.
            If bolErr = True Then
                If CheckOpen() Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                Else
                    ' 1050 to 1056 are the seven codes used across Question1 to Question5.
                    For i As Integer = 1050 To 1056
                        ReportQuestion(i)
                    Next
                End If
            Else
                For i As Integer = 1050 To 1056
                    ReportQuestion(i)
                Next

            End If

        End If
        ' For example, a part mark of 6 in an exam with 3 parts adds 2 to the total.
        objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

    End Sub

    Private Function CheckOpen() As Boolean
        Try
            ' Exactly two workbooks must be open, and the path comparison ignores case.
            If objExcelApplication.Workbooks.Count = 2 Then
                For i = 1 To objExcelApplication.Workbooks.Count
                    If objExcelApplication.Workbooks.Item(i).FullName.ToLower = LCase(strDBPath) Then
                        objWorkbookTow = objExcelApplication.Workbooks.Item(i)
                        Dim arrList As List(Of String) = GetWorkBookSheets(objWorkbookTow)
                        ' Cleared first so that a sheet from an earlier call is not graded. A
                        ' workbook without "inventory" still returns True, and each Question then
                        ' reports its codes because the sheet is Nothing.
                        objWorkbookTowSheetOne = Nothing
                        objWorkbookTowSheetTow = Nothing
                        If arrList.Contains("inventory") Then

                            objWorkbookTowSheetOne = objWorkbookTow.Worksheets("inventory")
                        End If
                        If objWorkbookTowSheetOne IsNot Nothing Then
                            objMainRange = objWorkbookTowSheetOne.Range("A1:E15")
                        End If

                        Return True
                    End If
                Next

                Return False
            Else
                Return False

            End If
        Catch ex As Exception
            ' Only these two COM error codes are matched. Any other error falls through to the
            ' rethrow.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                ' Shows message key 81 with the part number in place of "@@@", logs the exception,
                ' and returns False.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.Nothing), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen)
                bolErr = True
                ' The result of this retry is discarded, so this call ends with the function's
                ' default False, and CorrectPart decides whether to try again.
                CheckOpen()
            Else
                Throw ex
            End If

        End Try
    End Function

    Private Sub Question1()
        Try
            If objWorkbookTowSheetOne Is Nothing Then
                ReportQuestion(1050)
            Else
                ' Any exception while reading the cell falls to the Catch block and counts as a
                ' wrong answer.
                If Trim(objWorkbookTowSheetOne.Range("B1").Value) = "Salary Transfer" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1050))
                Else
                    ReportQuestion(1050)
                End If
            End If

        Catch ex As Exception
            ReportQuestion(1050)
        End Try
    End Sub

    Private Sub Question2()
        Try
            If objWorkbookTowSheetOne Is Nothing Then
                ReportQuestion(1051)
                ReportQuestion(1052)
            Else
                ' The text and the font colour of F3 are checked separately, so each can earn its
                ' own mark.
                If Trim(objWorkbookTowSheetOne.Range("F3").Value) = "deduction ratio" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1051))
                Else
                    ReportQuestion(1051)
                End If

                ' The colour is compared with one fixed numeric value.
                If objWorkbookTowSheetOne.Range("F3").Font.Color = 5287936.0 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1052))
                Else
                    ReportQuestion(1052)
                End If
            End If

        Catch ex As Exception
            ReportQuestion(1051)
            ReportQuestion(1052)
        End Try
    End Sub

    Private Sub Question3()
        Try
            If objWorkbookTowSheetOne Is Nothing Then
                ReportQuestion(1053)
            Else
                ' All five cells must match. Because And evaluates every operand, any cell that
                ' fails to read sends the whole check to Catch.
                If Trim(objWorkbookTowSheetOne.Range("F5").Value) = "2001" And
                    Trim(objWorkbookTowSheetOne.Range("F6").Value) = "2002" And
                    Trim(objWorkbookTowSheetOne.Range("F7").Value) = "2003" And
                    Trim(objWorkbookTowSheetOne.Range("F8").Value) = "2004" And
                    Trim(objWorkbookTowSheetOne.Range("F9").Value) = "2005" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1053))
                Else
                    ReportQuestion(1053)
                End If

            End If

        Catch ex As Exception
            ReportQuestion(1053)
        End Try
    End Sub

    Private Sub Question4()
        Try
            If objWorkbookTowSheetOne Is Nothing Then
                ReportQuestion(1054)
                ReportQuestion(1055)
            Else
                If Trim(objWorkbookTowSheetOne.Range("A10").Value) = "Karim Nasser" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1054))
                Else
                    ReportQuestion(1054)
                End If

                ' The amount is accepted as text with either one or two decimal places.
                If Trim(objWorkbookTowSheetOne.Range("D10").Value) = "56789.40" Or
                    Trim(objWorkbookTowSheetOne.Range("D10").Value) = "56789.4" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1055))
                Else
                    ReportQuestion(1055)
                End If

            End If

        Catch ex As Exception
            ReportQuestion(1054)
            ReportQuestion(1055)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' Passes only when the Employees workbook now carries the name retired.xlsx and that
            ' file exists in strEnglishFolderPath.
            If objWorkbookOne.Name.ToLower = "retired.xlsx" And FileExists(strEnglishFolderPath & "\retired.xlsx") Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1056))
            Else
                ReportQuestion(1056)
            End If
        Catch ex As Exception
            ReportQuestion(1056)
        End Try
    End Sub

End Class
