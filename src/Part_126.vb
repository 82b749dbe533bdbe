' Grades one exam part by inspecting the candidate's open Word document. StartPart prepares Word
' and picks out this part's rows. CorrectPart then calls CheckOpen, which chooses the document,
' copies its paragraphs into the shared arrParagraphs list and sets bFindDoc. After that,
' Question1 to Question5 read that list or the document's name. Each check either adds its
' sub-question mark to Can_Part_Mark or reports the sub-question as failed, and the part total is
' then spread into the candidate's overall mark. CheckOpen must run before the question checks,
' because they depend on arrParagraphs and objWordDocument.
Imports Microsoft.Office.Core

Public Class Part_126
    Inherits PartsBase

    ''' <summary>
    ''' Rows of the part's table whose exam-part id column equals the part id passed to StartPart.
    ''' </summary>
    Private iRow As DataRow()
    ''' <summary>
    ''' Set when Word rejects a call inside CheckOpen; after that, a CheckOpen failure makes
    ''' CorrectPart try once more, and a second rejection fails every sub-question.
    ''' </summary>
    Private bolErr As Boolean = False
    ''' <summary>
    ''' True only when CheckOpen identified the document by one of the two expected file names or by
    ''' a text box reading "***"; it decides whether sub-question 1567 earns its mark.
    ''' </summary>
    Private bFindDoc As Boolean = False
    Public Overrides Sub StartPart(ByVal intPartID As Integer)

        Dim iDT As DataTable
        iDT = IntStartPartWinword(intPartID)

        Dim strFilter As String

        ' The part id is numeric, so the DataTable.Select filter needs no quotes around it.
        strFilter = "tefl_texp_id_ExamsParts2013 = " & intPartID
        iRow = iDT.Select(strFilter)

        objWordApplication.Activate()

    End Sub


    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)

        Try

            MyBase.CorrectPart(intPartID)

            ' Reset because every check below only adds to this total, so earlier values would be
            ' counted again.
            objGlobalCandidate.Can_Part_Mark = 0

            Const QUESTION As Integer = 1567

            ' A True result means arrParagraphs was filled; a False result skips the question
            ' checks on this pass.
            If CheckOpen() Then

                If bFindDoc Then
                    '1567
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(QUESTION))
                End If


                Call Question1()
                Call Question2()

                Call Question3()
                Call Question4()
                Call Question5()

            Else

                ' CheckOpen is tried a second time only after Word rejected a call; other
                ' failures, such as no open documents, have already reported all sub-questions.
                If (bolErr = True) Then
                    If CheckOpen() Then
                        If bFindDoc Then
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(QUESTION))
                        End If

                        Call Question1()
                        Call Question2()

                        Call Question3()
                        Call Question4()
                        Call Question5()


                    End If
                End If

            End If

            ' The part total is divided by the number of exam parts, so a part mark of 60 in a
            ' 4-part exam adds 15 to Can_Mark.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO


            Call Dispose()

        Catch ex As Exception

            ' For this COM error code the candidate is shown message key 81 with the part number
            ' in place of "@@@", sub-questions 1567 to 1572 all fail, and the exception is logged;
            ' any other exception propagates.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                Call EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For Q = 1567 To 1572
                    Call ReportQuestion(Q, False)
                Next
                Call objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)


            Else
                Throw ex
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Drops the paragraph references collected by CheckOpen, and does nothing when the list was
    ''' never built.
    ''' </summary>
    Private Sub Dispose()

        If Not arrParagraphs Is Nothing Then
            arrParagraphs.Clear()
            arrParagraphs = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a document was chosen and its paragraphs copied; on False, the needed
    ''' failures have already been reported or bolErr has been set for a retry.
    ''' </summary>
    Private Function CheckOpen() As Boolean

        Dim intDocCount As Integer

        Try
            ' This is the first call to Word, and it handles the same COM error code as
            ' CorrectPart, with the same message, failed marks and log.
            intDocCount = objWordApplication.Documents.Count

        Catch ex As Exception

            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                Call EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For Q = 1567 To 1572
                    Call ReportQuestion(Q, False)
                Next
                Call objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If

        End Try

        Try
            ' Reset so that a result from an earlier call does not carry over.
            bFindDoc = False
            If intDocCount > 0 Then

                Dim i As Object, j As Object, k As Object
                ' Word collections are indexed from 1.
                For i = 1 To objWordApplication.Documents.Count

                    ' Both sides are lower-cased, so the match ignores case; the expected full
                    ' name is the English folder followed by one of two file names.
                    If objWordApplication.Documents.Item(i).FullName.ToLower = strEnglishFolderPath.ToLower() & "\technology world.docx" Or _
                        objWordApplication.Documents.Item(i).FullName.ToLower = strEnglishFolderPath.ToLower() & "\importance of technology.docx" Then

                        objWordDocument = objWordApplication.Documents.Item(i)
                        bFindDoc = True
                        Exit For

                    End If

                    ' Failing a name match, a document still counts when it holds a text box whose
                    ' trimmed text is exactly "***".
                    If objWordApplication.Documents.Item(i).Shapes.Count > 0 Then

                        For j = 1 To objWordApplication.Documents.Item(i).Shapes.Count

                            If objWordApplication.Documents.Item(i).Shapes.Item(j).Type = MsoShapeType.msoTextBox Then
                                If objWordApplication.Documents.Item(i).Shapes.Item(j).TextFrame.TextRange.Text.Trim = "***" Then
                                    objWordDocument = objWordApplication.Documents.Item(i)
                                    bFindDoc = True
                                    ' This leaves only the shape loop; the check below ends the
                                    ' document loop.
                                    Exit For
                                End If
                            End If

                        Next
                    End If

                    If bFindDoc Then
                        Exit For
                    End If

                Next

                If bFindDoc = False Then
                    ' With no match the active document is graded, but bFindDoc stays False, so
                    ' 1567 is not awarded.
                    objWordDocument = objWordApplication.ActiveDocument
                End If



                ' The ArrayList is indexed from 0, so index 2 in Question1 is the document's third
                ' paragraph.
                arrParagraphs = New ArrayList
                For Each k In objWordDocument.Paragraphs
                    arrParagraphs.Add(k)
                Next


                Return True

            Else
                ' With no documents open, all six sub-questions fail and no check runs.
                For Q = 1567 To 1572
                    Call ReportQuestion(Q, False)
                Next
                Return False
            End If

        Catch ex As Exception

            ' Only this COM error code leads to a retry; on the first occurrence message key 82 is
            ' shown and bolErr is set.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H80010001 Then
                If bolErr Then
                    ' Rejected again on the single retry, so every sub-question fails.
                    For Q = 1567 To 1572
                        Call ReportQuestion(Q, False)
                    Next
                    Return False
                End If
                EVVENIXMessage.Show(objGlobalKeys.GetKey(82, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                bolErr = True
                ' This call returns False, so CorrectPart sees the failure and, because bolErr
                ' is now set, calls CheckOpen once more itself.
                Return False

            Else
                Throw ex
            End If

        End Try

    End Function

    Private Sub Question1()

        Try

            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1568, False)
                Exit Sub
            End If

            ' Fewer than three paragraphs leaves no third paragraph to test.
            If arrParagraphs.Count < 3 Then

                Call ReportQuestion(1568, False)

            Else

                Dim oParag As Object = arrParagraphs.Item(2)

                ' InStr returns 0 when the text is absent; the match is case-sensitive and may sit
                ' anywhere in the paragraph.
                If InStr(oParag.Range.Text, "this technical solution enhanced the role of partially blind or completely blind people and the attempt of integrating them into society and not keep neglecting them") > 0 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1568))
                Else
                    Call ReportQuestion(1568, False)
                End If

            End If


        Catch ex As Exception
            Call ReportQuestion(1568, False)
        End Try


    End Sub

    Private Sub Question2()

        Try

            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1569, False)
                Exit Sub
            End If

            Dim i As Integer
            Dim oParag1 As Object
            Dim oParag2 As Object

            ' The first paragraph that starts with the lead-in and has a successor decides the
            ' result; a lead-in found in the last paragraph is passed over.
            For i = 0 To arrParagraphs.Count - 1

                oParag1 = arrParagraphs.Item(i)

                If Not oParag1.Range.Text Is Nothing Then

                    If oParag1.Range.Text.Trim.StartsWith("Some of the available techniques") Then

                        If arrParagraphs.Count > i + 1 Then

                            oParag2 = arrParagraphs.Item(i + 1)

                            If oParag2.Range.Text.Trim.StartsWith("A blind person must continue his/her life normally without feeling that he/she is different than others.") Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1569))
                            Else
                                Call ReportQuestion(1569, False)
                            End If
                            ' The check stops after the first qualifying pair, whether it passed
                            ' or failed.
                            Exit Sub

                        End If

                    End If

                End If

            Next

            ' This is reached when no lead-in paragraph is followed by another paragraph.
            Call ReportQuestion(1569, False)

        Catch ex As Exception
            Call ReportQuestion(1569, False)
        End Try


    End Sub

    Private Sub Question3()

        Try

            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1570, False)
                Exit Sub
            End If

            Dim strText As String

            For Each oParag In arrParagraphs

                If Not oParag.Range.Text Is Nothing Then

                    ' Every paragraph containing the phrase is tried; the first one where
                    ' FindWordInText does not find "important" but does find "necessary" earns
                    ' 1570.
                    If InStr(oParag.Range.Text, "As the Internet does") > 0 Then

                        strText = oParag.Range.Text

                        ' And, unlike AndAlso, evaluates both FindWordInText calls.
                        If (Not FindWordInText(strText, "important")) And _
                           FindWordInText(strText, "necessary") Then

                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1570))

                            Exit Sub

                        End If

                    End If

                End If

            Next

            ' No paragraph met both word conditions.
            Call ReportQuestion(1570, False)

        Catch ex As Exception
            Call ReportQuestion(1570, False)
        End Try


    End Sub

    Private Sub Question4()

        Try

            If arrParagraphs Is Nothing Then
                Call ReportQuestion(1571, False)
                Exit Sub
            End If


            ' Only the last paragraph is tested; on an empty list Item(-1) throws, and the catch
            ' fails 1571.
            Dim oParag As Object = arrParagraphs.Item(arrParagraphs.Count - 1)
            If Not oParag.Range.Text Is Nothing Then

                If oParag.Range.Text.Trim.StartsWith("Among these technologies") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1571))
                Else
                    Call ReportQuestion(1571, False)
                End If

            Else
                Call ReportQuestion(1571, False)
            End If

        Catch ex As Exception
            Call ReportQuestion(1571, False)
        End Try

    End Sub

    Private Sub Question5()

        Try

            ' This passes only when the graded document's lower-cased full name is the expected
            ' "importance of technology.docx" path and FileExists reports that file in the English
            ' folder.
            If objWordDocument.FullName.ToLower = strEnglishFolderPath.ToLower() & "\importance of technology.docx" And FileExists(strEnglishFolderPath & "\importance of technology.docx".ToLower) Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1572))
            Else
                Call ReportQuestion(1572, False)
            End If

        Catch ex As Exception
            Call ReportQuestion(1572, False)
        End Try

    End Sub

End Class
