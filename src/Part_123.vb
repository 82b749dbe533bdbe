' Marks a Word exam task by finding the candidate's document in a running Word instance and
' checking its first paragraph, one sentence that follows a heading, and the path the document is
' saved under. StartPart opens the task's file. Later, CorrectPart calls CheckOpen, which picks a
' document and copies its paragraphs into arrParagraphs. Only then does it run the five question
' routines, which all read that list. Each sub-question from 1536 to 1543 either adds its mark to
' Can_Part_Mark or is reported as failed, and the part total is then divided across the exam's
' parts, while bolErr carries a single retry between CheckOpen and CorrectPart.
Imports Microsoft.Office.Core

Public Class Part_123
    Inherits PartsBase

    ''' <summary>
    ''' Rows of the start-up table whose part id column matches the part being started; StartPart
    ''' uses only the file path in the first row.
    ''' </summary>
    Private iRow() As DataRow
    ''' <summary>
    ''' Set by CheckOpen when Word rejects a call, so CorrectPart tries once more and a second
    ''' rejection is reported as failure instead of retried.
    ''' </summary>
    Private bolErr As Boolean = False

    ''' <summary>
    ''' True once CheckOpen has matched a document by file name or marker text; false means it used
    ''' the active document.
    ''' </summary>
    Private bFindDoc As Boolean = False

    Public Overrides Sub StartPart(intPartID As Integer)
        Dim tbl As DataTable = GlobalMethods.IntStartPartWinword(intPartID)
        ' The filter is built by concatenating the integer id; if no row matches, iRow(0) on the
        ' next line throws.
        iRow = tbl.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' The second argument of Documents.Open is ConfirmConversions, passed as false.
        objWordDocument = objWordApplication.Documents.Open(iRow(0).Item("tefl_filePath"), MsoTriState.msoFalse)
        objWordApplication.Activate()
    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' Reset so that marks from an earlier correction do not carry into this one.
            objGlobalCandidate.Can_Part_Mark = 0

            'OPEN FILE
            If CheckOpen() Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            ElseIf bolErr Then
                If CheckOpen() Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                End If
            End If

            ' Worked example: a part mark of 80 with EXAM_PARTS_NO of 4 adds 20 to Can_Mark.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

            Call Dispose()
        Catch ex As Exception
            ' Only this one COM error is handled here: message key 81 is shown with the part
            ' number in place of @@@, sub-questions 1536 to 1543 are reported failed, and the
            ' exception is logged. Any other exception goes to the caller.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intCount As Integer = 1536 To 1543 Step 1
                    Call ReportQuestion(intCount, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    Private Sub Dispose()
        ' Drops the paragraph list so the next CheckOpen builds a fresh one.
        If Not arrParagraphs Is Nothing Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If
    End Sub

    Private Function CheckOpen() As Boolean
        Dim intCount As Integer
        Try
            ' Reading the document count is the first call into Word, so the same COM error that
            ' CorrectPart handles is caught here too, with the same message, failure reports and
            ' log.
            intCount = objWordApplication.Documents.Count
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intQuestion As Integer = 1536 To 1543 Step 1
                    Call ReportQuestion(intQuestion, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try

        Try
            Dim iCount, jCount As Object
            Dim paragraphs As Object

            bFindDoc = False
            If intCount > 0 Then
                For iCount = 1 To objWordApplication.Documents.Count Step 1
                    ' Both sides are lower-cased, so the case of the folder or file name does not
                    ' matter; either of the two file names inside strEnglishFolderPath is
                    ' accepted.
                    If objWordApplication.Documents.Item(iCount).FullName.ToLower() = strEnglishFolderPath.ToLower() & "\international certificate.docx" Or objWordApplication.Documents.Item(iCount).FullName.ToLower() = strEnglishFolderPath.ToLower() & "\northwind computing diploma.docx" Then
                        objWordDocument = objWordApplication.Documents.Item(iCount)
                        bFindDoc = True
                        Exit For
                    Else
                        ' Otherwise a document is accepted if any text box in it holds exactly
                        ' "***" after trimming. The inner Exit For leaves only the shape loop, and
                        ' the bFindDoc check below then leaves the document loop.
                        If objWordApplication.Documents.Item(iCount).Shapes.Count > 0 Then
                            For jCount = 1 To objWordApplication.Documents.Item(iCount).Shapes.Count Step 1
                                If objWordApplication.Documents.Item(iCount).Shapes.Item(jCount).Type = MsoShapeType.msoTextBox Then
                                    If objWordApplication.Documents.Item(iCount).Shapes.Item(jCount).TextFrame.TextRange.Text.Trim = "***" Then
                                        objWordDocument = objWordApplication.Documents.Item(iCount)
                                        bFindDoc = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                    End If

                    If bFindDoc = True Then
                        Exit For
                    End If
                Next

                If bFindDoc = False Then
                    ' When nothing matched, the active document is marked instead; Question5 then
                    ' fails unless that document has the expected path.
                    objWordDocument = objWordApplication.ActiveDocument
                End If

                ' Paragraphs are collected once so every question routine indexes the same list,
                ' where index 0 is the first paragraph.
                arrParagraphs = New ArrayList
                For Each paragraphs In objWordDocument.Paragraphs
                    arrParagraphs.Add(paragraphs)
                Next

                Return True
            Else
                ' No document is open at all, so every sub-question is reported failed.
                For intQuestion As Integer = 1536 To 1543 Step 1
                    Call ReportQuestion(intQuestion, False)
                Next
                Return False
            End If
        Catch ex As Exception
            ' A second COM error code, which gets one retry through bolErr.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                If bolErr Then
                    ' Rejected again on the single retry, so every sub-question is missed.
                    For intQuestion As Integer = 1536 To 1543 Step 1
                        Call ReportQuestion(intQuestion, False)
                    Next
                    Return False
                End If
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                ' This returns False and tells CorrectPart to make one more full attempt.
                bolErr = True
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function

    Private Sub Question1()
        Try
            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1536, False)
                Exit Sub
            End If

            Dim bolMark As Boolean = True
            Dim objEach As Object

            ' An empty list makes Item(0) throw, and the Catch turns that into a failure report.
            objEach = arrParagraphs.Item(0)
            If objEach.Range.Text Is Nothing = False Then
                ' This test comes before the expected wording, so a title containing EVVENIX
                ' scores nothing even if it also contains the required title.
                If InStr(Trim(objEach.Range.Text), "EVVENIX") > 0 Then
                    Call ReportQuestion(1536, False)
                    Exit Sub
                ElseIf InStr(Trim(objEach.Range.Text), "Northwind Computing Diploma") > 0 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1536))
                    Exit Sub
                Else
                    Call ReportQuestion(1536, False)
                End If
            Else
                Call ReportQuestion(1536, False)
            End If
        Catch
            Call ReportQuestion(1536, False)
        End Try
    End Sub

    Private Sub Question2()
        ' 1 is Word's centred paragraph alignment value (wdAlignParagraphCenter), so the first
        ' paragraph must be centred.
        Dim intAlignment = 1
        Try
            If Not arrParagraphs Is Nothing Then
                Dim objEach As Object
                objEach = arrParagraphs.Item(0)

                If objEach.Alignment = intAlignment Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1537))
                Else
                    Call ReportQuestion(1537, False)
                End If
            Else
                Call ReportQuestion(1537, False)
            End If

        Catch
            Call ReportQuestion(1537, False)
        End Try
    End Sub


    Private Sub Question3()
        Try

            If Not arrParagraphs Is Nothing Then
                Dim objEach As Object
                objEach = arrParagraphs.Item(0)

                ' This is an exact name match, so a first paragraph that mixes fonts does not
                ' report "Arial" and fails.
                If objEach.Range.Font.Name = "Arial" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1538))
                Else
                    Call ReportQuestion(1538, False)
                End If

                ' The size read here is SizeBi, the size used for right-to-left script text, not
                ' Size.
                If objEach.Range.Font.SizeBi = 18 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1539))
                Else
                    Call ReportQuestion(1539, False)
                End If

                ' Each of the four formatting checks awards or fails its own sub-question,
                ' independent of the others.
                If objEach.Range.Font.Bold = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1540))
                Else
                    Call ReportQuestion(1540, False)
                End If

                If objEach.Range.Font.Italic = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1541))
                Else
                    Call ReportQuestion(1541, False)
                End If

            Else
                Dim i As Integer
                For i = 1538 To 1541 Step 1
                    Call ReportQuestion(i, False)
                Next
            End If

        Catch
            Dim i As Integer
            ' Any exception reports all four of 1538 to 1541 as failed.
            For i = 1538 To 1541 Step 1
                Call ReportQuestion(i, False)
            Next
        End Try
    End Sub

    Private Sub Question4()
        Try
            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1542, False)
                Exit Sub
            End If

            Dim objEach As Object
            Dim intCount As Integer = 0
            Dim bolRight As Boolean = False
            ' intCount tracks the index of objEach. Every non-empty paragraph that contains
            ' "Northwind Online Academy" sets bolRight again, so the last such heading with enough
            ' paragraphs after it decides the mark.
            For Each objEach In arrParagraphs
                If Not CheckEmptyParagraphs(objEach.Range.Text) Then
                    If InStr(Trim(objEach.Range.Text), "Northwind Online Academy") > 0 Then
                        ' At least three paragraphs must follow the heading. With 10 paragraphs, a
                        ' heading at index 6 passes (10 > 9) and index 7 is compared; a heading at
                        ' index 7 fails the test and leaves bolRight unchanged.
                        If arrParagraphs.Count > intCount + 3 Then
                            ' Reassigning the loop variable does not disturb the enumeration; the
                            ' next pass takes its value from the enumerator again.
                            objEach = arrParagraphs.Item(intCount + 1)
                            ' The trimmed text must match exactly, so any change in wording or
                            ' punctuation fails.
                            If objEach.Range.Text.Trim = "Today, Northwind Online Academy is proud to have a presence through 22 locations in a broad range of Arab countries with plans to cover more in the near future." Then
                                bolRight = True
                            Else
                                bolRight = False
                            End If
                        End If
                    End If
                End If
                intCount = intCount + 1
            Next

            If bolRight = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1542))
            Else
                Call ReportQuestion(1542, False)
            End If
        Catch
            Call ReportQuestion(1542, False)
        End Try
    End Sub


    Private Sub Question5()
        Try
            ' The marked document must be saved as Northwind Computing Diploma.docx in the English
            ' folder, compared lower-cased. A document chosen by the other file name, by the
            ' marker text or as the active document fails.
            If objWordDocument.FullName.ToLower() = strEnglishFolderPath.ToLower() & "\northwind computing diploma.docx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1543))
            Else
                Call ReportQuestion(1543, False)
            End If
        Catch
            Call ReportQuestion(1543, False)
        End Try
    End Sub

End Class
