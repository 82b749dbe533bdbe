' Grades one exam part by inspecting the presentations open in a PowerPoint instance. StartPart
' opens the part's source presentation. CorrectPart resets the part mark, then calls CheckOpen,
' which searches the open presentations for the candidate's document and a system document and
' records their indexes in IntUserDoc and IntSysDoc. Only after that search succeeds do the five
' question checks run: each adds its sub-question mark or reports the question as failed. Two
' specific COM error codes lead to a message, and then either a retry or a failure report for
' question IDs 143 to 148.
Imports Microsoft.Office.Core
Imports System.Data.SqlServerCe
Imports System.Collections
Imports System.Threading.Thread

Public Class Part_16
    Inherits PartsBase

#Region "Variables"
    ''' <summary>
    ''' 1-based index into Presentations of the candidate's document, or -1 when none matched;
    ''' CheckOpen sets it, and Question2, Question4 and the slide list read it.
    ''' </summary>
    Private IntUserDoc As Integer = -1
    ''' <summary>
    ''' 1-based index of the system document, or -1; only Question5 reads it, and with -1 the Item
    ''' call there throws, so that question is reported failed.
    ''' </summary>
    Private IntSysDoc As Integer = -1
    ''' <summary>
    ''' Set when the first handled COM error code is caught, in CheckOpen or CorrectPart. While set,
    ''' CheckOpen stops reporting failures itself, and CorrectPart then makes a second search.
    ''' Nothing in this class resets it.
    ''' </summary>
    Private bolErr As Boolean = False
#End Region

    ''' <summary>
    ''' Opens every row's file whose path contains the fixed file name, editable and in a window; if
    ''' several rows match, objPresentation ends up holding the last one opened.
    ''' </summary>
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        'Start Power Point
        Dim drCurrent As DataRow
        For Each drCurrent In GlobalMethods.IntStartPartPowerPoint(intPartID).Rows
            If CStr(drCurrent.Item("tefl_filePath")).Contains("معلومات حول الامتحان.pptx") Then
                objPresentation = objPowerApplication.Presentations.Open(drCurrent.Item("tefl_filePath"), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
            End If
        Next
        ' Runs even when no row matched, so PowerPoint is brought forward in every case.
        objPowerApplication.Activate()
    End Sub


    ''' <summary>
    ''' The part mark collects the 143 mark plus each passed question, then is divided by the number
    ''' of exam parts and added to the candidate mark; for example, a part mark of 60 with 6 parts
    ''' adds 10.
    ''' </summary>
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)

            'Reset Part Mark
            objGlobalCandidate.Can_Part_Mark = 0

            'Check if Can Load
            If Me.CheckOpen Then
                'Add Part Mark
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(143))
                ' The 143 mark is credited as soon as the candidate's document is found, before
                ' any question is checked; Question1 and Question3 depend on the slide list that
                ' CheckOpen has just built.
                Call Question1()
                Call Question2()
                Call Question3()
                Call Question4()
                Call Question5()
            Else
                ' Reached when CheckOpen returned False. If bolErr is still False, CheckOpen has
                ' already reported every question, so nothing more happens here; otherwise one
                ' more search is made.
                If bolErr = True Then
                    If Me.CheckOpen Then
                        'Add Part Mark
                        objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(143))
                        Call Question1()
                        Call Question2()
                        Call Question3()
                        Call Question4()
                        Call Question5()
                    Else
                        Dim intCurrentQuestionID As Integer
                        ' Covers six IDs: the part-level 143 plus 144 to 148, one for each
                        ' question method.
                        For intCurrentQuestionID = 143 To 148
                            MyBase.ReportQuestion(intCurrentQuestionID, False)
                        Next
                    End If
                End If
            End If

            'Set Can Mark
            objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)

            'Dispose
            Me.Dispose()
        Catch ex As Exception
            ' The match is on the COM error code, so any other error falls through to Throw.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                'Show Error Message
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' The retry below is outside any Try, so a second failure propagates to the
                ' caller.
                bolErr = True

                'Try Again.
                If Me.CheckOpen Then
                    'Add Part Mark
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(143))
                    Call Question1()
                    Call Question2()
                    Call Question3()
                    Call Question4()
                    Call Question5()
                Else
                    Dim intCurrentQuestionID As Integer
                    For intCurrentQuestionID = 143 To 148
                        MyBase.ReportQuestion(intCurrentQuestionID, False)
                    Next
                End If

                'Set Can Mark
                objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)

                'Dispose
                Me.Dispose()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                'Show Error Message
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' On this code the candidate mark is not updated and Dispose is not called; all
                ' six IDs are marked failed and the exception is logged.
                Dim intCurrentQuestionID As Integer
                For intCurrentQuestionID = 143 To 148
                    MyBase.ReportQuestion(intCurrentQuestionID, False)
                Next

                'Set Unhandled Exception
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Only drops the slide list, so that the next CheckOpen rebuilds it; no presentation is
    ''' closed.
    ''' </summary>
    Private Sub Dispose()
        If Not arrSlide Is Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a candidate document was found, and in that case it also fills
    ''' arrSlide with that document's slides.
    ''' </summary>
    Public Function CheckOpen() As Boolean
        Dim objSlideCount As Integer
        Try
            ' Touches the COM application first, so that a rejected or failed connection is caught
            ' here rather than in the middle of the search.
            objSlideCount = objPowerApplication.Presentations.Count
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                'Show Error Message
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                ' bolErr is set before retrying, so if the retried call finds nothing it leaves
                ' the failure reporting to CorrectPart. Once the retry returns, execution
                ' continues to the search below.
                bolErr = True

                'Try Again.
                CheckOpen()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                'Show Error Message
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)

                Dim intCurrentQuestionID As Integer
                For intCurrentQuestionID = 143 To 148
                    MyBase.ReportQuestion(intCurrentQuestionID, False)
                Next

                'Set Unhandled Exception
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

                Return False
            Else
                Throw ex
            End If
        End Try

        'Reset
        'Every time we check again.
        IntUserDoc = -1
        ' Both indexes are cleared on every call, so a match from an earlier search cannot carry
        ' over.
        IntSysDoc = -1

        'User Documents
        'Check Open Power Point
        If objPowerApplication.Presentations.Count > 0 Then
            Dim Item As Object
            ' Presentations is 1-based; the Object counter is used directly as the index and
            ' stored in the index fields.
            For Item = 1 To objPowerApplication.Presentations.Count
                ' The first presentation that matches wins; after that this block is skipped. The
                ' user and system checks are independent, so one presentation can fill both roles.
                If IntUserDoc = -1 Then
                    Try
                        ' Requires more than two shapes on the first slide; a presentation with no
                        ' slides throws here and is skipped.
                        If objPowerApplication.Presentations.Item(Item).Slides(1).Shapes.Count > 2 Then
                            ' OrElse stops at the first test that passes. If a later test that is
                            ' reached throws, the presentation is dropped.
                            ' The count check above keeps Shapes(3) in range.
                            If objPowerApplication.Presentations.Item(Item).Name = "شهادة المهارات في تقنية المعلومات.pptx" OrElse objPowerApplication.Presentations.Item(Item).Slides(1).Shapes(3).TextFrame.TextRange.Text = "***" OrElse objPowerApplication.Presentations.Item(Item).Slides(1).Shapes.Item(1).TextFrame.TextRange.Text.Trim.StartsWith("مركز كامبردج الدولي") Then
                                IntUserDoc = Item
                            End If
                        End If
                    Catch ex As Exception
                        ' Any error while reading names, shapes or text leaves the presentation
                        ' unmatched, and the loop goes on to the next one.
                        IntUserDoc = -1
                    End Try
                End If
                If IntSysDoc = -1 Then
                    Try
                        ' Shapes.Item("Rectangle 2") throws when no shape has that name; it is only
                        ' reached when neither name matches.
                        If objPowerApplication.Presentations.Item(Item).Name = "معلومات حول الامتحان.pptx" OrElse objPowerApplication.Presentations.Item(Item).Name = "الدبلوم الدولي في إدارة الأعمال.pptx" OrElse Trim(objPowerApplication.Presentations.Item(Item).Slides(1).Shapes.Item("Rectangle 2").TextFrame.TextRange.Text.Trim.StartsWith("الرجاء تعبئة البيانات أدناه للحصول على معلومات إضافية")) Then
                            IntSysDoc = Item
                        End If
                    Catch ex As Exception
                        ' A missing shape named "Rectangle 2" lands here, so that presentation
                        ' simply does not count as the system document.
                        IntSysDoc = -1
                    End Try
                End If
            Next
        End If

        If Not IntUserDoc = -1 Then
            arrSlide = New ArrayList()

            Dim objSlide As Object
            ' Slides are added in presentation order.
            For Each objSlide In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objSlide)
            Next

            Return True
        Else
            ' After a rejected call the caller searches again and reports a failure itself.
            If Not bolErr Then
                Dim intCurrentQuestionID As Integer
                For intCurrentQuestionID = 143 To 148
                    MyBase.ReportQuestion(intCurrentQuestionID, False)
                Next
            End If

            Return False
        End If
    End Function

#Region "Questions"
    ''' <summary>
    ''' Fails at once if any text shape on GetSlide(0) still holds the first phrase. Credit is given
    ''' only when the shape named "Rectangle 3" holds the second phrase. For example, a slide that
    ''' has both phrases fails, because the first loop exits before the second loop runs.
    ''' </summary>
    Private Sub Question1()
        Try
            objSlide = GetSlide(0)
            If Not objSlide Is Nothing Then
                Dim objShape As Object
                For Each objShape In objSlide.Shapes
                    If objShape.HasTextFrame Then
                        ' InStr returns a 1-based position, or 0 when the phrase is absent; it is
                        ' checked against the trimmed text.
                        If InStr(objShape.TextFrame.TextRange.Text.Trim, "الخطط الأولية المستقبلية") > 0 Then
                            MyBase.ReportQuestion(144, False)
                            Exit Sub
                        End If
                    End If
                Next
                For Each objShape In objSlide.Shapes
                    If objShape.HasTextFrame Then
                        If objShape.Name = "Rectangle 3" Then
                            If InStr(objShape.TextFrame.TextRange.Text.Trim, "المؤهلات المهنية") > 0 Then
                                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(144))
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
            ' Reached when the slide is Nothing or no shape named "Rectangle 3" holds the phrase.
            MyBase.ReportQuestion(144, False)
        Catch ex As Exception
            MyBase.ReportQuestion(144, False)
        End Try
    End Sub

    Private Sub Question2()
        Try
            ' Only the exact lowercased template name passes; any COM error is caught and counts
            ' as a fail.
            If objPowerApplication.Presentations.Item(IntUserDoc).TemplateName.ToLower = "أيون" Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(145))
            Else
                MyBase.ReportQuestion(145, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(145, False)
        End Try
    End Sub

    ''' <summary>
    ''' Gives credit only when no text shape on GetSlide(1) holds the phrase and the shape named
    ''' "Text Box 3" on GetSlide(2) does. If GetSlide(1) has no shapes, the question fails.
    ''' </summary>
    Private Sub Question3()
        Try
            objSlide = GetSlide(1)
            If Not objSlide Is Nothing Then
                If objSlide.Shapes.Count > 0 Then
                    Dim objShape As Object
                    For Each objShape In objSlide.Shapes
                        If objShape.HasTextFrame Then
                            If InStr(objShape.TextFrame.TextRange.Text.Trim, "دبلوم المعلمين والمتدربين") > 0 Then
                                MyBase.ReportQuestion(146, False)
                                Exit Sub
                            End If
                        End If
                    Next
                    ' If GetSlide(2) returns Nothing, the For Each below throws and the Catch
                    ' reports the question failed.
                    objSlide = GetSlide(2)
                    For Each objShape In objSlide.Shapes
                        If objShape.HasTextFrame Then
                            If objShape.Name = "Text Box 3" Then
                                If InStr(objShape.TextFrame.TextRange.Text.Trim, "دبلوم المعلمين والمتدربين") > 0 Then
                                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(146))
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                    MyBase.ReportQuestion(146, False)
                Else
                    MyBase.ReportQuestion(146, False)
                End If
            Else
                MyBase.ReportQuestion(146, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(146, False)
        End Try
    End Sub

    ''' <summary>
    ''' Every slide, looked up by its SlideID, must show a visible footer containing the phrase; the
    ''' first slide that falls short reports a fail and stops the check. A document with no slides
    ''' leaves BolFound False, so nothing is added and nothing is reported.
    ''' </summary>
    Private Sub Question4()
        Try
            Dim BolFound As Boolean = False
            Dim IntSlideId As Integer = 0
            For i = 1 To objPowerApplication.Presentations.Item(IntUserDoc).Slides.Count
                IntSlideId = objPowerApplication.Presentations.Item(IntUserDoc).Slides(i).SlideID
                objSlide = GetSlideBySlideID(IntSlideId)
                If Not objSlide Is Nothing Then
                    If objSlide.HeadersFooters.Footer.Visible = MsoTriState.msoTrue Then
                        ' The InStr position is used as the condition, so any nonzero position
                        ' counts as found.
                        If InStr(objSlide.HeadersFooters.Footer.Text, "عالم الطبيعة") Then
                            BolFound = True
                        Else
                            MyBase.ReportQuestion(147, False)
                            Exit Sub
                        End If
                    Else
                        MyBase.ReportQuestion(147, False)
                        Exit Sub
                    End If
                Else
                    MyBase.ReportQuestion(147, False)
                    Exit Sub
                End If
            Next
            If BolFound Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(147))
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(147, False)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' Needs both the saved state and the exact lowercased full path, which is the folder
            ' path plus the fixed file name.
            If objPowerApplication.Presentations.Item(IntSysDoc).Saved = MsoTriState.msoTrue And objPowerApplication.Presentations.Item(IntSysDoc).FullName.ToLower = strArabicFolderPath + "\الدبلوم الدولي في إدارة الأعمال.pptx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(148))
            Else
                MyBase.ReportQuestion(148, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(148, False)
        End Try
    End Sub
#End Region

End Class
