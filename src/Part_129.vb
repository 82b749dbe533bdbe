''' <summary>
''' Scores one Word exam part. Subquestions 1598 to 1603 each either add their mark to Can_Part_Mark
''' or are reported as failed.
''' </summary>
Public Class Part_129
    Inherits PartsBase

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Part_129                                                       01/01/2008   08:00:00   '
    ' -----------                                                                            '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private iRow() As DataRow
    ''' <summary>
    ''' Set when Word rejected a call during the document search. CorrectPart reads it to decide
    ''' whether to search a second time.
    ''' </summary>
    Private bolErr As Boolean = False
    ''' <summary>
    ''' True only when a document was found by its full name or by a text box holding "***". It is
    ''' reset at the start of each search.
    ''' </summary>
    Private bFindDoc As Boolean = False

    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Override StartPart                                             01/01/2008   '
        ' ------------------                                                           '
        ' Parameters:                                                                  '
        '  intPartID - Part identifier                                                 '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ' 1. Read the Microsoft Word file
        Dim iDT As DataTable = IntStartPartWinword(intPartID)

        ' 2. Read the records
        iRow = iDT.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' Brings the Word application forward so the candidate works in it.
        objWordApplication.Activate()

    End Sub

    ''' <summary>
    ''' Resets the part mark, scores the document, then adds the part's share of the exam. A part
    ''' mark of 6 with EXAM_PARTS_NO of 3 adds 2 to Can_Mark.
    ''' </summary>
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' CorrectPart                                                    01/01/2008   '
        ' -----------                                                                  '
        ' Parameters:                                                                  '
        '  intPartID - Part identifier                                                 '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try

            ' 1. Get the part record
            MyBase.CorrectPart(intPartID)

            ' 2. Resetting total mark
            objGlobalCandidate.Can_Part_Mark = 0

            ' 3. List questions
            If CheckOpen() = True Then

                ' 3a: Only file is "joint cooperation" with doc extention
                If bFindDoc = True Then
                    ' Subquestion 1598 is awarded only for a matched document. The ActiveDocument
                    ' fallback gets nothing here.
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1598))
                End If

                ' Each question catches its own errors and reports only its own subquestion, so
                ' one failure does not stop the rest.
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()

            ElseIf bolErr = True AndAlso CheckOpen() = True Then

                ' 3a: Only file is "joint cooperation" with doc extention
                If bFindDoc = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1598))
                End If

                Question1()
                Question2()
                Question3()
                Question4()
                Question5()

            End If

            ' 4. Return the part mark
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

            ' 5. Free memory
            Dispose()

        Catch objException As Exception

            ' The error is matched on its COM error code. Any other error is rethrown.
            If TypeOf objException Is System.Runtime.InteropServices.COMException AndAlso CType(objException, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                ' The "RPC server" is unavailable
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' This error can't be solved and we should stop this part
                For intCounter As Integer = 1598 To 1603
                    ' Every subquestion of this part, 1598 to 1603, is reported as failed.
                    ReportQuestion(intCounter)
                Next intCounter

                ' Save the error
                objUnhandledExceptionRegister.UnhandledExceptionWrite(objException)

            Else

                Throw objException

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Only the paragraph list is released. The Word application and document references are left
    ''' as they are.
    ''' </summary>
    Private Sub Dispose()

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Free memory and disposable resources                           20/11/2013   '
        ' ------------------------------------                                         '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ' Release the object array
        If Not arrParagraphs Is Nothing Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If

    End Sub

    Private Function CheckOpen() As Boolean

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Open the Microsoft Word File                                   01/01/2008   '
        ' ----------------------------                                                 '
        ' Return Values:                                                               '
        '  True - No error, False - Can't open the file                                '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim objDocument As Object
        Dim objParagraph As Object
        Dim intSum As Integer
        Dim intCounter As Integer

        Try

            ' 1. Read opened documents number
            intSum = objWordApplication.Documents.Count

        Catch objException As Exception

            If TypeOf objException Is System.Runtime.InteropServices.COMException AndAlso CType(objException, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                ' The "RPC server" is unavailable
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' This error can't be solved and we should stop this part
                For intCounter = 1598 To 1603
                    ReportQuestion(intCounter)
                Next intCounter

                ' Save the error
                objUnhandledExceptionRegister.UnhandledExceptionWrite(objException)

                ' All subquestions have already been reported, so the caller must not score them.
                CheckOpen = False

                Exit Function

            Else

                Throw objException

            End If

        End Try

        Try

            bFindDoc = False

            ' 2. Check if open
            If intSum > 0 Then

                ' Word collections are 1-based, so the loop runs from 1 to Count.
                For objDocument = 1 To objWordApplication.Documents.Count

                    ' 2a. Check if the document is the "English" director file
                    If (objWordApplication.Documents.Item(objDocument).FullName.ToLower = strEnglishFolderPath.ToLower & "\joint cooperation.docx") Or
                       (objWordApplication.Documents.Item(objDocument).FullName.ToLower = strEnglishFolderPath.ToLower & "\strengthening joint cooperation programs.dotx") Then

                        ' 2b. Save the active document
                        objWordDocument = objWordApplication.Documents.Item(objDocument)

                        ' 2c. Found the right document
                        bFindDoc = True

                        ' 2d. Exit
                        Exit For

                    ElseIf objWordApplication.Documents.Item(objDocument).Shapes.Count > 0 Then

                        ' This Exit For only leaves the shape loop. The check on bFindDoc below
                        ' leaves the document loop.
                        For objParagraph = 1 To objWordApplication.Documents.Item(objDocument).Shapes.Count

                            If objWordApplication.Documents.Item(objDocument).Shapes.Item(objParagraph).Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Then

                                If objWordApplication.Documents.Item(objDocument).Shapes.Item(objParagraph).TextFrame.TextRange.Text.Trim = "***" Then

                                    ' 3a. Save the active document
                                    objWordDocument = objWordApplication.Documents.Item(objDocument)

                                    ' 3b. Found the right document
                                    bFindDoc = True

                                    ' 3d. Exit
                                    Exit For

                                End If

                            End If
                        Next

                    End If

                    ' 3c. Found the right document go out
                    If bFindDoc = True Then
                        Exit For
                    End If

                Next

                ' 4. Check if the file founded
                If bFindDoc = False Then
                    ' With no match, the questions still run against whatever document is active,
                    ' but 1598 is not awarded.
                    objWordDocument = objWordApplication.ActiveDocument
                End If

                ' 5. Save the paragraph
                arrParagraphs = New ArrayList

                ' Paragraphs are captured once. Questions 1, 2 and 4 read this snapshot, while
                ' Questions 3 and 5 read objWordDocument directly.
                For Each objParagraph In objWordDocument.Paragraphs
                    arrParagraphs.Add(objParagraph)
                Next objParagraph

                ' 5. The file is opened
                CheckOpen = True

                Exit Function

            End If

            ' 6. No document is opened
            For intCounter = 1598 To 1603
                ' Word is reachable but has no documents, so every subquestion is reported as
                ' failed.
                ReportQuestion(intCounter)
            Next intCounter

            CheckOpen = False

        Catch objException As Exception

            If TypeOf objException Is System.Runtime.InteropServices.COMException AndAlso CType(objException, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then

                If bolErr = True Then

                    ' Rejected again on the caller's single retry, so every subquestion fails
                    For intCounter = 1598 To 1603
                        ReportQuestion(intCounter)
                    Next intCounter

                    CheckOpen = False

                    Exit Function

                End If

                ' The document is busy
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' The flag stays set so the caller repeats the search.
                bolErr = True

                ' The caller tries again
                CheckOpen = False

            Else

                Throw objException

            End If

        End Try

    End Function

    Private Sub Question1()

        Try

            ' If the file not opened
            If arrParagraphs Is Nothing = True Then
                ReportQuestion(1599)
                Exit Sub
            End If

            ' Find the title paragraph
            If GetParargraph("strengthening programs Marlow Venn Confucius", arrParagraphs) Is Nothing Then

                ' The title phrase must be found by GetParargraph. If it is missing, the
                ' subquestion fails.
                ReportQuestion(1599)

            Else

                ' Positive feedback
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1599))

            End If

        Catch

            ReportQuestion(1599)

        End Try

    End Sub

    ''' <summary>
    ''' The mark needs both conditions: the old wording must be gone and the new wording must be
    ''' present.
    ''' </summary>
    Private Sub Question2()

        Try

            ' If the file not opened
            If arrParagraphs Is Nothing = True Then
                ReportQuestion(1600)
                Exit Sub
            End If

            ' In order to reach a better 
            If (GetParargraph("in order to reach a better", arrParagraphs) Is Nothing) = True And (GetParargraph("in order to obtain a better", arrParagraphs) Is Nothing) = False Then

                ' Positive feedback
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1600))

            Else

                ReportQuestion(1600)

            End If

        Catch

            ReportQuestion(1600)

        End Try

    End Sub

    Private Sub Question3()

        ' All four fill properties must match. A matching colour with a non-solid or hidden fill
        ' fails.
        Try

            ' Check pattern
            If objWordDocument.Background.Fill.ForeColor.ObjectThemeColor = -1 And
                objWordDocument.Background.Fill.ForeColor.RGB = 5287936 And
                objWordDocument.Background.Fill.Visible = Microsoft.Office.Core.MsoTriState.msoTrue And
                objWordDocument.Background.Fill.Type = Microsoft.Office.Core.MsoFillType.msoFillSolid Then

                ' Positive feedback
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1601))

            Else

                ReportQuestion(1601)

            End If

        Catch

            ReportQuestion(1601)

        End Try

    End Sub

    Private Sub Question4()

        Dim objParagraph As Object

        Try

            ' If the file not opened
            If arrParagraphs Is Nothing = False Then

                ' Only the last paragraph is checked. An empty list throws here, and the catch
                ' reports 1602.
                objParagraph = arrParagraphs.Item(arrParagraphs.Count - 1)

                ' Check current year
                If InStr(objParagraph.Range.Text.Trim, Now.Year) > 0 And
                    System.Text.RegularExpressions.Regex.IsMatch(objParagraph.Range.Text.Trim, "(?<!\d)0?" & Now.Month & "(?!\d)") And
                    System.Text.RegularExpressions.Regex.IsMatch(objParagraph.Range.Text.Trim, "(?<!\d)0?" & Now.Day & "(?!\d)") Then

                    ' Positive feedback
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1602))

                Else

                    ' Year, month and day are each searched anywhere in the text, month and day as
                    ' whole numbers. Their order and separators are not checked.
                    ReportQuestion(1602)

                End If

            Else

                ReportQuestion(1602)

            End If

        Catch

            ReportQuestion(1602)

        End Try

    End Sub

    Private Sub Question5()

        ' The document must have been saved as the template file in the English folder. A .docx
        ' match scores 1598 but not 1603.
        Try

            ' Check the file name
            If objWordDocument.FullName.ToLower = strEnglishFolderPath.ToLower & "\strengthening joint cooperation programs.dotx" Then

                ' Positive feedback
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1603))

            Else

                ReportQuestion(1603)

            End If

        Catch

            ReportQuestion(1603)

        End Try

    End Sub

End Class
