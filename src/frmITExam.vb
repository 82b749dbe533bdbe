''' <summary>
''' The IT exam: the part runner over one part of each application exam (databases,
''' spreadsheets, presentations, word processing, Internet and e-mail) in the candidate's
''' language. It writes their history rows and checks their files itself, as the exam list does
''' for the other exams.
''' </summary>
Public Class frmITExam
    Inherits frmExams

    Protected Overrides Sub LoadParts()
        Dim objSDFData As New GetSDFData
        For Each intExamID As Integer In {Exam.access2, Exam.ms_excel, Exam.ms_powerpoint, Exam.ms_access, Exam.ic3_ie}
            Dim tblParts As DataTable = objSDFData.GetPartsByExamIDAndLanguageID(intExamID, objGlobalCandidate.CAN_Language)
            If tblParts.Rows.Count > 0 Then arrParts.Add(CInt(tblParts.Rows(0)("texp_id")))
        Next
        objGlobalExam.EXAM_PARTS_NO = arrParts.Count
        If Not WriteExamParts(arrParts) Then End
    End Sub
End Class
