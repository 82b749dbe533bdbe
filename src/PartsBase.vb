' Holds the sub-question rows of one exam part and adds a row to the shared
' tblGlobalQuestionReport for each graded sub-question. CorrectPart must run first: it fills
' tblSubQuestion, which the other methods query by tesq_id, and it sets intPartID for every report
' row.
Imports System.Data.DataRowExtensions
Public Class PartsBase
    Private tblSubQuestion As DataTable
    Private intPartID As Integer
    Public Overridable Sub StartPart(ByVal intTempPartID As Integer)

    End Sub
    Public Overridable Sub CorrectPart(ByVal intTempPartID As Integer)
        intPartID = intTempPartID
        Dim objGetSDFData As New GetSDFData
        Dim objSubGetSDFData As New GetSDFData
        Dim tblSubQuestionTemp As DataTable
        ' Clone copies only the columns, giving an empty table with the sub-question schema. Each
        ' question's rows are then merged into it, and rows from an earlier call are dropped.
        tblSubQuestion = objSubGetSDFData.GetExamSubQuestions.Clone()

        Dim tblPartQuestions As DataTable = objGetSDFData.GetExamQuestionsByPartID(intTempPartID)
        For Each drPartQuestions As DataRow In tblPartQuestions.Rows
            tblSubQuestionTemp = objSubGetSDFData.GetExamSubQuestionsByQuestionID(drPartQuestions("texq_id"))

            tblSubQuestion.Merge(tblSubQuestionTemp)
        Next
    End Sub
    ''' <summary>
    ''' When the sub-question is found, it records a correct answer and returns the sub-question's
    ''' mark. Otherwise it returns 0 and writes no report row.
    ''' </summary>
    Public Overridable Function GetSubQuestionMark(ByVal intSubQuestionID As Integer) As Double
        Dim drMark() As DataRow = tblSubQuestion.Select("tesq_id = " & intSubQuestionID)
        If drMark.Length > 0 Then
            ReportQuestion(intSubQuestionID, True)
            Return drMark(0)("tesq_mark")
        End If
        Return 0
    End Function
    Public Overridable Sub ReportQuestion(ByVal intSubQuestionID As Integer, Optional ByVal QuestionValue As Boolean = False)
        Dim drSubQuestion() As DataRow = tblSubQuestion.Select("tesq_id = " & intSubQuestionID)
        Dim TextCompressor As TextCompressor = New TextCompressor
        Dim drReportQuestion As DataRow
        drReportQuestion = tblGlobalQuestionReport.NewRow
        If drSubQuestion.Length > 0 Then
            drReportQuestion("rep_sub_ques_id") = drSubQuestion(0)("tesq_id")
            drReportQuestion("rep_answer") = QuestionValue
            ' A wrong answer stores the plain text of the sub-question's error description. That
            ' description is kept compressed as RTF and is turned into text through a RichTextBox.
            If QuestionValue = False Then
                Using RichTextBox As New RichTextBox
                    RichTextBox.Rtf = TextCompressor.DecompressText(drSubQuestion(0)("tesq_errorDescription"), drSubQuestion(0)("tesq_MetaData"))
                    drReportQuestion("rep_ques_report") = RichTextBox.Text
                End Using
            Else
                drReportQuestion("rep_ques_report") = " "
            End If
            drReportQuestion("rep_part_id") = intPartID
            drReportQuestion("rep_part_number") = ""
            drReportQuestion("rep_ques_id") = drSubQuestion(0)("tesq_texq_id_ExamsQuestions2013")
            tblGlobalQuestionReport.Rows.Add(drReportQuestion)
        Else
            drReportQuestion("rep_sub_ques_id") = intSubQuestionID
            drReportQuestion("rep_answer") = False
            drReportQuestion("rep_ques_report") = "Error"
            drReportQuestion("rep_part_id") = intPartID
            drReportQuestion("rep_part_number") = "Error"
            drReportQuestion("rep_ques_id") = "Error"
            tblGlobalQuestionReport.Rows.Add(drReportQuestion)
        End If
    End Sub
End Class
