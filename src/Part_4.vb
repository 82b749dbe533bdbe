''' <summary>
''' Grades one exam part in which the candidate edits a Word document, awarding marks for
''' sub-questions 32 to 37. StartPart prepares Word and the part's rows. CorrectPart then calls
''' CheckOpen, which finds the candidate's document and copies its paragraphs into arrParagraphs.
''' Question1 to Question5 each read that shared list or document and either add a sub-question mark
''' to Can_Part_Mark or report the sub-question as failed. A rejected COM call gets one retry,
''' tracked by bolErr, and a lost Word process fails every sub-question.
''' </summary>
Public Class Part_4

    Inherits PartsBase

    ''' <summary>
    ''' Rows of the part table whose part ID column equals the ID passed to StartPart.
    ''' </summary>
    Private iRow() As DataRow
    ''' <summary>
    ''' Set once CheckOpen has met a rejected COM call, so that CorrectPart retries once and a
    ''' second rejection ends the attempt.
    ''' </summary>
    Private bolErr As Boolean = False
    ''' <summary>
    ''' True when CheckOpen matched one of the expected documents instead of falling back to the
    ''' active document; sub-question 32 is awarded only then.
    ''' </summary>
    Private bFindDoc As Boolean = False


    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        Dim mydatatable As DataTable = IntStartPartWinword(intPartID)


        ' Filter expression for DataTable.Select; for part 4 it reads "tefl_texp_id_ExamsParts2013
        ' = 4".
        Dim expr As String = "tefl_texp_id_ExamsParts2013 = " & intPartID


        iRow = mydatatable.Select(expr)


        objWordApplication.Activate()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)

        Try

        'useful for reports
        MyBase.CorrectPart(intPartID)

        ' The part mark is rebuilt from zero on each correction, so a repeated call does not add
        ' to an earlier total.
        objGlobalCandidate.Can_Part_Mark = 0

        If CheckOpen() Then

            'the part is correctly exist or is not as defined
            If bFindDoc = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(32))
            End If

            Question1()

            Question2()

            Question3()

            Question4()

            Question5()


        Else
            ' CheckOpen is evaluated only when bolErr is set, which limits the retry to the
            ' rejected-call case; the retry repeats the same grading sequence as the first branch.
            If bolErr = True AndAlso CheckOpen() Then

                If bFindDoc = True Then
                    'the part is correctly exist or is not as defined
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(32))
                End If


                Question1()

                Question2()

                Question3()

                Question4()

                Question5()

            End If
        End If


        'grand mark for this part without weight
        objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)


        'word from temp variable
        Dispose()

        Catch ex As Exception

            ' HRESULT 0x800706BA means the RPC server is unavailable, so the Word process can no
            ' longer be reached; every sub-question is failed and the error is logged instead of
            ' rethrown, and Can_Mark is not updated on this path.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)

                For intQuestion As Integer = 32 To 37
                    ReportQuestion(intQuestion, False)
                Next

                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

            Else
                Throw ex
            End If


        End Try


    End Sub

    ''' <summary>
    ''' Releases the paragraph list built by CheckOpen; the null check makes repeated calls
    ''' harmless.
    ''' </summary>
    Private Sub Dispose()

        If Not arrParagraphs Is Nothing Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a document was chosen and its paragraphs were copied into
    ''' arrParagraphs; on each False path except the first rejected call, every sub-question has
    ''' already been reported failed.
    ''' </summary>
    Private Function CheckOpen() As Boolean

        Dim intDocuments As Integer

        Try
            intDocuments = objWordApplication.Documents.Count
        Catch ex As Exception

            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)

                For intQuestion As Integer = 32 To 37
                    ReportQuestion(intQuestion, False)
                Next

                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

                Return False

            Else
                Throw ex
            End If
        End Try


        Try
            bFindDoc = False
            ' With no open documents there is nothing to grade, so the Else branch fails all
            ' sub-questions.
            If intDocuments > 0 Then
                Dim intItem, intDocumentShapesCount As Object

                For intItem = 1 To objWordApplication.Documents.Count
                    ' A document counts as found when its lower-cased full name matches one of the
                    ' two expected file paths in strArabicFolderPath.
                    If objWordApplication.Documents.Item(intItem).FullName.ToLower() = strArabicFolderPath & "\عالم التقنية.docx" Or _
                        objWordApplication.Documents.Item(intItem).FullName.ToLower() = strArabicFolderPath & "\أهمية التقنية.docx" Then

                        objWordDocument = objWordApplication.Documents.Item(intItem)


                        bFindDoc = True
                        Exit For

                    Else
                        ' Otherwise a document also counts as found if any of its text boxes holds
                        ' exactly "***" after trimming.
                        If objWordApplication.Documents.Item(intItem).Shapes.Count() > 0 Then
                            For intDocumentShapesCount = 1 To objWordApplication.Documents.Item(intItem).Shapes.Count
                                If objWordApplication.Documents.Item(intItem).Shapes.Item(intDocumentShapesCount).Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Then

                                    If objWordApplication.Documents.Item(intItem).Shapes.Item(intDocumentShapesCount).TextFrame.TextRange.Text.Trim() = "***" Then

                                        objWordDocument = objWordApplication.Documents.Item(intItem)

                                        bFindDoc = True
                                        Exit For

                                    End If

                                End If
                            Next
                        End If
                    End If
                    ' The Exit For above only leaves the shape loop, so this line also stops the
                    ' document loop once a match is made.
                    If bFindDoc Then Exit For
                Next

                If bFindDoc = False Then
                    ' Falling back to the active document still allows Question1 to Question5 to
                    ' be graded, but sub-question 32 is not awarded.
                    objWordDocument = objWordApplication.ActiveDocument()
                End If


                ' Paragraphs are copied into a list once, so the question checks can index into it
                ' and count it repeatedly.
                arrParagraphs = New ArrayList

                For Each objParagraph In objWordDocument.Paragraphs
                    arrParagraphs.Add(objParagraph)
                Next

                Return True

            Else

                For intQuestion As Integer = 32 To 37
                    ReportQuestion(intQuestion, False)
                Next

                Return False
            End If

        Catch ex As Exception


            ' HRESULT 0x80010001 means the call was rejected by the busy Word process; the user is
            ' warned and one retry is allowed.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then

                If bolErr Then
                    ' Rejected again on the single retry, so every sub-question fails.
                    For intQuestion As Integer = 32 To 37
                        ReportQuestion(intQuestion, False)
                    Next
                    Return False
                End If

                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)

                bolErr = True

                ' This returns False, so CorrectPart sees the failure and, because bolErr is now
                ' set, makes its own second call.
                Return False

            Else
                Throw ex
            End If

        End Try

    End Function


    Private Sub Question1()
        Try

            If Not arrParagraphs Is Nothing Then

                ' The check needs at least three paragraphs, because the expected sentence must be
                ' inside the third paragraph (index 2).
                If arrParagraphs.Count >= 3 Then

                    Dim objParagraph = arrParagraphs(2)

                    If InStr(objParagraph.Range.Text, "وقد عمل هذا الحل التقني على تفعيل اكبر لدور ضعاف البصر أو فاقديه ومحاولة دمجهم في المجتمع وعدم تجاهلهم أو نسيانهم.") > 0 Then
                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(33))
                    Else
                        ReportQuestion(33, False)
                    End If
                Else
                    ReportQuestion(33, False)
                End If

            Else
                ReportQuestion(33, False)
            End If

        Catch ex As Exception
            ReportQuestion(33, False)
        End Try

    End Sub

    Private Sub Question2()

        Try

            If Not arrParagraphs Is Nothing Then


                Dim intRow As Integer = 0

                For Each objParagraph In arrParagraphs

                    If Not objParagraph.Range.Text Is Nothing Then

                        ' A paragraph that starts with the first phrase must be followed directly
                        ' by one that starts with the second phrase. A next paragraph with no text
                        ' fails at once, while a non-matching next paragraph lets the scan
                        ' continue.
                        If objParagraph.Range.Text.Trim().StartsWith("ولما كان الإنترنت بطبيعته لا يعتمد على النص") Then

                            If arrParagraphs.Count > intRow + 1 Then

                                Dim objParagraph2 = arrParagraphs(intRow + 1)

                                If Not objParagraph2.Range.Text Is Nothing Then

                                    If objParagraph2.Range.Text.Trim().StartsWith("لا بد أن يمارس المكفوفين حياتهم الطبيعية دون أن يشعروا بالاختلاف عن غيرهم") Then

                                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(34))
                                        Return
                                    End If
                                Else
                                    ReportQuestion(34, False)
                                    Return
                                End If

                            End If

                        End If

                        intRow = intRow + 1

                    End If

                Next

                ' Reached only when no matching pair was found in the whole list.
                ReportQuestion(34, False)

            Else
                ReportQuestion(34, False)
            End If

        Catch ex As Exception
            ReportQuestion(34, False)
        End Try



    End Sub

    Private Sub Question3()
        Try

            If Not arrParagraphs Is Nothing Then

                For Each objParagraph In arrParagraphs

                    If Not objParagraph.Range.Text Is Nothing Then

                        If InStr(objParagraph.Range.Text, "ولما كان الإنترنت بطبيعته لا يعتمد على النص") > 0 Then


                            Dim strTextLine As String
                            strTextLine = objParagraph.Range.Text

                            ' Passes when the paragraph holding the phrase lacks the first word
                            ' and contains the second. And does not short-circuit, so both
                            ' searches always run.
                            If Not FindWordInText(strTextLine, "المهم") And FindWordInText(strTextLine, "الضروري") Then

                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(35))
                                Return

                            End If


                        End If

                    End If

                Next

                ReportQuestion(35, False)

            Else
                ReportQuestion(35, False)
            End If

        Catch ex As Exception
            ReportQuestion(35, False)
        End Try

    End Sub

    Private Sub Question4()
        Try

            If Not arrParagraphs Is Nothing Then


                Dim intRow As Integer = 0

                For Each objParagraph In arrParagraphs

                    If Not objParagraph.Range.Text Is Nothing Then

                        If objParagraph.Range.Text.Trim().StartsWith("ومن بين هذه التقنيات") Then

                            ' Counts every paragraph starting with this phrase; the check passes
                            ' only if exactly one exists.
                            intRow += 1

                        End If

                    End If

                Next

                ' The matching paragraph must also be the last one. On an empty list this index is
                ' -1 and throws, so the Catch reports failure.
                Dim objParagraph2 = arrParagraphs(arrParagraphs.Count - 1)

                If Not objParagraph2.Range.Text Is Nothing Then

                    If objParagraph2.Range.Text.Trim().StartsWith("ومن بين هذه التقنيات") And intRow = 1 Then

                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(36))
                        Return

                    Else
                        ReportQuestion(36, False)
                        Return
                    End If

                End If

                ReportQuestion(36, False)

            Else
                ReportQuestion(36, False)
            End If

        Catch ex As Exception
            ReportQuestion(36, False)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' Passes only when the graded document's full name is the second expected file and
            ' that file exists on disk.
            If objWordDocument.FullName.ToLower() = strArabicFolderPath & "\أهمية التقنية.docx" And FileExists(strArabicFolderPath & "\أهمية التقنية.docx".ToLower()) Then

                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(37))
            Else
                ReportQuestion(37, False)

            End If

        Catch ex As Exception
            ReportQuestion(37, False)
        End Try

    End Sub

End Class
