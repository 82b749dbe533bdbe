' Grades a Word exam part by finding the candidate's document among those open in Word and
' checking it against sub-questions 63 to 68. CorrectPart drives the work: CheckOpen picks the
' document, sets bFindDoc and fills the shared arrParagraphs list, then Question1 to Question5
' each add one sub-question mark to Can_Part_Mark or report it failed, and Dispose drops the list.
' CheckOpen must run before the question methods, because they read arrParagraphs and
' objWordDocument. A lost connection to Word fails every sub-question, while a busy rejection sets
' bolErr and allows one retry.
Option Explicit On
Imports Microsoft.Office.Core

Public Class Part_7
    Inherits PartsBase
    Private iRow() As DataRow
    ''' <summary>
    ''' Set when Word rejected a call as busy during CheckOpen; a second such rejection while it is
    ''' set fails all sub-questions instead of showing the message again.
    ''' </summary>
    Private bolErr As Boolean = False
    ''' <summary>
    ''' True only when CheckOpen found the document by one of its two expected names or by a text
    ''' box reading ***; it earns sub-question 63.
    ''' </summary>
    Private bFindDoc As Boolean = False

    Public Sub New()
    End Sub

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim dtblParts As DataTable = IntStartPartWinword(intPartID)
        iRow = dtblParts.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        objWordApplication.Activate()
    End Sub
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' The part mark is rebuilt from zero on each correction, so an earlier run's marks are
            ' not added twice.
            objGlobalCandidate.Can_Part_Mark = 0
            ' Open Application
            If CheckOpen() Then
                If bFindDoc = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(63))
                End If
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()

            ElseIf bolErr = True Then
                ' Second and last attempt after a busy rejection; the questions run only if this
                ' attempt returns True.
                If CheckOpen() Then
                    If bFindDoc = True Then
                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(63))
                    End If
                    Question1()
                    Question2()
                    Question3()
                    Question4()
                    Question5()
                End If
            End If
            ' Evaluate Result
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
            ' Dispose
            Dispose()
        Catch exc As Exception
            ' Error 800706BA means the connection to Word was lost; all six sub-questions are
            ' reported failed and the error is logged, and the averaging into Can_Mark above is
            ' skipped, so the part adds nothing.
            If TypeOf exc Is System.Runtime.InteropServices.COMException AndAlso CType(exc, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intLoopCounter As Integer = 63 To 68
                    ReportQuestion(intLoopCounter, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(exc)
            Else
                Throw exc
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Empties and drops the paragraph list built by CheckOpen; the question methods treat a
    ''' Nothing list as a failure.
    ''' </summary>
    Private Sub Dispose()
        If arrParagraphs Is Nothing = False Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If
    End Sub
    Private Function CheckOpen() As Boolean
        Dim intDocCounter As Integer
        Try
            ' Counting documents is the first call made to Word, so a lost connection surfaces
            ' here before any search begins.
            intDocCounter = objWordApplication.Documents.Count()
        Catch exc As Exception
            If TypeOf exc Is System.Runtime.InteropServices.COMException AndAlso CType(exc, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intLoopCounter As Integer = 63 To 68
                    ReportQuestion(intLoopCounter, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(exc)
                Return False
            Else
                Throw exc
            End If
        End Try
        Try
            bFindDoc = False
            If intDocCounter > 0 Then
                For i = 1 To objWordApplication.Documents.Count
                    ' The full name is lowered before it is compared with the expected paths;
                    ' either the saved document or the template file counts as the candidate's
                    ' document.
                    If objWordApplication.Documents.Item(i).FullName.ToLower = strArabicFolderPath & "\التعاون المشترك.docx" Or objWordApplication.Documents.Item(i).FullName.ToLower = strArabicFolderPath & "\تعزيز برامج التعاون المشترك.dotx" Then
                        objWordDocument = objWordApplication.Documents.Item(i)
                        bFindDoc = True
                        Exit For
                    Else
                        If objWordApplication.Documents.Item(i).Shapes.Count > 0 Then
                            For j = 1 To objWordApplication.Documents.Item(i).Shapes.Count
                                If objWordApplication.Documents.Item(i).Shapes.Item(j).Type = MsoShapeType.msoTextBox Then
                                    If objWordApplication.Documents.Item(i).Shapes.Item(j).TextFrame.TextRange.Text.Trim = "***" Then
                                        objWordDocument = objWordApplication.Documents.Item(i)
                                        bFindDoc = True
                                        ' This Exit For leaves only the shape loop, and the check
                                        ' after it then leaves the document loop.
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        If bFindDoc = True Then Exit For
                    End If
                Next
                If bFindDoc = False Then
                    ' With no match the active document is graded instead, but bFindDoc stays
                    ' False, so sub-question 63 is not awarded.
                    objWordDocument = objWordApplication.ActiveDocument
                End If
                ' Paragraphs are copied into a list once, so each question scans them without
                ' walking the document's collection again.
                arrParagraphs = New ArrayList
                For Each objParagraph In objWordDocument.Paragraphs
                    arrParagraphs.Add(objParagraph)
                Next
                Return True
            End If
            ' Reached only when Word has no open documents.
            For intLoopCounter As Integer = 63 To 68
                ReportQuestion(intLoopCounter, False)
            Next
            Return False
        Catch exc As Exception
            ' When Word rejects a call while busy, the user is told, bolErr is set and this call
            ' yields False, so CorrectPart takes its ElseIf branch and searches once more;
            ' rejected again on that retry, sub-questions 63 to 68 all fail.
            If TypeOf exc Is System.Runtime.InteropServices.COMException AndAlso CType(exc, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                If bolErr = True Then
                    For intLoopCounter As Integer = 63 To 68
                        ReportQuestion(intLoopCounter, False)
                    Next
                    Return False
                End If
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                Return False
            Else
                Throw exc
            End If
        End Try
    End Function
    Private Sub Question1()
        Try
            If arrParagraphs Is Nothing = True Then
                ReportQuestion(64, False)
            Else
                If GetParargraph("تعزيز برامج التعاون المشترك", arrParagraphs) Is Nothing = False Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(64))
                Else
                    ReportQuestion(64, False)
                End If
            End If
        Catch
            ReportQuestion(64, False)
        End Try
    End Sub
    Private Sub Question2()
        Try
            If arrParagraphs Is Nothing = True Then
                ReportQuestion(65, False)
            Else
                ' Comparison binds tighter than And, so this reads: the first heading is absent
                ' and the second is present, that is, the old text was replaced by the new.
                If GetParargraph("الخبرة والتعاون المشترك", arrParagraphs) Is Nothing And GetParargraph("المعرفة والتبادل الثقافي", arrParagraphs) Is Nothing = False Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(65))
                Else
                    ReportQuestion(65, False)
                End If
            End If
        Catch
            ReportQuestion(65, False)
        End Try
    End Sub
    Private Sub Question3()
        Try
            If arrParagraphs Is Nothing = True Then
                ReportQuestion(66, False)
            Else
                For Each objParagraph In arrParagraphs
                    If objParagraph Is Nothing = False Then
                        ' Paragraphs starting with this sentence are checked in order; the first
                        ' one with any reflection effect earns sub-question 66, and if none has
                        ' one the loop ends with a failure report.
                        If objParagraph.Range.Text.Trim.StartsWith("وأثنى السفير على الدور الذي تقوم به") Then
                            If objParagraph.Range.Font.Reflection.Type <> MsoReflectionType.msoReflectionTypeNone Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(66))
                                Exit Sub
                            End If
                        End If
                    End If
                Next
                ReportQuestion(66, False)
            End If
        Catch
            ReportQuestion(66, False)
        End Try
    End Sub
    Private Sub Question4()
        Try
            If arrParagraphs Is Nothing = False Then
                ' Only the last paragraph is checked, and an empty list makes index -1 throw,
                ' which the Catch reports as a failure. For day 5 the day pattern becomes
                ' (?<!\d)0?5(?!\d), which matches 5 or 05 but not 15, 50 or 105, while the year
                ' only has to appear as a substring.
                Dim objParagraph As Object = arrParagraphs(arrParagraphs.Count - 1)
                ' Year, month and day are searched for as separate numbers, month and day as whole
                ' numbers, with no order or format.
                If InStr(objParagraph.Range.Text.Trim, Now.Year) > 0 And System.Text.RegularExpressions.Regex.IsMatch(objParagraph.Range.Text.Trim, "(?<!\d)0?" & Now.Month & "(?!\d)") And System.Text.RegularExpressions.Regex.IsMatch(objParagraph.Range.Text.Trim, "(?<!\d)0?" & Now.Day & "(?!\d)") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(67))
                Else
                    ReportQuestion(67, False)
                End If
            Else
                ReportQuestion(67, False)
            End If
        Catch
            ReportQuestion(67, False)
        End Try
    End Sub
    Private Sub Question5()
        Try
            ' Only the template file's own name earns sub-question 68; the .docx name, which also
            ' counts as found in CheckOpen, does not.
            If objWordDocument.FullName.ToLower = strArabicFolderPath & "\تعزيز برامج التعاون المشترك.dotx" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(68))
            Else
                ReportQuestion(68, False)
            End If
        Catch
            ReportQuestion(68, False)
        End Try
    End Sub

End Class
