''' <summary>
''' The exam the candidate started, read from the exam list (texi_*) of the exam database. The
''' constants are the texi_id values of the exams; each exam has two ids, paired as
''' GlobalSetCurrentExam pairs them (1 and 9 Access, 2 and 10 Excel, ... 8 and 16 Word). The exam
''' list times an Arabic and an English part of ms_word / word2010 (10 and 5 minutes) and starts it in
''' Arabic: that is the typing exam (6 and 14), so those two names stand for it.
''' </summary>
Public Class Exam
    Public Const access2 As Integer = 1
    Public Const ms_excel As Integer = 2
    Public Const ie As Integer = 3
    Public Const it As Integer = 4
    Public Const ms_powerpoint As Integer = 5
    Public Const ms_access As Integer = 8
    Public Const ic3_windows As Integer = 7
    Public Const ms_word As Integer = 6
    Public Const excel2010 As Integer = 9
    Public Const ms_excel2010 As Integer = 10
    Public Const ic3_ie As Integer = 11
    Public Const it2010 As Integer = 12
    Public Const powerpoint2010 As Integer = 13
    Public Const egypo_typing As Integer = 16
    Public Const computercity As Integer = 15
    Public Const word2010 As Integer = 14

    Public EXAM_ID As Integer
    Public EXAM_CCT_ID As String = ""
    Public EXAM_ARABIC_NAME As String = ""
    Public EXAM_ENGLISH_NAME As String = ""
    Public EXAM_PARTS_NO As Integer = 1
    Public EXAM_PASS_MARK As Integer = 0
    Public EXAM_TIME_DURATION As Integer = 0

    Public Sub New(ByVal intExamID As Integer, ByVal strCCTID As String)
        EXAM_ID = intExamID
        EXAM_CCT_ID = strCCTID
        Dim objSDFData As New GetSDFData
        For Each drExam As DataRow In objSDFData.GetEVVENIXExams().Select("texi_id = " & intExamID)
            EXAM_ARABIC_NAME = drExam("texi_nameAR")
            EXAM_ENGLISH_NAME = drExam("texi_nameEN")
            EXAM_PARTS_NO = drExam("texi_partsNo")
            EXAM_PASS_MARK = drExam("texi_passMark")
            EXAM_TIME_DURATION = drExam("texi_DurationInMinutes")
        Next
    End Sub
End Class
