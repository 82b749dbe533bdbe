' Marks part 1 of an exam by inspecting, through COM automation, the Word document a candidate has
' edited. StartPart looks up the part's file and opens it in the shared Word instance. CorrectPart
' later calls CheckOpen, which picks the candidate's document into objWordDocument and copies its
' paragraphs into arrParagraphs. It then runs the question checks in order; they read that
' paragraph list and document. Each check either adds a sub-question mark to Can_Part_Mark or
' reports that sub-question as wrong, eight sub-questions in all, before the part total is folded
' into the candidate's overall mark.
Imports System.Runtime.InteropServices
Imports MSO = Microsoft.Office.Core
Imports System.Threading.Thread

''' <summary>
''' Relies on PartsBase for the shared Word objects, the paragraph list, the folder path and the
''' mark and report helpers.
''' </summary>
Public Class Part_1
    Inherits PartsBase

#Region "VARIABLES SECTION"
    ''' <summary>
    ''' Rows of the part table matching the part ID; only the first row's file path is used.
    ''' </summary>
    Dim iRow() As DataRow
    ''' <summary>
    ''' Set only when Word rejects a call in CheckOpen; CorrectPart reads it to decide whether to
    ''' try CheckOpen a second time.
    ''' </summary>
    Dim bolErr As Boolean = False
    ''' <summary>
    ''' Reset on each CheckOpen pass and used to leave the outer document loop once a match is found
    ''' inside the shape loop.
    ''' </summary>
    Dim bFindDoc As Boolean = False
#End Region

#Region "OVERRIDE PART 1 SECTION"
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim iTable As DataTable = IntStartPartWinword(intPartID)

        ' If no row matches intPartID, iRow(0) below throws and no document is opened.
        iRow = iTable.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' The second argument of Documents.Open is ConfirmConversions, so Word opens the file
        ' without asking about format conversion.
        objWordDocument = objWordApplication.Documents.Open(iRow(0).Item("tefl_filePath"), MSO.MsoTriState.msoFalse)
        objWordApplication.Activate()
    End Sub
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' The part mark is reset here so the question checks below accumulate from zero.
            objGlobalCandidate.Can_Part_Mark = 0

            If CheckOpen() Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            ElseIf bolErr Then
                If CheckOpen() = True Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                End If
            End If

            ' The part total is averaged over the exam's parts, e.g. a part mark of 8 with
            ' EXAM_PARTS_NO of 4 adds 2 to Can_Mark. When CheckOpen returns False the part mark
            ' stays 0.
            objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)
            ' Releases the paragraph list after marking; the next CheckOpen builds a fresh one.
            Dispose()

        Catch ex As Exception
            ' The error is matched on its COM error code, so any other error falls through to the
            ' rethrow.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' Key 81 is the message shown when Word cannot be reached; "@@@" is replaced with
                ' the part number.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' All eight sub-questions of this part are recorded as wrong so the part still has
                ' a complete result.
                For i As Integer = 1 To 8
                    MyBase.ReportQuestion(i, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Private helper that only clears the paragraph list. The question checks treat a Nothing list
    ''' as every sub-question wrong.
    ''' </summary>
    Private Sub Dispose()
        If arrParagraphs IsNot Nothing Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If

    End Sub

#End Region

#Region "CHECK EXIST SECTIONS"

    Private Function CheckOpen() As Boolean
        Dim intCount As Integer
        Try
            ' Reading the document count is the first COM call, so a closed or crashed Word
            ' surfaces here as the RPC-unavailable error.
            intCount = objWordApplication.Documents.Count
        Catch ex As Exception
            ' The RPC server is unavailable. (Exception from HRESULT: 0x800706BA)
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                For i As Integer = 1 To 8
                    MyBase.ReportQuestion(i, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                ' Returning False keeps CorrectPart from running the question checks.
                CheckOpen = False
                Exit Function
            Else
                Throw ex
            End If
        End Try


        Try
            ' Cleared before the search because the field keeps its value between calls.
            bFindDoc = False
            If intCount > 0 Then

                For intDocIt As Object = 1 To objWordApplication.Documents.Count
                    ' Only FullName is lowercased, so strArabicFolderPath and the two fixed names
                    ' must already be lowercase for a match.
                    If objWordApplication.Documents.Item(intDocIt).FullName.ToLower() = strArabicFolderPath & "\اعتماد الشهادة الدولية.docx" _
                        Or objWordApplication.Documents.Item(intDocIt).FullName.ToLower() = strArabicFolderPath & "\شهادة سامي النجار الدولية في مهارات تقنية المعلومات.docx" Then
                        objWordDocument = objWordApplication.Documents.Item(intDocIt)
                        bFindDoc = True
                        Exit For
                    Else
                        ' A document that isn't one of the two expected files is still accepted if
                        ' it holds a text box whose trimmed text is "***".
                        If objWordApplication.Documents.Item(intDocIt).Shapes.Count > 0 Then
                            For intShapeIt As Object = 1 To objWordApplication.Documents.Item(intDocIt).Shapes.Count
                                If objWordApplication.Documents.Item(intDocIt).Shapes.Item(intShapeIt).Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Then
                                    If objWordApplication.Documents.Item(intDocIt).Shapes.Item(intShapeIt).TextFrame.TextRange.Text.Trim() = "***" Then
                                        objWordDocument = objWordApplication.Documents.Item(intDocIt)
                                        bFindDoc = True
                                        ' This Exit For leaves only the shape loop; the bFindDoc
                                        ' test below then leaves the document loop.
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                    End If
                    If bFindDoc Then Exit For
                Next
                If Not bFindDoc Then
                    ' With no match, the document Word has active is marked instead.
                    objWordDocument = objWordApplication.ActiveDocument
                End If

                ' The paragraphs are copied once so each question can index them by position, with
                ' item 0 being the first paragraph.
                arrParagraphs = New ArrayList

                For Each strPra As Object In objWordDocument.Paragraphs
                    arrParagraphs.Add(strPra)
                Next
                Return True
            Else

                ' With no document open at all, every sub-question is recorded as wrong.
                For intQuestion As Integer = 1 To 8
                    MyBase.ReportQuestion(intQuestion, False)
                Next
                Return False
            End If
        Catch ex As Exception
            'Call rejected by callee. (Exception from HRESULT: 0x80010001 (RPC_E_CALL_REJECTED))
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                ' When Word is busy the user is warned and bolErr is set. This path returns False,
                ' so CorrectPart runs CheckOpen once more because bolErr is set; rejected again on
                ' that retry, all eight sub-questions are recorded as wrong.
                If bolErr Then
                    For i As Integer = 1 To 8
                        MyBase.ReportQuestion(i, False)
                    Next
                    Return False
                End If
                ' Key 82 is shown on the first rejected call, and bolErr is set so CorrectPart
                ' makes a single retry.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function

#End Region

#Region "PART 1 QUESTIONS SECTION"

#Region "QUESTION 1"
    Private Sub Question1()
        'begin find text
        Try
            If arrParagraphs IsNot Nothing Then
                Dim bStatus As Boolean = True
                Dim objParagraph1 As Object = arrParagraphs.Item(0)
                If objParagraph1.Range.Text IsNot Nothing Then
                    ' The phrase tests are ordered: a first paragraph containing this phrase is
                    ' failed even if it also contains the phrase tested next.
                    If InStr(Trim(objParagraph1.Range.Text), "النجار لتقنية المعلومات") > 0 Then
                        MyBase.ReportQuestion(1, False)
                    ElseIf InStr(Trim(objParagraph1.Range.Text), "شهادة سامي النجار في مهارات تقنية المعلومات") > 0 Then
                        objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1))
                    Else
                        MyBase.ReportQuestion(1, False)
                    End If
                Else
                    MyBase.ReportQuestion(1, False)
                End If
            Else
                MyBase.ReportQuestion(1, False)
            End If
        Catch ex As Exception
            ' Any COM or late-binding failure, such as an empty paragraph list, fails sub-question
            ' 1.
            MyBase.ReportQuestion(1, False)
        End Try
    End Sub

#End Region

#Region "QUESTION 2"

    Private Sub Question2()
        'Begin Select  text & wdAlignParagraphCenter
        Dim intMark As Object = 1
        Try
            If arrParagraphs IsNot Nothing Then
                Dim objParagraph2 As Object = (arrParagraphs.Item(0))
                If objParagraph2.Alignment = intMark Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(2))
                Else
                    MyBase.ReportQuestion(2, False)
                End If
            Else
                MyBase.ReportQuestion(2, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(2, False)
        End Try
    End Sub


#End Region

#Region "QUESTION 3"
    Private Sub Question3()
        'begin 3_1 Select  text "Arial"
        'begin 3_1 Select  text 18
        'begin 3_1 Select  text bold & true
        'begin 3_1 Select  text  italic & true

        Try
            If arrParagraphs IsNot Nothing Then
                Dim objParagraph2 As Object = (arrParagraphs.Item(0))
                ' The four font checks are independent; each awards or fails its own sub-question,
                ' 3 to 6.
                If objParagraph2.Range.Font.Name = "Arial" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(3))
                Else
                    MyBase.ReportQuestion(3, False)
                End If

                ' SizeBi is the font size Word applies to right-to-left text, so the size is
                ' checked on that property rather than Size.
                If objParagraph2.Range.Font.SizeBi = 18 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(4))
                Else
                    MyBase.ReportQuestion(4, False)
                End If

                If objParagraph2.Range.Font.Bold = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(5))
                Else
                    MyBase.ReportQuestion(5, False)
                End If
                If objParagraph2.Range.Font.Italic = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(6))
                Else
                    MyBase.ReportQuestion(6, False)
                End If
            Else
                For intQuestion As Integer = 3 To 6
                    MyBase.ReportQuestion(intQuestion, False)
                Next
            End If
        Catch ex As Exception
            ' An exception partway through reports sub-questions 3 to 6 as wrong.
            For intQuestion As Integer = 3 To 6
                MyBase.ReportQuestion(intQuestion, False)
            Next
        End Try
    End Sub
#End Region

#Region "QUESTION 4"

    Private Sub Question4()
        Try
            ' find txt
            If arrParagraphs IsNot Nothing Then
                ' Tracks the position of strPara in arrParagraphs. It is advanced for empty
                ' paragraphs too, so it stays equal to the list index.
                Dim ints As Integer = 0
                Dim iunite1 As Boolean = False
                Dim iunite2 As Boolean = False
                For Each strPara As Object In arrParagraphs

                    If Not CheckEmptyParagraphs(strPara.Range.Text) Then
                        ' A heading needs two paragraphs after it. With 5 paragraphs a heading at
                        ' index 2 passes (5 > 4) and indices 3 and 4 are read; one at index 3 is
                        ' skipped (5 > 5 is false).
                        If arrParagraphs.Count > ints + 2 Then

                            If strPara.Range.Text.Trim().StartsWith("شركة النجار للاستشارات والملكية الفكرية") Then

                                ' The loop variable is reused to read the next two paragraphs by
                                ' index, and each is compared exactly after trimming.
                                strPara = arrParagraphs.Item(ints + 1)
                                If strPara.Range.Text.Trim() = "تعد شركة النجار للاستشارات والملكية الفكرية إحدى شركات مجموعة سامي النجار." Then
                                    iunite1 = True
                                Else
                                    iunite1 = False
                                End If

                                strPara = arrParagraphs.Item(ints + 2)
                                If strPara.Range.Text.Trim() = "تعد مجموعة سامي النجار اكبر مجموعة عربية من شركات الخدمات المهنية." Then
                                    iunite2 = True
                                    ' The loop ends at the first matching heading whatever the
                                    ' second comparison gives, so a later heading is never
                                    ' examined.
                                    Exit For
                                Else
                                    iunite2 = False
                                    Exit For
                                End If

                            End If
                        End If
                    End If

                    ints += 1
                Next


                ' Sub-question 7 needs both following paragraphs to match.
                If iunite1 = True And iunite2 = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(7))
                Else
                    MyBase.ReportQuestion(7, False)
                End If
            Else
                MyBase.ReportQuestion(7, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(7, False)
        End Try
    End Sub

#End Region

#Region "QUESTION 5"

    Private Sub Question5()
        Try
            ' Compares the file name of the document CheckOpen selected. Sub-question 8 is awarded
            ' only when it has been saved under the expected name in strArabicFolderPath.
            If objWordDocument.FullName.ToLower = strArabicFolderPath & "\شهادة سامي النجار الدولية في مهارات تقنية المعلومات.docx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(8))
            Else
                MyBase.ReportQuestion(8, False)
            End If
        Catch ex As Exception
            ' A failed COM call, for example when no document was selected, fails sub-question 8.
            MyBase.ReportQuestion(8, False)
        End Try
    End Sub

#End Region

#End Region

End Class
