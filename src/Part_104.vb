' Grades a candidate's PowerPoint part. StartPart opens the exam presentation for the part, and
' CorrectPart then scores it. CheckOpen finds the candidate's presentation among those open, saves
' its index in IntUserDoc and its slides in arrSlide. Question1 to Question5 then each add a
' sub-question mark to Can_Part_Mark or report the sub-question. Two COM error codes get their own
' handling: one shows a message and retries the checks, and the other shows a message, reports
' sub-questions 1297 to 1303 and logs the error.
Imports Microsoft.Office.Core

Public Class Part_104
    Inherits PartsBase

    ''' <summary>
    ''' One-based index into Presentations of the candidate's document, or -1 when none matched;
    ''' CheckOpen sets it and Question5 reads it, so CheckOpen must run before the questions.
    ''' </summary>
    Dim IntUserDoc As Integer = -1
    ''' <summary>
    ''' Set when the first special COM error code is caught; CorrectPart's Else branch makes a
    ''' second CheckOpen attempt only when this is set.
    ''' </summary>
    Dim bolErr As Boolean = False

    Public Overrides Sub StartPart(intPartID As Integer)
        Dim dtbParts As DataTable = IntStartPartPowerPoint(intPartID)
        ' Only the first row matching the part ID is used; an empty result makes drPartRow(0)
        ' throw.
        Dim drPartRow As DataRow() = dtbParts.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' Opens the file from the row's tefl_filePath as not read-only, not untitled and with a
        ' window, then brings PowerPoint to the front.
        objPresentation = objPowerApplication.Presentations.Open(drPartRow(0).Item("tefl_filePath"), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
        objPowerApplication.Activate()
    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' Reset so that marks earned in an earlier part are not counted again.
            objGlobalCandidate.Can_Part_Mark = 0
            If CheckOpen() Then
                Call Question1()
                Call Question2()
                Call Question3()
                Call Question4()
                Call Question5()
            Else
                ' CheckOpen can return False after its own retry path has set bolErr, so a second
                ' full search is tried before giving up.
                If bolErr = True Then
                    If CheckOpen() Then
                        Call Question1()
                        Call Question2()
                        Call Question3()
                        Call Question4()
                        Call Question5()
                    End If
                End If
            End If
            ' The part mark is averaged over the exam parts, e.g. Can_Part_Mark 6 with
            ' EXAM_PARTS_NO 3 adds 2 to Can_Mark.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
            Me.Dispose()
        Catch ex As Exception
            ' Errors are matched by their COM error code. Any other error falls through to the
            ' rethrow.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' Zeroed again so that marks added before the exception are not counted twice when
                ' all five checks rerun.
                objGlobalCandidate.Can_Part_Mark = 0
                If CheckOpen() Then
                    Call Question1()
                    Call Question2()
                    Call Question3()
                    Call Question4()
                    Call Question5()
                End If
                objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
                Me.Dispose()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                ' Covers every sub-question of this part, so each is recorded as failed and no
                ' mark is added.
                For intIterator As Integer = 1297 To 1303
                    ReportQuestion(intIterator)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Empties and drops the cached slide list so the next CheckOpen builds a fresh one.
    ''' </summary>
    Private Sub Dispose()
        If Not arrSlide Is Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If
    End Sub
    Private Function CheckOpen() As Boolean

        Dim TotlaFilesOpned As Integer
        Try
            ' Reading Count is where a lost or busy PowerPoint connection first surfaces.
            TotlaFilesOpned = objPowerApplication.Presentations.Count
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' The result of this retry is returned as the result of this search.
                Return CheckOpen()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intIterator As Integer = 1297 To 1303
                    ReportQuestion(intIterator)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try
        ' Reset before the search so an index from an earlier call is not reused.
        IntUserDoc = -1
        If TotlaFilesOpned > 0 Then
            For cnt2 = 1 To objPowerApplication.Presentations.Count
                ' The first matching presentation wins; later presentations are skipped once
                ' IntUserDoc is set.
                If IntUserDoc = -1 Then
                    Try
                        Dim ObjParts = objPowerApplication.Presentations.Item(cnt2)
                        ' Requiring more than three shapes on slide 1 ensures Shapes(3) exists for
                        ' the text test.
                        If ObjParts.Slides(1).Shapes.Count > 3 Then
                            ' The names are tested first and OrElse stops at the first match, so a
                            ' matching name is not lost when Shapes(3) has no text frame.
                            If (objPowerApplication.Presentations.Item(cnt2).Name = "Northwind Language Services.pptx" _
                                OrElse objPowerApplication.Presentations.Item(cnt2).Name = "action plan.pptx" _
                                OrElse objPowerApplication.Presentations.Item(cnt2).Slides(1).Shapes(3).TextFrame.TextRange.Text = "***") Then
                                IntUserDoc = cnt2
                            End If
                        End If
                    Catch ex As Exception
                        ' Any error while inspecting one presentation counts as no match, and the
                        ' loop moves on to the next one.
                        IntUserDoc = -1
                    End Try

                End If
            Next
        End If
        If IntUserDoc <> -1 Then
            arrSlide = New ArrayList
            ' arrSlide holds the chosen presentation's slides in slide order.
            For Each objSlideTemp In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objSlideTemp)
            Next
            Return True
        Else
            ' With no candidate document found, all seven sub-questions are reported and the
            ' caller skips the checks.
            For intIterator As Integer = 1297 To 1303
                ReportQuestion(intIterator)
            Next
            Return False
        End If
    End Function
    Private Sub Question1()

        ' No. 1297
        Dim transTypeNone As Object = 16
        Try

            objSlide = GetSlide(1)
            If Not objSlide Is Nothing Then
                ' The comparison is late-bound because transTypeNone is an Object holding 16.
                If objSlide.Layout = transTypeNone Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1297))
                Else
                    ReportQuestion(1297)
                End If
            Else
                ReportQuestion(1297)
            End If
        Catch ex As Exception
            ReportQuestion(1297)
        End Try
    End Sub
    Private Sub Question2()

        ' No. 1298
        Try

            ' The mark is given when this lookup returns Nothing, so the check passes only if the
            ' slide with ID 261 is absent.
            objSlide = GetSlideBySlideID(261)

            If objSlide Is Nothing Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1298))
            Else
                ReportQuestion(1298)
            End If
        Catch ex As Exception
            ReportQuestion(1298)
        End Try
    End Sub
    Private Sub Question3()

        ' No. 1299
        Try

            objSlide = GetSlideBySlideID(257)
            Dim objShape As Object
            If Not objSlide Is Nothing Then

                ' First pass: any text shape whose trimmed text still starts with the old heading
                ' fails the sub-question at once, even if the new text is also present.
                For Each objShape In objSlide.Shapes
                    If objShape.HasTextFrame Then

                        If objShape.TextFrame.TextRange.Text.Trim.StartsWith("Fabrikam Advisory Group") Then

                            ReportQuestion(1299)
                            Exit Sub
                        End If
                    End If
                Next

                For Each objShape In objSlide.Shapes
                    If objShape.HasTextFrame Then

                        ' Second pass needs both a shape name ending in "Rectangle 17" and trimmed
                        ' text starting with the new heading.
                        If objShape.Name.EndsWith("Rectangle 17") Then
                            If objShape.TextFrame.TextRange.Text.Trim.StartsWith("Northwind Language Services") Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1299))
                                Exit Sub
                            End If
                        End If
                    End If
                Next

                ' Reached when no shape passed the second pass.
                ReportQuestion(1299)
            Else
                ReportQuestion(1299)
            End If
        Catch ex As Exception
            ReportQuestion(1299)
        End Try
    End Sub
    Private Sub Question4()

        Try

            Const strText As String = "Why We Are Different"
            objSlide = GetSlideBySlideID(260)
            ' Records whether a heading shape was found; because of Exit For only the first such
            ' shape is graded.
            Dim blnFoundText As Boolean = False
            If Not objSlide Is Nothing Then
                Dim objShape As Object
                For Each objShape In objSlide.Shapes
                    ' A shape without a text frame is skipped.
                    If objShape.HasTextFrame AndAlso objShape.TextFrame.TextRange.Text.Trim.StartsWith(strText) Then
                        blnFoundText = True
                        ' The three font tests are independent, e.g. bold at size 40 but not
                        ' italic marks 1300 and 1302 and reports 1301.
                        With objShape.TextFrame.TextRange.Font
                            If .Bold = MsoTriState.msoTrue Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1300))
                            Else
                                ReportQuestion(1300)
                            End If
                            If .Italic = MsoTriState.msoTrue Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1301))
                            Else
                                ReportQuestion(1301)
                            End If
                            ' Size must equal exactly 40 points.
                            If .Size = 40 Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1302))
                            Else
                                ReportQuestion(1302)
                            End If
                        End With
                        Exit For
                    End If
                Next
            End If
            ' With no matching heading, all three font sub-questions are reported.
            If blnFoundText = False Then
                For i As Integer = 1300 To 1302
                    ReportQuestion(i)
                Next
            End If
        Catch ex As Exception
            ' An exception reports all three sub-questions, including any that were already marked
            ' before it.
            For i As Integer = 1300 To 1302
                ReportQuestion(i)
            Next
        End Try
    End Sub
    Private Sub Question5()

        ' No. 1303
        Try


            ' IntUserDoc comes from the last CheckOpen call.
            If IntUserDoc > 0 Then
                Dim objUserDoc = objPowerApplication.Presentations.Item(IntUserDoc)
                ' Saved is compared with msoTrue, so any other state counts as unsaved.
                Dim blnSave = objUserDoc.Saved = MsoTriState.msoTrue
                ' The full path is compared case-insensitively with strEnglishFolderPath plus a
                ' backslash and the file name, so a folder path that ends in a backslash never
                ' matches.
                If blnSave And objPowerApplication.Presentations.Item(IntUserDoc).FullName.ToLower = strEnglishFolderPath.ToLower + "\" & "action plan.pptx" Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1303))
                Else
                    ReportQuestion(1303)
                End If
            Else
                ReportQuestion(1303)
            End If


        Catch ex As Exception
            ReportQuestion(1303)
        End Try
    End Sub
End Class
