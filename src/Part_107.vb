' Grades one PowerPoint exam part by inspecting the candidate's presentation through the shared
' PowerPoint application. StartPart opens the part's template. CorrectPart then calls CheckOpen,
' which finds the candidate's presentation, stores its index in IntUserDoc and copies its slides
' into arrSlide. It then runs five checks, and each one either adds its sub-question mark to
' Can_Part_Mark or reports its question ID (1326 to 1330) as failed. CheckOpen must succeed first,
' because the checks index into IntUserDoc, and Dispose releases arrSlide at the end.
Imports Microsoft.Office.Core

Public Class Part_107
    Inherits PartsBase

    ''' <summary>
    ''' 1-based index of the candidate's presentation in Presentations, or -1 when none was found;
    ''' CheckOpen writes it and Question2, Question3 and Question5 read it.
    ''' </summary>
    Private IntUserDoc As Integer = -1
    ''' <summary>
    ''' Set when one of the handled COM error codes occurs; CorrectPart uses it to decide whether to
    ''' retry CheckOpen once.
    ''' </summary>
    Private bolErr As Boolean = False
 
#Region "Start Part"
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim objTable As DataTable
        objTable = IntStartPartPowerPoint(intPartID)
        Dim objRows As DataRow()
        ' The template path comes from the first row whose part ID matches, so a table with no
        ' matching row makes objRows(0) throw.
        objRows = objTable.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' Arguments follow Presentations.Open(FileName, ReadOnly, Untitled, WithWindow): opened
        ' editable, titled and in a visible window.
        objPresentation = objPowerApplication.Presentations.Open(objRows(0).Item("tefl_filePath"), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
        objPowerApplication.Activate()
    End Sub
#End Region

#Region "Correct Part"
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' Reset first so that a repeated correction does not add to a previous part mark.
            objGlobalCandidate.Can_Part_Mark = 0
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
            ' Each part adds its mark divided by the number of parts; for example, a part mark of
            ' 4 with EXAM_PARTS_NO 8 adds 4 / 8 = 0.5.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
            Dispose()
        Catch ex As System.Exception
            ' The exception is matched by its COM error code, so any other error falls through to
            ' the rethrow below.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                ' For this error code the part is regraded from zero, the mark is added only if
                ' the retry finds the presentation, and arrSlide is released either way.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen)
                bolErr = True
                objGlobalCandidate.Can_Part_Mark = 0
                If CheckOpen() Then
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                    objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
                End If
                Dispose()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' For this error code every question is reported as failed and the exception is
                ' logged; no mark is added and Dispose is not called on this path.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen)
                For i As Integer = 1326 To 1330
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try

    End Sub
#End Region

#Region "Dispose"
    ''' <summary>
    ''' Does nothing when no slide list was built, so it can run after a failed search.
    ''' </summary>
    Private Sub Dispose()
        If Not arrSlide Is Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If
    End Sub
#End Region

#Region "Check for opening teamplate"
    Public Function CheckOpen() As Boolean
        Dim intCounter As Integer
        Try
            ' Reading Count probes whether the PowerPoint instance still answers, before any
            ' presentation is inspected.
            intCounter = objPowerApplication.Presentations.Count
        Catch ex As System.Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen)
                bolErr = True
                ' The nested call's result is discarded, and execution continues to the search
                ' below.
                CheckOpen()
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen)
                For i As Integer = 1326 To 1330
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try
        ' Cleared so that an index from an earlier call is not reused if nothing matches now.
        IntUserDoc = -1
        If objPowerApplication.Presentations.Count > 0 Then
            ' Once IntUserDoc is set the remaining presentations are skipped, so the first match
            ' in collection order wins.
            For i As Object = 1 To objPowerApplication.Presentations.Count
                If IntUserDoc = -1 Then
                    Try
                        ' At least four shapes are required because Shapes(4) is read in the test
                        ' below.
                        If objPowerApplication.Presentations.Item(i).Slides(1).Shapes.Count > 3 Then
                            ' The name tests come first and OrElse stops at the first match, so a
                            ' presentation with a matching name is accepted without reading its
                            ' shapes.
                            If objPowerApplication.Presentations.Item(i).Name = "Nordelor Obvedor Intellectual Proprty.pptx" _
                            OrElse objPowerApplication.Presentations.Item(i).Name = "intellectual property.ppsx" _
                            OrElse objPowerApplication.Presentations.Item(i).Slides(1).Shapes(4).TextFrame.TextRange.Text = "***" _
                            OrElse objPowerApplication.Presentations.Item(i).Slides(1).Shapes.Item("Rectangle 17").TextFrame.TextRange.Text.Trim.StartsWith("Nordelor Obvedor organization") Then
                                IntUserDoc = i
                            End If
                        End If
                    Catch ex As System.Exception
                        ' Any failure while reading a presentation, such as a missing "Rectangle
                        ' 17" shape or no first slide, counts as no match, and the search moves
                        ' on.
                        IntUserDoc = -1
                    End Try
                End If
            Next
        End If
        If IntUserDoc <> -1 Then
            ' A fresh list is built on every successful call, replacing any earlier one.
            arrSlide = New ArrayList
            For Each objSlide As Object In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objSlide)
            Next
            Return True
        Else
            ' With no candidate presentation, all five questions are reported as failed.
            For i As Integer = 1326 To 1330
                ReportQuestion(i)
            Next
            Return False
        End If
    End Function
#End Region

#Region "Question1"
    Private Sub Question1()
        Try
            ' The text found anywhere on slide ID 259 fails the question, and this is checked
            ' before slide 258, so the order of the two blocks decides the result.
            objSlide = GetSlideBySlideID(259)
            If Not objSlide Is Nothing Then
                For Each objShape As Object In objSlide.Shapes
                    If objShape.HasTextFrame Then
                        If InStr(objShape.TextFrame.TextRange.Text.Trim, "Registration of trademarks") > 0 Then
                            ReportQuestion(1326)
                            Exit Sub
                        End If
                    End If
                Next
            End If
            objSlide = GetSlideBySlideID(258)
            If Not objSlide Is Nothing Then
                For Each objShape As Object In objSlide.Shapes
                    If objShape.HasTextFrame Then
                        ' Only the shape named "Rectangle 3" on slide ID 258 can earn the mark.
                        If objShape.Name = "Rectangle 3" Then
                            If InStr(objShape.TextFrame.TextRange.Text.Trim, "Registration of trademarks") > 0 Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1326))
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
            ' Reached when the text is on neither slide.
            ReportQuestion(1326)
        Catch ex As System.Exception
            ReportQuestion(1326)
        End Try

    End Sub
#End Region

#Region "Question2"
    Private Sub Question2()
        Try
            ' Only horizontal slide orientation earns the mark.
            If objPowerApplication.Presentations.Item(IntUserDoc).PageSetup.SlideOrientation = MsoOrientation.msoOrientationHorizontal Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1327))
            Else
                ReportQuestion(1327)
            End If
        Catch ex As System.Exception
            ReportQuestion(1327)
        End Try
    End Sub
#End Region

#Region "Question3"
    'The ‘Slide Numbers’ of the “Audience Interactive” should maintain their visibility.
    Private Sub Question3()
        Try
            Dim bolSucc As Boolean = False
            Dim intSlideID As Integer = 0
            ' Every slide must show its slide number; the first slide that doesn't, or that
            ' GetSlideBySlideID cannot find, fails the question.
            For i As Object = 1 To objPowerApplication.Presentations.Item(IntUserDoc).Slides.Count
                intSlideID = objPowerApplication.Presentations.Item(IntUserDoc).Slides(i).SlideID
                objSlide = GetSlideBySlideID(intSlideID)
                If Not objSlide Is Nothing Then
                    If objSlide.HeadersFooters.SlideNumber.Visible = MsoTriState.msoTrue Then
                        bolSucc = True
                    Else
                        ReportQuestion(1328)
                        Exit Sub
                    End If
                Else
                    ReportQuestion(1328)
                    Exit Sub
                End If
            Next
            ' bolSucc is set only when at least one slide passed, so a presentation with no slides
            ' earns no mark and is not reported.
            If bolSucc Then objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1328))
        Catch ex As System.Exception
            ReportQuestion(1328)
        End Try
    End Sub
#End Region

#Region "Question4"
    Private Sub Question4()
        ' Slide ID 260 must have layout value 1; declared as Object so the comparison with the COM
        ' property is late-bound.
        Dim intLayout As Object = 1
        Try
            objSlide = GetSlideBySlideID(260)
            If Not objSlide Is Nothing Then
                If objSlide.Layout = intLayout Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1329))
                Else
                    ReportQuestion(1329)
                End If
            Else
                ReportQuestion(1329)
            End If
        Catch ex As System.Exception
            ReportQuestion(1329)
        End Try
    End Sub
#End Region

#Region "Question5"
    '"The created PowerPoint presentation named “intellectual property” should be saved in A5 folder. "
    Private Sub Question5()
        Try
            ' Case-insensitive comparison of the full path; for example, with strEnglishFolderPath
            ' "C:\Exam" the file must be "c:\exam\intellectual property.ppsx", so a .pptx copy or
            ' a file in another folder fails.
            If objPowerApplication.Presentations.Item(IntUserDoc).FullName.ToLower() = strEnglishFolderPath.ToLower() & "\intellectual property.ppsx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1330))
            Else
                ReportQuestion(1330)
            End If
        Catch ex As System.Exception
            ReportQuestion(1330)
        End Try
    End Sub
#End Region

End Class
