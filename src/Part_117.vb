' Grades an exam part made of web-browser tasks. StartPart points the global connection string at
' a database file in the user's temp folder and shows the task form. CorrectPart later resets the
' part mark and runs five independent checks, each of which either adds a sub-question's mark or
' reports it failed. It then disposes the form and adds the part's share to the candidate's total.
Imports FenlaNia.InternetDB
Public Class Part_117
    Inherits PartsBase
#Region " Start Part "
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim strSuffix As String = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then
            strSuffix = "en"
        End If
        ' The provider prefix and this temp-folder path together form the global connection
        ' string, which is set before the form opens.
        strInternetFilePath = System.IO.Path.GetTempPath & "04000101.accdb"
        strGlobalInternetDNS = strProvider & strInternetFilePath
        InternetMain11.Show()
    End Sub
#End Region
#Region " Correct Exam Part "
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)
        ' The part mark is reset so that only this correction's sub-question marks reach the total
        ' below.
        objGlobalCandidate.Can_Part_Mark = 0
        Question1()
        Question2()
        Question3()
        Question4()
        Question5()
        InternetMain11.Dispose()
        ' The part counts as one equal share of the exam: a part mark of 10 with 5 parts adds 2 to
        ' the candidate's mark.
        objGlobalCandidate.Can_Mark += (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)
    End Sub
#End Region
#Region " Question One "
    Private Sub Question1()
        Try
            Dim intHistoryID As Integer = GetHistoryPageID("tag-academies_en_true.htm")
            ' For an Integer, Nothing compares as 0, so any non-zero history ID counts as the page
            ' having been visited.
            If intHistoryID <> Nothing Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1472))
            Else
                ReportQuestion(1472, False)
            End If
        Catch ex As Exception
            ' Any exception counts as a wrong answer, so one failing check never stops the later
            ' questions from being marked.
            ReportQuestion(1472, False)
        End Try
    End Sub
#End Region
#Region " Question Two "
    Private Sub Question2()
        Try
            Dim intHistoryID As Integer = GetHistoryPageID("akms_en_true.htm")
            If intHistoryID <> Nothing Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1473))
            Else
                ReportQuestion(1473, False)
            End If
        Catch ex As Exception
            ReportQuestion(1473, False)
        End Try
    End Sub
#End Region
#Region " Question Three "
    Private Sub Question3()
        Try
            Dim dtbFavorites As DataTable = GetAllFavorites("")
            Dim drwFavorites As DataRow
            Dim bolTrue As Boolean
            ' The loop stops at the first favorite whose URL matches, since one match is enough
            ' for the mark.
            For Each drwFavorites In dtbFavorites.Rows
                If strCompair(CStr(drwFavorites.Item("favURL")), "http://www.akms.org/default_en_true") = True Then
                    bolTrue = True
                    Exit For
                End If
            Next
            If bolTrue = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1474))
            Else
                ReportQuestion(1474, False)
            End If
        Catch ex As Exception
            ReportQuestion(1474, False)
        End Try
    End Sub
#End Region
#Region " Question Four "
    Private Sub Question4()
        Try
            Dim dtbPageSetup As DataTable = GetPageSetup()
            GetOptions()
            ' The comparison is exact, so the trailing slash must be present.
            If objOptions.HomePage = "http://www.akms.org/" Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1475))
            Else
                ReportQuestion(1475, False)
            End If
        Catch ex As Exception
            ReportQuestion(1475, False)
        End Try
    End Sub
#End Region
#Region " Question Five "
    Private Sub Question5()
        Try
            ' Each check calls GetOptions itself rather than relying on the call made in
            ' Question4.
            GetOptions()
            If objOptions.ShowStatusBar = False Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1476))
            Else
                ReportQuestion(1476, False)
            End If
        Catch ex As Exception
            ReportQuestion(1476, False)
        End Try
    End Sub
#End Region
End Class
