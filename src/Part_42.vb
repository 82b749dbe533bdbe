' Grades a browser simulator exercise. StartPart points the global Internet connection string at a
' database file in the temp folder and shows the browser form. CorrectPart reads that database
' afterwards to score five sub-questions on visited history, favorites and saved options. Each
' check adds its mark from GetSubQuestionMark on success and calls ReportQuestion with False
' otherwise, and any exception counts as a failure.
Imports System.Data
Imports AgcaFile2
Public Class Part_42
    Inherits PartsBase

    Sub New()
        MyBase.New()

    End Sub

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim strLanguage As String
        strLanguage = "ar"
        If objGlobalCandidate.CAN_Language = Language.English Then
            strLanguage = "en"
        End If

        strInternetFilePath = System.IO.Path.GetTempPath & "04000101.accdb"
        strGlobalInternetDNS = strProvider & strInternetFilePath

        InternetMain11.Show()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)

        objGlobalCandidate.Can_Part_Mark = 0

        Question1()
        Question2()
        Question3()
        Question4()
        Question5()

        ' The browser form is closed only after all five checks have read the database.
        InternetMain11.Close()

        ' The part total is divided across the exam's parts, e.g. 15 over 3 parts adds 5 to
        ' Can_Mark.
        objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

    End Sub

    Private Sub Question1()
        Dim intHistoryPageID As Integer

        Try

            intHistoryPageID = InternetDB.GetHistoryPageID("solneren_ar_true.htm")
            ' A page ID of 0 is treated as the page not being in history; any other ID passes.
            If Not intHistoryPageID = 0 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(513))
            Else
                ReportQuestion(513, False)
            End If
        Catch ex As Exception
            ReportQuestion(513, False)
        End Try
    End Sub

    Private Sub Question2()
        Dim intHistoryPageID As Integer
        Try

            intHistoryPageID = InternetDB.GetHistoryPageID("zenledex_ar_true.htm")
            If Not intHistoryPageID = 0 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(514))
            Else
                ReportQuestion(514, False)
            End If
        Catch ex As Exception
            ReportQuestion(514, False)
        End Try
    End Sub

    Private Sub Question3()
        Try

            Dim tblFavoriteLinks As DataTable
            ' The flag starts False, so an empty favorites table fails the check; the loop stops
            ' at the first URL that strCompair matches.
            Dim blnAddFavoritedForce As Boolean
            tblFavoriteLinks = InternetDB.GetAllFavorites("")
            For Each rowFavoriteLinks As DataRow In tblFavoriteLinks.Rows
                If InternetDB.strCompair(rowFavoriteLinks("favURL"), "http://www.zenledex.org/default_ar_true") Then
                    blnAddFavoritedForce = True
                    Exit For
                End If
            Next
            If blnAddFavoritedForce = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(515))
            Else
                ReportQuestion(515, False)
            End If
        Catch ex As Exception
            ReportQuestion(515, False)
        End Try

    End Sub

    Private Sub Question4()
        Try
            Dim tblPageSetup As DataTable
            'Homepage
            tblPageSetup = InternetDB.GetPageSetup
            InternetDB.GetOptions()
            ' Plain equality means the stored home page must match the whole string exactly, so a
            ' value missing the trailing slash fails.
            If (objOptions.HomePage = "http://www.zenledex.org/") Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(516))
            Else
                ReportQuestion(516, False)
            End If
        Catch ex As Exception
            ReportQuestion(516, False)
        End Try
    End Sub

    Private Sub Question5()
        Try
            ' GetOptions is called here as in Question4 before objOptions is read; the mark is
            ' given only when ShowStatusBar is False.
            InternetDB.GetOptions()
            If objOptions.ShowStatusBar = False Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(517))
            Else
                ReportQuestion(517, False)
            End If
        Catch ex As Exception
            ReportQuestion(517, False)
        End Try
    End Sub


End Class
