' Scores one exam part done in PowerPoint. StartPart opens the exam's instruction presentation.
' CorrectPart then calls CheckOpen, which finds the candidate's and the system's presentations
' among those open, stores their indices in fields and copies the candidate's slides into
' arrSlide. Only when the candidate's presentation is found does it add the 1349 mark and run
' Question1 to Question5 in order, each adding its sub-question mark or reporting it. The part
' total is then added, as a share, to the overall mark. Two COM error codes are handled: one by
' warning and retrying, the other by reporting every sub-question.
Imports Microsoft.Office.Core

Public Class Part_110
    Inherits PartsBase


#Region "Variables"

    ''' <summary>
    ''' One-based index into Presentations of the candidate's presentation, or -1 while none has
    ''' been found; CheckOpen resets it on every call.
    ''' </summary>
    Private IntUserDoc As Integer = -1
    ''' <summary>
    ''' One-based index of the system's presentation, or -1; Question5 reads it, and -1 makes its
    ''' Item call throw, so 1354 is reported.
    ''' </summary>
    Private IntSysDoc As Integer = -1
    ''' <summary>
    ''' Set when the first handled COM error code is caught; it makes CorrectPart try CheckOpen
    ''' again and stops CheckOpen from reporting, so the sub-questions are reported only once.
    ''' </summary>
    Private bolErr As Boolean = False

#End Region


#Region "SubRoutines"

    ''' <summary>
    ''' Opens only the rows whose path contains the instruction file name; if several rows match,
    ''' objPresentation holds the last one opened.
    ''' </summary>
    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        'Invoke the Power point with required files
        For Each drFile As DataRow In intStartPartPowerPoint(intPartID).Rows

            'Open the PowerPoint and Load the presentation
            If CStr(drFile("tefl_filePath")).Contains("About the Exam.pptx") = True Then

                ' Arguments are ReadOnly false, Untitled false and WithWindow true, so the file
                ' opens editable in a visible window.
                objPresentation = objPowerApplication.Presentations.Open(drFile("tefl_filePath"), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)

            End If

        Next

        objPowerApplication.Activate()

    End Sub


    ''' <summary>
    ''' The part mark is reset to zero before scoring, so repeated calls do not pile up marks in
    ''' Can_Part_Mark.
    ''' </summary>
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            objGlobalCandidate.Can_Part_Mark = 0

            ' When CheckOpen fails without bolErr it has already reported all six sub-questions,
            ' so nothing more is done here.
            If CheckOpen() = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1349))

                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            ElseIf bolErr = True Then

                ' Second attempt after a rejected call; if it fails too, all six sub-questions
                ' from 1349 to 1354 are reported here.
                If CheckOpen() Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1349))

                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                Else
                    For intQuestion As Integer = 1349 To 1354
                        MyBase.ReportQuestion(intQuestion)
                    Next
                End If

            End If

            ' The part's share of the total, e.g. a part mark of 60 with EXAM_PARTS_NO of 4 adds
            ' 15 to Can_Mark.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

            Me.Dispose()
        Catch ex As Exception

            ' Only these COM error codes are handled. Any other error is rethrown.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                ' Same recovery as the bolErr branch above: warn, flag the error, search again and
                ' still add the part's share to Can_Mark.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                If CheckOpen() Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1349))

                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                Else
                    For intQuestion As Integer = 1349 To 1354
                        MyBase.ReportQuestion(intQuestion)
                    Next
                End If
                objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                ' For the second handled code, no retry is made: every sub-question is reported,
                ' the exception is logged and nothing is added to Can_Mark.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intQuestion As Integer = 1349 To 1354

                    MyBase.ReportQuestion(intQuestion)

                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Empties and drops the slide list; a second call does nothing because arrSlide is then
    ''' Nothing.
    ''' </summary>
    Private Sub Dispose()
        If arrSlide IsNot Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a candidate presentation is found, and then arrSlide holds its slides
    ''' in order. The Count read is guarded because it is the first call made to PowerPoint.
    ''' </summary>
    Public Function CheckOpen() As Boolean

        Dim intPresentationCount As Integer

        'Check presentations count
        Try
            intPresentationCount = objPowerApplication.Presentations.Count
        Catch ex As Exception

            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then

                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                CheckOpen()

            ElseIf TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intQuestion As Integer = 1349 To 1354

                    MyBase.ReportQuestion(intQuestion)

                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

                Return False
            Else
                Throw ex
            End If

        End Try

        ' Indices are reset so that a presentation closed since the last call is not still used.
        IntUserDoc = -1
        IntSysDoc = -1

        'Get presentation index
        If objPowerApplication.Presentations.Count > 0 Then

            ' Both searches test every presentation independently, so one presentation can fill
            ' both indices.
            For slide As Object = 1 To objPowerApplication.Presentations.Count

                'Check which presentation is candidate's
                If IntUserDoc = -1 Then

                    Try

                        ' The first presentation that matches is taken. OrElse stops at the first
                        ' test that passes; if a later test that is reached throws, the
                        ' presentation is not claimed.
                        If objPowerApplication.Presentations.Item(slide).Slides(1).Shapes.Count > 2 AndAlso
                            (objPowerApplication.Presentations.Item(slide).Name = "Northwind Academy International Certificate in Information Technology.pptx" OrElse
                            objPowerApplication.Presentations.Item(slide).Slides(1).Shapes(3).TextFrame.TextRange.Text = "***" OrElse
                            objPowerApplication.Presentations.Item(slide).Slides(1).Shapes.Item(1).TextFrame.TextRange.Text.Trim.StartsWith("Arab Electronic Systems Co.")) Then
                            IntUserDoc = slide
                        End If

                    Catch ex As Exception
                        IntUserDoc = -1
                        'Not a candidate's document
                    End Try

                End If

                'Check which presentation is system's
                If IntSysDoc = -1 Then

                    Try

                        ' Shapes.Item("Rectangle 2") throws when no shape has that name; it is only
                        ' reached when neither name matches.
                        If objPowerApplication.Presentations.Item(slide).Name = "About the Exam.pptx" OrElse
                        objPowerApplication.Presentations.Item(slide).Name = "International Diploma in Business.pptx" OrElse
                            CBool(Trim(objPowerApplication.Presentations.Item(slide).Slides(1).Shapes.Item("Rectangle 2").TextFrame.TextRange.Text.Trim.StartsWith("Please complete the below data to provide additional information"))) Then
                            IntSysDoc = slide
                        End If

                    Catch ex As Exception
                        IntSysDoc = -1
                        'Not the system's document
                    End Try

                End If

            Next

        End If

        'Study weather the file is open or not
        If IntUserDoc <> -1 Then

            ' A new list is built on each successful call, so slides from an earlier search are
            ' not kept.
            arrSlide = New ArrayList

            'Save the slides
            For Each objSlide As Object In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objSlide)
            Next

            Return True

        Else

            ' After a rejected call the caller searches again and reports a failure itself.
            If Not bolErr Then
                For intQuestion As Integer = 1349 To 1354

                    MyBase.ReportQuestion(intQuestion)

                Next
            End If

            Return False

        End If

    End Function

    ''' <summary>
    ''' Fails 1350 if any text shape on the first slide still contains the old phrase, in any letter
    ''' case. Otherwise it passes only when the shape named Rectangle 3 contains the new phrase.
    ''' </summary>
    Private Sub Question1()

        Try
            objSlide = GetSlide(0)

            If objSlide IsNot Nothing Then

                ' Shapes without a text frame are skipped, since reading TextFrame on them would
                ' throw.
                For Each shp In objSlide.Shapes

                    If shp.HasTextFrame Then
                        If InStr(shp.TextFrame.TextRange.Text.Trim.ToLower, "primary future plans") > 0 Then
                            MyBase.ReportQuestion(1350)
                            Exit Sub
                        End If
                    End If
                Next

                For Each shp As Object In objSlide.Shapes
                    If shp.HasTextFrame AndAlso shp.Name = "Rectangle 3" Then
                        If InStr(shp.TextFrame.TextRange.Text.Trim.ToLower, "professional qualifications") > 0 Then
                            objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1350))
                            Exit Sub
                        End If
                    End If
                Next
                MyBase.ReportQuestion(1350)

            Else

                MyBase.ReportQuestion(1350)

            End If

        Catch ex As Exception
            MyBase.ReportQuestion(1350)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The template name must match exactly, including letter case; any COM failure also counts as
    ''' a fail.
    ''' </summary>
    Private Sub Question2()
        Try

            If objPowerApplication.Presentations.Item(IntUserDoc).TemplateName = "Ion" Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1351))
            Else
                MyBase.ReportQuestion(1351)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(1351)
        End Try
    End Sub

    ''' <summary>
    ''' Like Question1, but the match is case-sensitive. The phrase must be absent from every text
    ''' shape on the slide from GetSlide(1) and present in Text Box 3 on the slide from GetSlide(2).
    ''' </summary>
    Private Sub Question3()

        Try
            objSlide = GetSlide(1)

            If objSlide IsNot Nothing AndAlso objSlide.Shapes.Count > 0 Then

                For Each shp In objSlide.Shapes

                    If shp.HasTextFrame Then
                        If InStr(shp.TextFrame.TextRange.Text.Trim, "International diploma for teachers and trainees") > 0 Then
                            MyBase.ReportQuestion(1352)
                            Exit Sub
                        End If
                    End If

                Next

                ' If GetSlide(2) gives Nothing, the loop below throws and the catch reports 1352.
                objSlide = GetSlide(2)
                For Each shp In objSlide.Shapes
                    If shp.HasTextFrame AndAlso shp.Name = "Text Box 3" Then
                        If InStr(shp.TextFrame.TextRange.Text.Trim, "International diploma for teachers and trainees") > 0 Then
                            objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1352))
                            Exit Sub
                        End If
                    End If
                Next
                MyBase.ReportQuestion(1352)

            Else
                MyBase.ReportQuestion(1352)
            End If

        Catch ex As Exception
            MyBase.ReportQuestion(1352)
        End Try

    End Sub

    ''' <summary>
    ''' Every slide, taken by one-based index, must show a visible footer whose trimmed text is
    ''' exactly Relationship. The first slide that fails reports 1353 and ends the check.
    ''' </summary>
    Private Sub Question4()


        Try
            Dim intCounter As Integer = 0
            Dim intSlideID As Integer = 0

            For objSlide2 As Object = 1 To objPowerApplication.Presentations.Item(IntUserDoc).Slides.Count

                intSlideID = objPowerApplication.Presentations.Item(IntUserDoc).Slides(objSlide2).SlideID
                ' The slide is looked up again by its SlideID; if no slide is found, the question
                ' is reported as failed.
                objSlide = GetSlideBySlideID(intSlideID)

                If objSlide IsNot Nothing Then
                    If objSlide.HeadersFooters.Footer.Visible = MsoTriState.msoTrue Then
                        If objSlide.HeadersFooters.Footer.Text.Trim = "Relationship" Then
                            intCounter += 1
                        Else
                            MyBase.ReportQuestion(1353) : Exit Sub
                        End If
                    Else
                        MyBase.ReportQuestion(1353) : Exit Sub
                    End If
                Else
                    MyBase.ReportQuestion(1353) : Exit Sub
                End If

            Next

            ' The mark needs as many passing slides as CheckOpen saved; e.g. five slides all
            ' passing give 5, equal to arrSlide.Count of 5.
            If intCounter = arrSlide.Count Then objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1353))

        Catch ex As Exception
            MyBase.ReportQuestion(1353)
        End Try
    End Sub

    ''' <summary>
    ''' Passes when the system presentation's full path, compared without regard to letter case, is
    ''' the English folder path plus the expected file name, i.e. it was saved there under that
    ''' name.
    ''' </summary>
    Private Sub Question5()

        Try
            If objPowerApplication.Presentations.Item(IntSysDoc).FullName.ToLower = strEnglishFolderPath.ToLower & "\international diploma in business.pptx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(1354))
            Else
                MyBase.ReportQuestion(1354)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(1354)
        End Try
    End Sub

#End Region


End Class
