''' <summary>
''' Grades an exam part in which the candidate edits an Excel workbook. StartPart opens the matching
''' workbook and its named sheet. CorrectPart resets the part mark, has CheckOpen rebind the shared
''' workbook and sheet fields to whatever Excel has open, and then runs Question1 through Question5
''' in order. Each question adds the mark for a passing sub-question or reports it as failed, across
''' IDs 244 to 253. The part mark is then folded into the candidate's overall mark. bolErr carries a
''' busy-Excel condition from CheckOpen back to CorrectPart so it can check a second time.
''' </summary>
Public Class Part_24
    Inherits PartsBase

    Private bolErr As Boolean = False

    Public Overrides Sub StartPart(intPartID As Integer)
        ' Each row returned for the part is scanned, and only those whose path contains the
        ' workbook name are opened. If several rows match, the last one opened is left in the
        ' shared fields.
        Dim dtbAllDocuments As DataTable = GlobalMethods.IntStartPartExcel(intPartID)

        For Each drwRow As DataRow In dtbAllDocuments.Rows
            'Open Arabic Documents
            If (CStr(drwRow("tefl_filePath")).Contains("مهارات الابداع.xlsx")) Then
                objWorkbookOne = objExcelApplication.Workbooks.Open(drwRow("tefl_filePath"))
                objWorkbookOneSheetOne = objWorkbookOne.Worksheets("دورات الكمبيوتر")
                objWorkbookOne.Activate()
                objWorkbookOneSheetOne.Activate()
            End If
        Next

        objExcelApplication.ActiveWindow.Activate()
    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        MyBase.CorrectPart(intPartID)

        ' The question routines only ever add to Can_Part_Mark, so it must be cleared first or
        ' marks from an earlier grading would carry over.
        objGlobalCandidate.Can_Part_Mark = 0
        If (CheckOpen()) Then
            Question1()
            Question2()
            Question3()
            Question4()

            Question5()
        Else
            ' bolErr is set only by CheckOpen's busy-Excel branch, which makes CheckOpen return
            ' False. Because of this, a second CheckOpen is attempted here before the candidate is
            ' failed.
            If (bolErr) Then
                If (CheckOpen()) Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()

                    Question5()
                Else
                    ' When the workbook cannot be examined, every sub-question of this part, 244
                    ' through 253, is reported as failed with no marks.
                    For i = 244 To 253
                        ReportQuestion(i)
                    Next
                End If
            Else
                For i = 244 To 253
                    ReportQuestion(i)
                Next
            End If
        End If

        ' The part contributes an equal share to the exam mark. For example, a part mark of 10 in
        ' a 5-part exam adds 2.
        objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)
    End Sub

    Private Function CheckOpen() As Boolean
        Try
            ' Grading requires exactly one open workbook. With none open, or with extra workbooks
            ' open, the result is False.
            If (objExcelApplication.Workbooks.Count = 1) Then
                objWorkbookOne = objExcelApplication.Workbooks.Item(1)
                Dim NameArray As List(Of String) = GetWorkBookSheets(objWorkbookOne)
                objWorkbookOneSheetOne = Nothing
                ' Checking the sheet names first avoids an exception for a missing sheet. The
                ' sheet field stays Nothing, and each question then reports its own IDs as failed.
                If (NameArray.Contains("دورات الكمبيوتر")) Then
                    objWorkbookOneSheetOne = objWorkbookOne.Worksheets("دورات الكمبيوتر")
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' The error is matched on its COM error code. Losing the RPC server means Excel is no
            ' longer reachable.
            If (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA) Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001) Then
                ' For this error code, bolErr is set and the check is retried, but the retry's
                ' result is not returned, so this call yields False.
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
            If (objWorkbookOneSheetOne Is Nothing) Then
                For i = 244 To 247
                    ReportQuestion(i)
                Next
            Else
                ' Both cell texts are trimmed, so surrounding spaces typed by the candidate do not
                ' cost the mark.
                If (Trim(objWorkbookOneSheetOne.Range("A1").Value) = "الدورات التدريبية لعام 2009") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(244))
                Else
                    ReportQuestion(244)
                End If
                If (Trim(objWorkbookOneSheetOne.Range("E1").Value) = "تم التدقيق") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(245))
                Else
                    ReportQuestion(245)
                End If
                ' A1 needs size 16 and bold together. The non-short-circuit And reads both
                ' properties, so a COM failure on either one drops into the Catch.
                If (objWorkbookOneSheetOne.Range("A1").Font.Size = 16 And objWorkbookOneSheetOne.Range("A1").Font.Bold = True) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(246))
                Else
                    ReportQuestion(246)
                End If

                If (objWorkbookOneSheetOne.Range("E1").Font.Size = 16 And objWorkbookOneSheetOne.Range("E1").Font.Bold = True) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(247))
                Else
                    ReportQuestion(247)
                End If
            End If
        Catch ex As Exception
            ' Any exception while reading the sheet fails all four sub-questions of this question,
            ' including ones that were already awarded in this call.
            For i = 244 To 247
                ReportQuestion(i)
            Next
        End Try
    End Sub

    Private Sub Question2()
        Try
            If (objWorkbookOneSheetOne Is Nothing) Then
                ReportQuestion(248)
                ReportQuestion(249)
            Else
                Dim formula As String
                Dim bolChk As Boolean = False
                Dim bolAll As Boolean = True
                Dim FormatSumber As Integer = 0
                ' Rows 3 to 8 of column D must each multiply B by C in either order, with spaces
                ' ignored. For row 5, "=B5*C5" and "= C5 * B5" both pass. One wrong row fails the
                ' whole sub-question.
                For i = 3 To 8
                    formula = objWorkbookOneSheetOne.Range("D" & i).Formula
                    formula = formula.Replace(" ", "")
                    bolChk = (formula = "=B" & i & "*C" & i) Or (formula = "=C" & i & "*B" & i)
                    If (bolChk = False) Then
                        bolAll = False
                    End If
                Next
                If (bolAll = True) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(248))
                Else
                    ReportQuestion(248)
                End If

                Dim FormatName As String
                For i = 3 To 8
                    FormatName = objWorkbookOneSheetOne.Range("D" & i).NumberFormat
                    ' A row's format counts if it is the exact Arabic currency format, if it
                    ' contains the Arabic currency text anywhere, or if it is the JOD format.
                    If (FormatName = "[$د.ا." & ChrW(&H200F) & "-2C01] #,##0.00_-" Or InStr(FormatName, "د.ا") > 0 Or FormatName = "[$JOD] #,##0.00") Then
                        FormatSumber += 1
                    End If
                Next
                ' All six cells, D3 through D8, must match for the mark. For example, five
                ' matching rows give FormatSumber = 5, and sub-question 249 is reported as failed.
                If (FormatSumber = 6) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(249))
                Else
                    ReportQuestion(249)
                End If
            End If
        Catch ex As Exception
            ReportQuestion(248)
            ReportQuestion(249)
        End Try
    End Sub

    Private Sub Question3()
        Try
            If (objWorkbookOneSheetOne Is Nothing) Then
                ReportQuestion(250)
            Else
                ' The mark is awarded only when A16 is blank after trimming.
                If (Trim(objWorkbookOneSheetOne.Range("A16").Value) = "") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(250))
                Else
                    ReportQuestion(250)
                End If
            End If
        Catch ex As Exception
            ReportQuestion(250)
        End Try
    End Sub

    Private Sub Question4()
        Try
            If (objWorkbookOneSheetOne Is Nothing) Then
                ReportQuestion(251)
                ReportQuestion(252)
            Else
                ' A9 and A10 must both have font ColorIndex 23 for sub-question 251. Bold is
                ' checked separately below for 252, so either mark can be earned without the
                ' other.
                Dim Result As Boolean = (objWorkbookOneSheetOne.Range("A9").Font.ColorIndex = 23 And objWorkbookOneSheetOne.Range("A10").Font.ColorIndex = 23)
                If (Result) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(251))
                Else
                    ReportQuestion(251)
                End If

                Result = (objWorkbookOneSheetOne.Range("A9").Font.Bold = True And objWorkbookOneSheetOne.Range("A10").Font.Bold = True)
                If (Result) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(252))
                Else
                    ReportQuestion(252)
                End If
            End If
        Catch ex As Exception
            ReportQuestion(251)
            ReportQuestion(252)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' Two conditions must both hold: the open workbook's lower-cased name must equal the
            ' new file name, and a file with that name must exist in the Arabic folder. Together
            ' they confirm the candidate saved the workbook under the new name there.
            If (objWorkbookOne.Name.ToLower = "مهارات الابداع والتخطيط.xlsx" And FileExists(strArabicFolderPath & "\" & "مهارات الابداع والتخطيط.xlsx")) Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(253))
            Else
                ReportQuestion(253)
            End If
        Catch ex As Exception
            ReportQuestion(253)
        End Try
    End Sub
End Class
