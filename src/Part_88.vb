''' <summary>
''' Marks one exam part by opening the candidate's Warehouses workbook in Excel and checking the
''' cells and formatting of its "warehouses" sheet. StartPart opens the workbook and records its
''' path in strDBPath. CorrectPart then calls CheckOpen, which finds that workbook again among the
''' open ones by that path and refreshes the three sheet fields. Only after that does CorrectPart
''' run Question1 to Question5. Each question method either adds the mark for a sub-question ID from
''' 1089 to 1103 to Can_Part_Mark or reports that ID as failed. CorrectPart then adds the part
''' total, divided by the number of exam parts, to the candidate's overall mark.
''' </summary>
Public Class Part_88
    Inherits PartsBase

    ''' <summary>
    ''' Set by CheckOpen when it catches the second COM error code it handles; CorrectPart reads it
    ''' to decide whether to try CheckOpen once more before failing every sub-question.
    ''' </summary>
    Private bolErr As Boolean = False

    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        Dim dttDetails As DataTable
        Dim drwRow As DataRow

        ' Each returned row holds a file path in tefl_filePath; only a path containing
        ' "Warehouses.xlsx" is opened, and if several rows match, the last one wins for strDBPath
        ' and the sheet fields.
        dttDetails = IntStartPartExcel(intPartID)

        For Each drwRow In dttDetails.Rows
            If CStr(drwRow("tefl_filePath")).Contains("Warehouses.xlsx") Then

                ' CheckOpen later matches open workbooks against this path, so the workbook must
                ' stay open under the same full name for marking to find it.
                strDBPath = drwRow("tefl_filePath")

                objWorkbookOne = objExcelApplication.Workbooks.Open(drwRow("tefl_filePath"))

                ' Worksheets(name) needs these three sheets to exist in the opened file; CheckOpen
                ' instead checks each name before assigning it.
                objWorkbookOneSheetOne = objWorkbookOne.Worksheets("warehouses")
                objWorkbookOneSheetTow = objWorkbookOne.Worksheets("supplies")
                objWorkbookOneSheetThree = objWorkbookOne.Worksheets("data")

                objWorkbookOne.Activate()
                objWorkbookOneSheetOne.Activate()

            End If
        Next

        objExcelApplication.ActiveWindow.Activate()

    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)

        MyBase.CorrectPart(intPartID)

        ' Reset first, because the Question methods only add to Can_Part_Mark and the division at
        ' the end uses whatever total is left here.
        objGlobalCandidate.Can_Part_Mark = 0

        If CheckOpen() = True Then

            Question1()
            Question2()
            Question3()
            Question4()
            Question5()

        Else
            ' bolErr is only True if a CheckOpen call hit the COM error code that shows message
            ' key 82, so only that case gets a second attempt; every other failure reports all
            ' fifteen sub-questions 1089 to 1103 as false.
            If bolErr = True Then
                If CheckOpen() = True Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                Else
                    For x1 = 1089 To 1103
                        ReportQuestion(x1, False)
                    Next
                End If
            Else
                For x1 = 1089 To 1103
                    ReportQuestion(x1, False)
                Next
            End If
        End If

        ' The part mark is averaged over the exam's parts; for example, a part total of 15 with
        ' EXAM_PARTS_NO of 5 adds 3 to Can_Mark.
        objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)

    End Sub

    Private Function CheckOpen() As Boolean

        Dim objIndex As Object
        Dim objSheets As List(Of String)
        Try
            If objExcelApplication.Workbooks.Count > 0 Then
                For objIndex = 1 To objExcelApplication.Workbooks.Count
                    ' Both sides are lower-cased so a difference in letter case between Excel's
                    ' FullName and the stored path does not stop the match.
                    If objExcelApplication.Workbooks.Item(objIndex).FullName.ToLower = LCase(strDBPath) Then

                        objWorkbookOne = objExcelApplication.Workbooks.Item(objIndex)

                        objSheets = GetWorkBookSheets(objWorkbookOne)

                        ' Cleared before reassigning so that a sheet the candidate renamed or
                        ' deleted leaves its field as Nothing, which each Question method checks
                        ' before reading cells.
                        objWorkbookOneSheetOne = Nothing
                        objWorkbookOneSheetTow = Nothing
                        objWorkbookOneSheetThree = Nothing

                        If objSheets.Contains("warehouses") Then
                            objWorkbookOneSheetOne = objWorkbookOne.Worksheets("warehouses")
                        End If

                        If objSheets.Contains("supplies") Then
                            objWorkbookOneSheetTow = objWorkbookOne.Worksheets("supplies")
                        End If

                        If objSheets.Contains("data") Then
                            objWorkbookOneSheetThree = objWorkbookOne.Worksheets("data")
                        End If

                        ' Returns at the first workbook whose path matches; any other open
                        ' workbooks are not looked at.
                        Return True
                    End If
                Next
                Return False
            End If
            Return False

        Catch ex As Exception
            ' Errors are told apart by their COM error code. Any other error is rethrown to the
            ' caller.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' Message key 81 has its "@@@" placeholder replaced by the part number, the
                ' exception is logged, and False makes CorrectPart fail every sub-question of this
                ' part.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.Nothing), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                ' Sets bolErr and tries CheckOpen again so the sheet fields can still be assigned;
                ' CorrectPart then sees bolErr and calls CheckOpen once more itself.
                bolErr = True
                CheckOpen()
            Else
                Throw ex
            End If
        End Try

    End Function

    Private Sub Question1()
        Try

            ' A missing "warehouses" sheet fails both sub-questions of this method without
            ' touching any cell.
            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1089, False)
                ReportQuestion(1090, False)
                Exit Sub
            End If

            If Trim(objWorkbookOneSheetOne.Range("B1").Value) = "regional office" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1089))
            Else
                ReportQuestion(1089, False)
            End If

            ' Checks the italic style of B1 separately from its text, so a cell with the wrong
            ' text can still earn 1090.
            If objWorkbookOneSheetOne.Range("B1").Font.Italic = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1090))
            Else
                ReportQuestion(1090, False)
            End If

        Catch ex As Exception
            ' Any exception fails both IDs, but marks already added earlier in this method stay in
            ' Can_Part_Mark.
            ReportQuestion(1089, False)
            ReportQuestion(1090, False)
        End Try
    End Sub

    Private Sub Question2()
        Try

            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1091, False)
                ReportQuestion(1092, False)
                Exit Sub
            End If

            ' VB's And evaluates all four cell reads. A19 and A22 must hold the given labels and
            ' A21 must be blank after trimming. For 1091, A20 only has to differ from "all
            ' available prices".
            If Trim(objWorkbookOneSheetOne.Range("A19").Value) = "Prices until 2009/01/01" And _
                Not Trim(objWorkbookOneSheetOne.Range("A20").Value) = "all available prices" And _
                Trim(objWorkbookOneSheetOne.Range("A21").Value) = "" And _
                Trim(objWorkbookOneSheetOne.Range("A22").Value) = "all available prices" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1091))
            Else
                ReportQuestion(1091, False)
            End If

            ' For 1092, A20 must be exactly "new prices". A sheet that passes this test also
            ' passes the looser A20 test above, so it earns both 1091 and 1092.
            If Trim(objWorkbookOneSheetOne.Range("A19").Value) = "Prices until 2009/01/01" And _
                Trim(objWorkbookOneSheetOne.Range("A20").Value) = "new prices" And _
                Trim(objWorkbookOneSheetOne.Range("A21").Value) = "" And _
                Trim(objWorkbookOneSheetOne.Range("A22").Value) = "all available prices" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1092))
            Else
                ReportQuestion(1092, False)
            End If

        Catch ex As Exception
            ReportQuestion(1091, False)
            ReportQuestion(1092, False)
        End Try
    End Sub

    Private Sub Question3()
        Try

            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1093, False)
                ReportQuestion(1094, False)
                Exit Sub
            End If

            If Trim(objWorkbookOneSheetOne.Range("A12").Value) = "grand total" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1093))
            Else
                ReportQuestion(1093, False)
            End If

            ' Bold is checked apart from the label, so 1094 can be earned even when A12 has the
            ' wrong text.
            If objWorkbookOneSheetOne.Range("A12").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1094))
            Else
                ReportQuestion(1094, False)
            End If

        Catch ex As Exception
            ReportQuestion(1093, False)
            ReportQuestion(1094, False)
        End Try
    End Sub

    Private Sub Question4()
        Try

            If objWorkbookOneSheetOne Is Nothing Then
                ReportQuestion(1095, False)
                ReportQuestion(1096, False)
                ReportQuestion(1097, False)
                Exit Sub
            End If

            ' Either the exact formula text or the value 110 is accepted; for example, C12 holding
            ' the typed number 110, or a different formula that adds up to 110, still earns 1095.
            If objWorkbookOneSheetOne.Range("C12").Formula = "=SUM(C5:C11)" Or _
               objWorkbookOneSheetOne.Range("C12").Value = 110 Then

                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1095))
            Else
                ReportQuestion(1095, False)
            End If

            ' Same rule for column D, where the accepted value is 80.
            If objWorkbookOneSheetOne.Range("D12").Formula = "=SUM(D5:D11)" Or _
                objWorkbookOneSheetOne.Range("D12").Value = 80 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1096))
            Else
                ReportQuestion(1096, False)
            End If

            ' Same rule for column E, where the accepted value is 76.
            If objWorkbookOneSheetOne.Range("E12").Formula = "=SUM(E5:E11)" Or _
                objWorkbookOneSheetOne.Range("E12").Value = 76 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1097))
            Else
                ReportQuestion(1097, False)
            End If

        Catch ex As Exception
            ReportQuestion(1095, False)
            ReportQuestion(1096, False)
            ReportQuestion(1097, False)
        End Try
    End Sub

    Private Sub Question5()
        Try

            If objWorkbookOneSheetOne Is Nothing Then
                ' IDs 1098 to 1103 come in pairs per total cell: 1098 and 1099 for C12, 1100 and
                ' 1101 for D12, 1102 and 1103 for E12, each pair being number format then bold.
                For x1 = 1098 To 1103
                    ReportQuestion(x1, False)
                Next
                Exit Sub
            End If

            ' Only these two exact format strings pass. Any other format, such as one without the
            ' thousands separator, fails 1098.
            If objWorkbookOneSheetOne.Range("C12").NumberFormat = "#,##0.00_-" Or _
               objWorkbookOneSheetOne.Range("C12").NumberFormat = "#,##0.00" Then

                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1098))
            Else
                ReportQuestion(1098, False)
            End If

            If objWorkbookOneSheetOne.Range("C12").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1099))
            Else
                ReportQuestion(1099, False)
            End If

            If objWorkbookOneSheetOne.Range("D12").NumberFormat = "#,##0.00_-" Or _
                objWorkbookOneSheetOne.Range("D12").NumberFormat = "#,##0.00" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1100))
            Else
                ReportQuestion(1100, False)
            End If

            If objWorkbookOneSheetOne.Range("D12").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1101))
            Else
                ReportQuestion(1101, False)
            End If

            If objWorkbookOneSheetOne.Range("E12").NumberFormat = "#,##0.00_-" Or _
                objWorkbookOneSheetOne.Range("E12").NumberFormat = "#,##0.00" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1102))
            Else
                ReportQuestion(1102, False)
            End If

            If objWorkbookOneSheetOne.Range("E12").Font.Bold = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1103))
            Else
                ReportQuestion(1103, False)
            End If

        Catch ex As Exception
            ' An exception anywhere fails all six IDs. Marks already added before the exception
            ' stay in Can_Part_Mark.
            For x1 = 1098 To 1103
                ReportQuestion(x1, False)
            Next
        End Try
    End Sub

End Class
