Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports FenlaNia.AGCA
Imports System.Environment
Module GlobalDeclarations
    Public objUnhandledExceptionRegister As New UnhandledExceptionRegister()
    Public CultureProject As String
    Public objGlobalCenter As Center
    Public objGlobalCandidate As Candidate
    Public objGlobalExam As Exam
    Public objGlobalTextCompr As New AgcaFile2.AgcaFile2
    Public CandidateCode, MsgTitle, MsgText, ContactID, strGlobalOutlookDNS, strGlobalInternetDNS As String
    Public CandidateID, LanguageID, CountQuestion, PassStatusResultExam As Integer
    Public tblGlobalQuestionReport As New DataTable
    Public tblGlobalQuestionReportInfo As New DataTable
    Public onlineErrorReport As String
    Public bolExamPassWordCloseButtonEnabeld As Boolean = True
    Public tblGlobalCanExams As DataTable
    Public objGlobalCurrentExam As EVVENIXExams
    Public strGlobalCCTID As String
    Public objGlobalKeys As New AGCAkeys()
    Public objGlobalCurrentOfficeVersion As OfficeVersion
    Public TimerAlert = 5
    Public intPartNumber As Integer = 0

    Public Enum OfficeVersion
        OfficeXP = 10
        Office2003 = 11
        Office2007 = 12
        Office2010 = 14
        Office2013 = 15
    End Enum

    Public Function GlobalCheckExamFiles(ByRef arrList As ArrayList) As Boolean
        For Each intPartID As Integer In arrList
            If Not CheckPartFiles(intPartID) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function CheckPartFiles(ByVal intPartID As Integer) As Boolean
        Dim objSDFData As New GetSDFData
        Dim tbl As DataTable = objSDFData.GetPartFilesByPartID(intPartID)
        For Each dr As DataRow In tbl.Rows
            Dim arrSplitString() As String = CStr(dr("tefl_fileName")).Split(".")
            If Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\EVVENIX Files\" & arrSplitString(0) & ".dat") Or Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\EVVENIX Files\" & arrSplitString(0) & ".jar") Then
                Return False
            End If
        Next
        Return True
    End Function
    Public Sub GlobalSetCurrentExam()
        Select Case objGlobalExam.EXAM_ID
            Case 1, 9
                objGlobalCurrentExam = EVVENIXExams.Access
            Case 2, 10
                objGlobalCurrentExam = EVVENIXExams.Excel
            Case 3, 11
                objGlobalCurrentExam = EVVENIXExams.Internet
            Case 4, 12
                objGlobalCurrentExam = EVVENIXExams.IT
            Case 5, 13
                objGlobalCurrentExam = EVVENIXExams.PowerPoint
            Case 6, 14
                objGlobalCurrentExam = EVVENIXExams.Typing
            Case 7, 15
                objGlobalCurrentExam = EVVENIXExams.Windows
            Case 8, 16
                objGlobalCurrentExam = EVVENIXExams.Word
        End Select
    End Sub


End Module
