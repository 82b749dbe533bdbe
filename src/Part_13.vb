' Opens and marks one PowerPoint exam part. StartPart looks up the part's file path in a DataTable
' and opens that file in the shared PowerPoint application. CorrectPart calls CheckOpen to find
' the candidate's presentation among those open, then runs five checks that each either add a
' sub-mark to Can_Part_Mark or report a failed question. The part total, divided by the number of
' exam parts, is then added to Can_Mark. CheckOpen must succeed before the checks run, because it
' sets IntUserDoc and fills arrSlide.
Imports Microsoft.Office.Core
Public Class Part_13
    Inherits PartsBase

    ''' <summary>
    ''' Holds the 1-based index into Presentations of the matched presentation, or -1 when none
    ''' matched. CheckOpen resets it on every call, and Question2 and Question3 read it.
    ''' </summary>
    Private IntUserDoc As Integer = -1
    ''' <summary>
    ''' Set when the first handled COM error code is met, either in CheckOpen or in CorrectPart's
    ''' handler. CorrectPart reads it to decide whether to search a second time.
    ''' </summary>
    Private bolErr As Boolean = False
    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        Dim dtbCurrentSlide As DataTable

        dtbCurrentSlide = GlobalMethods.IntStartPartPowerPoint(intPartID)
        Dim drwAll() As DataRow
        ' At least one row must match, because the first row's file path is read without a check.
        drwAll = dtbCurrentSlide.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' By the Presentations.Open parameter order, the file opens not read-only, not untitled
        ' and with a window.
        objPresentation = objPowerApplication.Presentations.Open(drwAll(0)("tefl_filePath"), Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue)
        objPowerApplication.Activate()

    End Sub


    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)

            ' Each QuestionN adds to this with +=, so it starts from zero to keep marks from an
            ' earlier correction from piling up.
            GlobalDeclarations.objGlobalCandidate.Can_Part_Mark = 0

            If CheckOpen() Then
                'The mark distribution of the part's questions is defined here
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            Else
                ' Retries once when the first search failed after hitting the first COM error
                ' code.
                If (bolErr = True) Then
                    If CheckOpen() Then
                        'The mark distribution of the part's questions is defined here
                        Question1()
                        Question2()
                        Question3()
                        Question4()
                        Question5()
                    End If
                End If
            End If


            ' The part mark is scaled by the number of parts. For example, a part mark of 10 in a
            ' 5-part exam adds 2 to Can_Mark.
            GlobalDeclarations.objGlobalCandidate.Can_Mark += GlobalDeclarations.objGlobalCandidate.Can_Part_Mark / GlobalDeclarations.objGlobalExam.EXAM_PARTS_NO

            Me.Dispose()
        Catch ex As Exception
            ' Matches the COM error code, so any other error falls through to the rethrow.
            If (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001) Then
                ' For the first COM error code, the candidate is warned and scoring restarts from
                ' zero. Marks added before the exception are therefore not counted twice.
                EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                bolErr = True
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark = 0
                If CheckOpen() Then
                    'The mark distribution of the part's questions is defined here
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                End If
                GlobalDeclarations.objGlobalCandidate.Can_Mark += GlobalDeclarations.objGlobalCandidate.Can_Part_Mark / GlobalDeclarations.objGlobalExam.EXAM_PARTS_NO
                Me.Dispose()
            Else
                ' For the second COM error code, all five questions are reported as failed, the
                ' exception is logged and no mark is added.
                If (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA) Then
                    EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(GlobalDeclarations.intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                    ' The range 120 to 124 holds the five question numbers, one for each of
                    ' Question1 to Question5.
                    For i As Integer = 120 To 124
                        MyBase.ReportQuestion(i, False)
                    Next
                    GlobalDeclarations.objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Else
                    ' Exceptions with any other error code propagate to the caller.
                    Throw ex
                End If
            End If
        End Try
    End Sub

    Private Sub Dispose()
        If Not arrSlide Is Nothing Then
            arrSlide.Clear()
            arrSlide = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a matching presentation is open, leaving its index in IntUserDoc and its
    ''' slides in arrSlide. Otherwise it reports all five questions as failed and returns False.
    ''' </summary>
    Public Function CheckOpen() As Boolean

        Dim intCount As Integer

        Try
            ' Reading Count is the first call to PowerPoint, so any COM error codes handled below
            ' are raised here.
            intCount = objPowerApplication.Presentations.Count

        Catch ex As Exception
            If (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001) Then
                EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' Calls itself again after the warning, and the search below still runs in this
                ' call.
                CheckOpen()
            Else
                If (TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA) Then
                    EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(GlobalDeclarations.intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                    For i As Integer = 120 To 124
                        MyBase.ReportQuestion(i, False)
                    Next
                    GlobalDeclarations.objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                    Return False
                Else
                    Throw ex
                End If
            End If
        End Try

        Dim objSlide
        IntUserDoc = -1
        If (objPowerApplication.Presentations.Count > 0) Then
            ' Only the first matching presentation is kept. If presentations 2 and 3 both match,
            ' IntUserDoc stays 2, because later items are skipped once it is set.
            For p = 1 To objPowerApplication.Presentations.Count
                If (IntUserDoc = -1) Then
                    Try
                        ' The names are tested first. When a lookup that is reached throws, such as
                        ' a missing shape named "Rectangle 17", this presentation is skipped.
                        If (objPowerApplication.Presentations.Item(p).Slides(1).Shapes.Count > 3 AndAlso (objPowerApplication.Presentations.Item(p).Name = "مؤسسة المثال.pptx" OrElse objPowerApplication.Presentations.Item(p).Name = "الملكية الفكرية.ppsx" OrElse objPowerApplication.Presentations.Item(p).Slides(1).Shapes(4).TextFrame.TextRange.Text = "***" OrElse objPowerApplication.Presentations.Item(p).Slides(1).Shapes.Item("Rectangle 17").TextFrame.TextRange.Text.Trim.StartsWith("مؤسسة المثال"))) Then
                            IntUserDoc = p
                        End If
                    Catch ex As Exception
                        ' An exception from one presentation leaves it unmatched and the loop
                        ' moves on to the next.
                        IntUserDoc = -1
                    End Try
                End If
            Next
        End If

        If (Not IntUserDoc = -1) Then
            ' Builds a new list of every slide of the matched presentation, in slide order.
            arrSlide = New ArrayList
            For Each objSlide In objPowerApplication.Presentations.Item(IntUserDoc).Slides
                arrSlide.Add(objSlide)
            Next

            Return True
        End If

        For i As Integer = 120 To 124
            MyBase.ReportQuestion(i, False)
        Next

        Return False

    End Function

    ''' <summary>
    ''' The question fails if any text shape on slide 259 already contains the phrase. Otherwise it
    ''' earns its mark only if the shape "Rectangle 3" on slide 258 contains the phrase.
    ''' </summary>
    Private Sub Question1()
        Try
            objSlide = GetSlideBySlideID(259)
            If Not objSlide Is Nothing Then
                For Each arrType In objSlide.Shapes
                    If (CBool(arrType.HasTextFrame)) Then
                        If InStr(arrType.TextFrame.TextRange.Text.Trim, "تسجيل العلامات التجارية") > 0 Then
                            MyBase.ReportQuestion(120, False)
                            Exit Sub
                        End If
                    End If
                Next
            End If

            objSlide = GetSlideBySlideID(258)
            If Not objSlide Is Nothing Then
                For Each arrType In objSlide.Shapes
                    If (CBool(arrType.HasTextFrame)) Then
                        If (arrType.Name = "Rectangle 3") Then
                            If InStr(arrType.TextFrame.TextRange.Text.Trim, "تسجيل العلامات التجارية") > 0 Then
                                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(120))
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If

            ' Reached when neither slide settled the question, including when both slides are
            ' absent.
            MyBase.ReportQuestion(120, 0)
        Catch ex As Exception
            MyBase.ReportQuestion(120, False)
        End Try
    End Sub

    Private Sub Question2()
        Try

            ' The mark depends only on the orientation value matching 2; any other value fails.
            If (objPowerApplication.Presentations.Item(IntUserDoc).PageSetup.SlideOrientation = 2) Then

                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(121))

            Else
                MyBase.ReportQuestion(121, False)
            End If

        Catch ex As Exception
            MyBase.ReportQuestion(121, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Every slide of the matched presentation must show its slide number. The first slide that is
    ''' absent from the lookup or hides its number fails the question and ends the check.
    ''' </summary>
    Private Sub Question3()
        Try
            Dim bolFlag As Boolean = False

            Dim intID As Integer = 0
            For objIndex = 1 To objPowerApplication.Presentations.Item(IntUserDoc).Slides.Count
                ' Each slide is looked up again by its SlideID rather than by its position.
                intID = objPowerApplication.Presentations.Item(IntUserDoc).Slides(objIndex).SlideID

                objSlide = GetSlideBySlideID(intID)

                If Not (objSlide Is Nothing) Then
                    If (objSlide.HeadersFooters.SlideNumber.Visible = Microsoft.Office.Core.MsoTriState.msoTrue) Then
                        bolFlag = True
                    Else
                        MyBase.ReportQuestion(122, 0)
                        Exit Sub
                    End If
                Else
                    MyBase.ReportQuestion(122, 0)
                    Exit Sub
                End If
            Next

            ' The flag is set only after at least one slide passes, so a presentation with no
            ' slides gets neither a mark nor a report.
            If (bolFlag = True) Then
                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(122))
            End If


        Catch ex As Exception
            MyBase.ReportQuestion(122, 0)
        End Try

    End Sub

    Private Sub Question4()
        Dim intLayout = 11
        Try
            ' Slide 260 must exist and use the layout value in intLayout; a missing slide is
            ' reported as failed.
            objSlide = GetSlideBySlideID(260)
            If Not objSlide Is Nothing Then
                If (objSlide.Layout = intLayout) Then
                    GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(123))
                    Exit Sub
                Else
                    MyBase.ReportQuestion(123, False)
                    Exit Sub
                End If
            End If

            MyBase.ReportQuestion(123, False)
        Catch ex As Exception
            MyBase.ReportQuestion(123, 0)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' Checks the full path of the presentation opened in StartPart, not the matched user
            ' presentation found by CheckOpen.
            If objPresentation.FullName.ToLower = strArabicFolderPath + "\" + "الملكية الفكرية.ppsx" Then

                GlobalDeclarations.objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(124))

            Else
                MyBase.ReportQuestion(124, False)
            End If

        Catch ex As Exception
            MyBase.ReportQuestion(124, 0)
        End Try
    End Sub


End Class
