' Grades one PowerPoint exam part by opening the task file, then finding the candidate's
' presentation among those open in PowerPoint and checking seven sub-questions, numbered 91 to 97,
' across five checks. StartPart must run first. CorrectPart then calls CheckOpen, which picks the
' presentation and copies its slides into arrSlide. Question1 to Question5 then inspect the
' slides, and each either adds to Can_Part_Mark or passes the failed sub-question number to
' ReportQuestion. The part total is divided by the exam's part count and added to the candidate's
' overall mark, and Dispose then clears arrSlide.
Imports Microsoft.Office.Core

Public Class Part_10
    Inherits PartsBase

    ''' <summary>
    ''' Index of the candidate's presentation in the 1-based Presentations collection, or -1 when
    ''' none matched; CheckOpen sets it and Question5 reads it again.
    ''' </summary>
    Dim IntUserDoc As Integer = -1
    ''' <summary>
    ''' Only ever set to True, by the first handled COM error code in CheckOpen or CorrectPart, and
    ''' never cleared in this class.
    ''' </summary>
    Dim bolErr As Boolean = False
    Public Sub New()

    End Sub
    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        Dim dt As DataTable = intStartPartPowerPoint(intPartID)
        ' Keeps only the rows whose exam-part column equals intPartID; at least one row must
        ' match, otherwise rows(0) throws.
        Dim rows() As DataRow = dt.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' Opens the stored file as editable (ReadOnly false), as a titled file (Untitled false)
        ' and in a visible window, then brings PowerPoint to the front.
        objPresentation = objPowerApplication.Presentations.Open(rows(0)("tefl_filePath"), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
        objPowerApplication.Activate()

    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)

            ' Reset so that the checks below build this part's mark from zero.
            objGlobalCandidate.Can_Part_Mark = 0

            If CheckOpen() = True Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()

            ElseIf bolErr = True Then
                ' Reached when CheckOpen returned False while bolErr is True, whether it was set
                ' just now or on an earlier call; the scan is tried once more, and grading runs
                ' only if that try finds the presentation.
                If CheckOpen() = True Then

                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()

                End If
            End If

            ' Each part weighs equally: a part mark of 10 with EXAM_PARTS_NO of 5 adds 2 to
            ' Can_Mark. This line also runs when nothing was graded, and then adds zero.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

            Dispose()
        Catch ex As Exception
            ' Only these two COM error codes are handled. Any other exception is rethrown.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                ' First handled code: the candidate is warned, grading restarts from a zero part
                ' mark and, if the presentation is found, the result is still added.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.Nothing), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                bolErr = True
                objGlobalCandidate.Can_Part_Mark = 0
                If CheckOpen() = True Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                End If
                objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
                Dispose()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' Second handled code: the message gets the part number, every sub-question from
                ' 91 to 97 is reported, the exception is logged and no mark is added for this
                ' part.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                For i = 91 To 97
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Releases only the slide list built by CheckOpen; the presentation itself stays open.
    ''' </summary>
    Private Sub Dispose()
        If Not arrSlide Is Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Returns True after choosing the candidate's presentation and loading its slides; when it
    ''' returns False, sub-questions 91 to 97 have already been reported, so callers simply skip
    ''' grading.
    ''' </summary>
    Private Function CheckOpen() As Boolean
        Dim count As Integer

        Try
            count = objPowerApplication.Presentations.Count
        Catch ex As Exception

            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.Nothing), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' Retries the whole check after the warning; the recursion stops once Count can be
                ' read or a different error occurs.
                Return CheckOpen()

            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                For i = 91 To 97
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try
        ' Reset before each scan so that a match from an earlier call is not reused.
        IntUserDoc = -1

        If count > 0 Then
            For i = 1 To objPowerApplication.Presentations.Count
                ' Only the first matching presentation is taken; later ones are still looped over
                ' but not tested.
                If IntUserDoc = -1 Then
                    Try
                        ' Slide 1 must have at least four shapes before Shapes(4) is read. A
                        ' file-name match also counts only when that holds. The names are tested
                        ' first and OrElse stops at the first match, so a matching name is not
                        ' lost when Shapes(4) has no text frame.
                        If objPowerApplication.Presentations.Item(i).Slides(1).Shapes.Count > 3 AndAlso (objPowerApplication.Presentations.Item(i).Name = "دار الواحة للكتب.pptx" OrElse _
                            objPowerApplication.Presentations.Item(i).Name = "خطة العمل.pptx" OrElse _
                            objPowerApplication.Presentations.Item(i).Slides(1).Shapes(4).TextFrame.TextRange.Text = "***") Then

                            IntUserDoc = i

                        End If
                    Catch ex As Exception
                        ' An error while reading one presentation, such as a missing first slide,
                        ' rules that presentation out, and the scan moves on.
                        IntUserDoc = -1
                    End Try
                End If
            Next
        End If

        If IntUserDoc <> -1 Then
            arrSlide = New Collections.ArrayList

            ' Copies the COM Slides collection into a plain list, which is held until Dispose
            ' clears it.
            For Each objslide In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objslide)
            Next
            Return True
        Else
            For i = 91 To 97
                ReportQuestion(i)
            Next
            Return False
        End If

    End Function

    Private Sub Question1()
        ' The layout value that the slide returned by GetSlide(1) must have to earn sub-question
        ' 91.
        Dim objLayout As Object = 16
        Try
            objSlide = GetSlide(1)
            ' A missing slide and a wrong layout are both reported the same way.
            If Not objSlide Is Nothing AndAlso objSlide.Layout = objLayout Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(91))
            Else
                ReportQuestion(91)

            End If

        Catch ex As Exception
            ReportQuestion(91)
        End Try

    End Sub
    Private Sub Question2()
        Try
            ' Sub-question 92 is earned only when GetSlideBySlideID(261) returns Nothing; a slide
            ' that is still found fails it.
            objSlide = GetSlideBySlideID(261)

            If objSlide Is Nothing Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(92))
            Else
                ReportQuestion(92)
            End If
        Catch ex As Exception
            ReportQuestion(92)
        End Try
    End Sub
    Private Sub Question3()
        Dim obj
        Try
            objSlide = GetSlide(0)
            If Not objSlide Is Nothing Then

                ' Any text shape that still starts with the first phrase fails 93 at once, even if
                ' the expected text is also present elsewhere.
                For Each obj In objSlide.Shapes
                    If obj.HasTextFrame Then
                        If obj.TextFrame.TextRange.Text.Trim.StartsWith("مكتب الريادة للخدمات") Then
                            ReportQuestion(93)
                            Exit Sub
                        End If
                    End If
                Next
                ' Only a text shape whose name ends in Rectangle 17 counts, and its trimmed text
                ' must start with the expected phrase; the first such match earns the mark.
                For Each obj In objSlide.Shapes
                    If obj.HasTextFrame Then
                        If obj.Name.EndsWith("Rectangle 17") Then
                            If obj.TextFrame.TextRange.Text.Trim.StartsWith("دار الواحة للكتب") Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(93))
                                Exit Sub
                            End If
                        End If
                    End If
                Next

                ReportQuestion(93)
            Else
                ReportQuestion(93)
            End If
        Catch ex As Exception
            ReportQuestion(93)
        End Try
    End Sub
    Private Sub Question4()
        Dim objShape
        Dim I As Integer

        Try
            objSlide = GetSlideBySlideID(260)
            Dim bolQ As Boolean = False

            If Not objSlide Is Nothing Then
                For Each objShape In objSlide.Shapes
                    ' A shape without a text frame is skipped.
                    If objShape.HasTextFrame AndAlso objShape.TextFrame.TextRange.Text.Trim.StartsWith("بماذا نتميز عن غيرنا") Then
                        bolQ = True
                        ' Bold, italic and size are read from the font of the whole text range and
                        ' checked independently, so 94, 95 and 96 are each earned or reported on
                        ' their own.
                        With objShape.TextFrame.TextRange.Font
                            If .Bold = MsoTriState.msoTrue Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(94))
                            Else
                                ReportQuestion(94)
                            End If


                            If .Italic = MsoTriState.msoTrue Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(95))
                            Else
                                ReportQuestion(95)
                            End If

                            If .Size = 40 Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(96))
                            Else
                                ReportQuestion(96)
                            End If

                        End With
                        ' Only the first shape carrying the heading is graded.
                        Exit Sub
                    End If
                Next
            End If
            ' When no shape carries the heading, all three formatting sub-questions fail.
            If bolQ = False Then
                For I = 94 To 96
                    ReportQuestion(I)
                Next
            End If

        Catch ex As Exception
            For I = 94 To 96
                ReportQuestion(I)
            Next
        End Try
    End Sub
    Private Sub Question5()
        Try
            ' Requires a found presentation, no unsaved changes, and a lowercased full path equal
            ' to strArabicFolderPath plus the expected file name; the folder path is compared as
            ' stored, so it matches only if it has no capitals.
            If IntUserDoc > 0 AndAlso (objPowerApplication.Presentations.Item(IntUserDoc).Saved = MsoTriState.msoTrue And objPowerApplication.Presentations.Item(IntUserDoc).FullName.ToLower = strArabicFolderPath & "\خطة العمل.pptx") Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(97))
            Else
                ReportQuestion(97)
            End If

        Catch ex As Exception
            ReportQuestion(97)
        End Try
    End Sub
End Class
