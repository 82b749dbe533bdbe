' Marks one spreadsheet part of an exam by reading a candidate's workbook through Excel
' automation. StartPart finds the question row whose file path names the expected workbook, opens
' it, binds three of its worksheets into shared module variables and stores the path in
' mdlVariables.strDBPath. CorrectPart later uses that path in CheckOpen to find the workbook among
' those open and rebind the worksheets. It then runs five question checks, each of which adds a
' sub-question mark to the candidate's part mark or reports the sub-question. StartPart must
' therefore run before CorrectPart, and the part mark is folded into the overall mark only at the
' end of CorrectPart.
Imports AgcaFile2

Public Class Part_21
    Inherits PartsBase

    ''' <summary>
    ''' Set when Excel rejects a call during CheckOpen, which makes CorrectPart try CheckOpen once
    ''' more instead of failing at once. Nothing in this class clears it, so it stays True for the
    ''' life of the instance.
    ''' </summary>
    Private bolErr As Boolean = False

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        ' Each row describes one question file, and tefl_filePath is the only column read here.
        Dim dtbQuestions As DataTable = GlobalMethods.IntStartPartExcel(intPartID)


        For Each drwQuestion As DataRow In dtbQuestions.Rows
            ' The match is a substring test on the path. If several rows match, each one is opened
            ' and the last one's path and sheets are left in the shared variables. If none match,
            ' the shared variables keep whatever they held before.
            If CStr(drwQuestion("tefl_filePath")).Contains("المخازن.xlsx") Then
                mdlVariables.strDBPath = CStr(drwQuestion("tefl_filePath"))
                mdlVariables.objWorkbookOne = mdlVariables.objExcelApplication.Workbooks.Open(drwQuestion("tefl_filePath"))
                ' Looking up a sheet by name in the Worksheets collection raises an error when the
                ' workbook lacks that sheet. A renamed sheet stops StartPart here instead of
                ' leaving Nothing, as CheckOpen would.
                mdlVariables.objWorkbookOneSheetOne = mdlVariables.objWorkbookOne.Worksheets("المخازن")
                mdlVariables.objWorkbookOneSheetTow = mdlVariables.objWorkbookOne.Worksheets("اللوازم")
                mdlVariables.objWorkbookOneSheetThree = mdlVariables.objWorkbookOne.Worksheets("بيانات")
                mdlVariables.objWorkbookOne.Activate()
                mdlVariables.objWorkbookOneSheetOne.Activate()
            End If

        Next

        ' Runs after the loop, whether or not a workbook was opened.
        mdlVariables.objExcelApplication.ActiveWindow.Activate()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)
        ' The reset comes after the base call so each correction starts from zero, since the
        ' Question methods only ever add to it.
        GlobalDeclarations.objGlobalCandidate.Can_Part_Mark = 0
        ' CheckOpen also refreshes the worksheet variables that every Question method reads, so it
        ' must succeed before they run.
        If CheckOpen() = True Then
            Question1()
            Question2()
            Question3()
            Question4()
            Question5()
        ElseIf bolErr = True Then
            ' This second attempt happens only after a rejected call. If it fails too, every
            ' sub-question is reported as failed and the part mark stays 0.
            If CheckOpen() = True Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            Else
                For intCounter As Integer = 198 To 212
                    Me.ReportQuestion(intCounter)
                Next
            End If
        Else
            ' Reached when no open workbook matches strDBPath and no call was rejected. IDs 198 to
            ' 212 are exactly the fifteen sub-questions the five Question methods check.
            For intCounter As Integer = 198 To 212
                Me.ReportQuestion(intCounter)
            Next
        End If
        ' Each part contributes an equal share: for example, a part mark of 12 in an exam with 6
        ' parts adds 12 / 6 = 2 to Can_Mark.
        GlobalDeclarations.objGlobalCandidate.Can_Mark += GlobalDeclarations.objGlobalCandidate.Can_Part_Mark / GlobalDeclarations.objGlobalExam.EXAM_PARTS_NO
    End Sub

    ''' <summary>
    ''' Returns True only when a workbook whose full path equals strDBPath, ignoring case, is open
    ''' in the shared Excel instance. On a match it rebinds objWorkbookOne and the three sheet
    ''' variables from that workbook.
    ''' </summary>
    Private Function CheckOpen() As Boolean
        Try
            'Checking Open Workbook
            If mdlVariables.objExcelApplication.Workbooks.Count > 0 Then
                Dim Counter
                For Counter = 1 To mdlVariables.objExcelApplication.Workbooks.Count
                    ' Both sides are lowered, so a path that differs only in letter case still
                    ' matches.
                    If mdlVariables.objExcelApplication.Workbooks.Item(Counter).FullName.ToLower = LCase((mdlVariables.strDBPath)) Then
                        mdlVariables.objWorkbookOne = mdlVariables.objExcelApplication.Workbooks.Item(Counter)


                        Dim myWorkSheets As List(Of String)
                        myWorkSheets = mdlFunctions.GetWorkBookSheets(mdlVariables.objWorkbookOne)

                        ' All three sheets are cleared first so that a sheet missing from the
                        ' workbook leaves Nothing instead of a reference from an earlier open. The
                        ' Question methods test for Nothing and report their sub-questions as
                        ' failed.
                        mdlVariables.objWorkbookOneSheetOne = Nothing

                        mdlVariables.objWorkbookOneSheetTow = Nothing
                        mdlVariables.objWorkbookOneSheetThree = Nothing


                        If myWorkSheets.Contains("المخازن") = True Then
                            mdlVariables.objWorkbookOneSheetOne = mdlVariables.objWorkbookOne.Worksheets("المخازن")
                        End If


                        If myWorkSheets.Contains("اللوازم") = True Then
                            mdlVariables.objWorkbookOneSheetTow = mdlVariables.objWorkbookOne.Worksheets("اللوازم")
                        End If

                        If myWorkSheets.Contains("بيانات") = True Then
                            mdlVariables.objWorkbookOneSheetThree = mdlVariables.objWorkbookOne.Worksheets("بيانات")
                        End If

                        Return True
                    End If
                Next
                ' No open workbook has the stored path, for example after the candidate closed it
                ' or saved it under another name.
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            ' Only these two COM error codes are handled here. Any other exception reaches the
            ' rethrow below.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' Key 81's text has an @@@ placeholder, which is replaced with the current part
                ' number before the warning is shown. The error is logged and the workbook is
                ' treated as not open.
                EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(GlobalDeclarations.intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                GlobalDeclarations.objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' The nested call's result is discarded and execution leaves the function with the
                ' default False, so the caller sees a failure. CorrectPart's own retry, driven by
                ' bolErr, is what re-checks the workbook.
                CheckOpen()
            Else
                Throw ex
            End If
        End Try
    End Function

    Private Sub Question1()
        Try
            ' Both sub-questions of this group read sheet one, so a missing sheet fails both
            ' without touching Excel.
            If mdlVariables.objWorkbookOneSheetOne Is Nothing Then
                Me.ReportQuestion(198)
                Me.ReportQuestion(199)
                Exit Sub
            End If


            ' The cell text is trimmed before the exact comparison, so surrounding spaces are
            ' forgiven, but any other difference in the label fails 198.
            If Trim(mdlVariables.objWorkbookOneSheetOne.Range("B1").Value) = "المكتب الإقليمي" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(198))
            Else
                Me.ReportQuestion(198)
            End If


            ' If only part of the cell's text is italic, Excel returns a null instead of True, so
            ' the check fails.
            If mdlVariables.objWorkbookOneSheetOne.Range("B1").Font.Italic = True Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(199))
            Else
                Me.ReportQuestion(199)
            End If

        Catch ex As Exception
            ' Any Excel or conversion error while reading the cells reports both sub-questions of
            ' the group.
            Me.ReportQuestion(198)
            Me.ReportQuestion(199)
        End Try
    End Sub

    Private Sub Question2()
        Try
            If mdlVariables.objWorkbookOneSheetOne Is Nothing Then
                Me.ReportQuestion(200)
                Me.ReportQuestion(201)
                Exit Sub
            End If


            ' Sub-question 200 needs A19 to keep its text, A21 to hold the text expected there and
            ' A20 to hold anything else. That rewards a row inserted at 20 whatever was typed in
            ' it. And does not short-circuit, so all three cells are read even after one fails.
            If Trim(mdlVariables.objWorkbookOneSheetOne.Range("A19").Value) = "الأسعار حتى 2009/01/01" And Trim(mdlVariables.objWorkbookOneSheetOne.Range("A20").Value) <> "جميع الأسعار متوفرة" And Trim(mdlVariables.objWorkbookOneSheetOne.Range("A21").Value) = "جميع الأسعار متوفرة" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(200))
            Else
                Me.ReportQuestion(200)
            End If

            ' This is the stricter form, where A20 must hold exactly the expected new text, so a
            ' correct answer earns both 200 and 201.
            If Trim(mdlVariables.objWorkbookOneSheetOne.Range("A19").Value) = "الأسعار حتى 2009/01/01" And Trim(mdlVariables.objWorkbookOneSheetOne.Range("A20").Value) = "الأسعار الجديدة" And Trim(mdlVariables.objWorkbookOneSheetOne.Range("A21").Value) = "جميع الأسعار متوفرة" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(201))
            Else
                Me.ReportQuestion(201)
            End If

        Catch ex As Exception
            Me.ReportQuestion(200)
            Me.ReportQuestion(201)
        End Try
    End Sub
    Private Sub Question3()
        Try
            If mdlVariables.objWorkbookOneSheetOne Is Nothing Then
                Me.ReportQuestion(202)
                Me.ReportQuestion(203)
                Exit Sub
            End If


            ' Row 12 of sheet one is the totals row, which Question4 and Question5 also check in
            ' columns C to E.
            If Trim(mdlVariables.objWorkbookOneSheetOne.Range("A12").Value) = "المجموع الكلي" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(202))
            Else
                Me.ReportQuestion(202)
            End If


            If mdlVariables.objWorkbookOneSheetOne.Range("A12").Font.Bold = True Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(203))
            Else
                Me.ReportQuestion(203)
            End If

        Catch ex As Exception
            Me.ReportQuestion(202)
            Me.ReportQuestion(203)
        End Try
    End Sub
    Private Sub Question4()
        Try
            If mdlVariables.objWorkbookOneSheetOne Is Nothing Then
                Me.ReportQuestion(204)
                Me.ReportQuestion(205)
                Me.ReportQuestion(206)
                Exit Sub
            End If


            ' A cell passes if it holds exactly this formula text or if its value equals the
            ' expected total, so a typed 110 also earns 204. Or evaluates both sides, so a text
            ' value that cannot be compared with a number throws, and the catch reports all three.
            If mdlVariables.objWorkbookOneSheetOne.Range("C12").Formula = "=SUM(C5:C11)" Or mdlVariables.objWorkbookOneSheetOne.Range("C12").Value = 110 Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(204))
            Else
                Me.ReportQuestion(204)
            End If

            ' Column D follows the same rule with an expected total of 80.
            If mdlVariables.objWorkbookOneSheetOne.Range("D12").Formula = "=SUM(D5:D11)" Or mdlVariables.objWorkbookOneSheetOne.Range("D12").Value = 80 Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(205))
            Else
                Me.ReportQuestion(205)
            End If


            ' Column E follows the same rule with an expected total of 76.
            If mdlVariables.objWorkbookOneSheetOne.Range("E12").Formula = "=SUM(E5:E11)" Or mdlVariables.objWorkbookOneSheetOne.Range("E12").Value = 76 Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(206))
            Else
                Me.ReportQuestion(206)
            End If

        Catch ex As Exception
            Me.ReportQuestion(204)
            Me.ReportQuestion(205)
            Me.ReportQuestion(206)
        End Try
    End Sub
    Private Sub Question5()
        Dim qIndex As Integer
        Try
            If mdlVariables.objWorkbookOneSheetOne Is Nothing Then
                ' IDs 207 to 212 pair up by column for C12, D12 and E12 in turn: the odd ID checks
                ' the number format and the next even ID checks bold.
                For qIndex = 207 To 212
                    Me.ReportQuestion(qIndex)
                Next
                Exit Sub
            End If


            ' NumberFormat must exactly equal one of two format strings: two decimals with
            ' thousands separators, with or without the trailing padding section. Any other
            ' format, such as one decimal place, fails.
            If mdlVariables.objWorkbookOneSheetOne.Range("C12").NumberFormat = "#,##0.00_-" Or mdlVariables.objWorkbookOneSheetOne.Range("C12").NumberFormat = "#,##0.00" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(207))
            Else
                Me.ReportQuestion(207)
            End If


            If mdlVariables.objWorkbookOneSheetOne.Range("C12").Font.Bold = True Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(208))
            Else
                Me.ReportQuestion(208)
            End If

            If mdlVariables.objWorkbookOneSheetOne.Range("D12").NumberFormat = "#,##0.00_-" Or mdlVariables.objWorkbookOneSheetOne.Range("D12").NumberFormat = "#,##0.00" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(209))
            Else
                Me.ReportQuestion(209)
            End If


            If mdlVariables.objWorkbookOneSheetOne.Range("D12").Font.Bold = True Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(210))
            Else
                Me.ReportQuestion(210)
            End If

            If mdlVariables.objWorkbookOneSheetOne.Range("E12").NumberFormat = "#,##0.00_-" Or mdlVariables.objWorkbookOneSheetOne.Range("E12").NumberFormat = "#,##0.00" Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(211))
            Else
                Me.ReportQuestion(211)
            End If


            If mdlVariables.objWorkbookOneSheetOne.Range("E12").Font.Bold = True Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(Me.GetSubQuestionMark(212))
            Else
                Me.ReportQuestion(212)
            End If

        Catch ex As Exception

            ' An error in any one cell reports the whole group of six.
            For qIndex = 207 To 212
                Me.ReportQuestion(qIndex)
            Next
        End Try
    End Sub
End Class
