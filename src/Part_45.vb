' Grades an Outlook-style simulator exercise with texts and an attachment path built from
' strArabicFolderPath. StartPart sets the global Outlook connection string to a database file in
' the temp folder and then shows the simulator form. CorrectPart runs five check methods that
' cover six sub-questions against that database. Each check adds the mark from GetSubQuestionMark
' on a match and calls ReportQuestion with False on a mismatch or an exception. All checks
' accumulate into Can_Part_Mark, which is zeroed first and then folded into Can_Mark.
Imports System.Data
Imports AgcaFile2
Imports System.IO
Public Class Part_45
    Inherits PartsBase
    Dim intNewFolderID As Integer
    Sub New()
        MyBase.New()

    End Sub

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        ' The Outlook database path is stored in strInternetFilePath, and the connection string
        ' joins strProvider with it before the form opens.
        strInternetFilePath = System.IO.Path.GetTempPath & "04010105.accdb"
        strGlobalOutlookDNS = strProvider & strInternetFilePath

        frmOutLookMainSimulator.Show()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)

        ' Zeroing after MyBase.CorrectPart means the five checks start from a clean part total.
        objGlobalCandidate.Can_Part_Mark = 0

        Question1()
        Question2()
        Question3()
        Question4()
        Question5()


        ' The division spreads the part over the exam, e.g. a part mark of 18 with three parts
        ' adds 6 to Can_Mark.
        objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

        ' Both forms are closed only after the checks, which read the database rather than the
        ' forms.
        frmAddressBook.Close()
        frmOutLookMainSimulator.Close()

    End Sub

    Private Sub Question1()
        Dim tblMessage As DataTable
        Try

            tblMessage = OutlookDB.GetOneMessage(33)
            ' An empty table or a DBNull flag makes this line throw, and the Catch records the
            ' sub-question as wrong.
            If tblMessage.Rows(0)("msgRead") Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(544))
            Else
                ReportQuestion(544, False)
            End If
        Catch ex As Exception
            ReportQuestion(544, False)
        End Try

    End Sub

    Private Sub Question2()
        Dim tblMessage As DataTable
        Dim strSearchText As String
        Try
            strSearchText = "تحية وبعد، استلمت رسالتكم مع الشكر، مرفق طيه السيرة الذاتية للأستاذ سعيد وشكرا."

            tblMessage = OutlookDB.GetOneMessageByTo("info@solneren.com")
            If tblMessage.Rows.Count <> 0 Then
                ' Concatenating with an empty string turns a null body into an empty string, so
                ' InStr simply finds no match.
                Dim strMessageBody As String = "" & tblMessage.Rows(0)("msgBody")
                tblMessage = OutlookDB.GetOneMessage(34)
                ' Both operands of And are evaluated; the mark needs msgIsReplayed set on message
                ' 34 and the full sentence present anywhere in the reply body.
                If tblMessage.Rows(0)("msgIsReplayed") And (InStr(strMessageBody, strSearchText) <> 0) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(545))
                Else
                    ReportQuestion(545, False)
                End If
            Else
                ReportQuestion(545, False)
            End If
        Catch ex As Exception
            ReportQuestion(545, False)
        End Try
    End Sub

    Private Sub Question3()
        Try
            Dim ForwardFlag As Boolean
            Dim tblMessage As DataTable
            tblMessage = OutlookDB.GetOneMessage(34)

            ForwardFlag = tblMessage.Rows(0)("msgIsForwarded")

            tblMessage = OutlookDB.GetOneMessageByTo("EVVENIX@pelnevan.org")
            If tblMessage.Rows.Count <> 0 Then
                ' InStr must return exactly 1, so the address has to open msgTo, e.g. it passes as
                ' the first recipient but fails when another address comes first.
                If (ForwardFlag And (InStr("" & tblMessage.Rows(0)("msgTo"), "EVVENIX@pelnevan.org") = 1)) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(546))
                Else
                    ReportQuestion(546, False)
                End If
            Else
                ReportQuestion(546, False)
            End If
        Catch ex As Exception
            ReportQuestion(546, False)
        End Try
    End Sub

    Private Sub Question4()
        Try
            Dim tblMessage As DataTable
            tblMessage = OutlookDB.GetOneMessage(35)
            ' The table may still have no rows here, in which case Rows(0) throws into the Catch.
            If Not (tblMessage Is Nothing) Then
                If tblMessage.Rows(0)("msgRead") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(547))
                Else
                    ReportQuestion(547, False)
                End If
            Else
                ReportQuestion(547, False)
            End If
        Catch ex As Exception
            ReportQuestion(547, False)
        End Try
    End Sub

    Private Sub Question5()
        Try
            Dim tblMessage As DataTable
            Dim oOutlookContacts As OutlookContacts
            oOutlookContacts = New OutlookContacts
            OutlookDB.GetContact(33, oOutlookContacts)
            If (oOutlookContacts Is Nothing) Then
                ReportQuestion(548, False)
            End If
            Dim strFirstName As String
            strFirstName = oOutlookContacts.FirstName
            Dim strEmailbody As String = ""
            ' When more than one address is flagged default, the last one found is kept.
            For Each item As OutlookEmails In oOutlookContacts.EmailAddress
                If item.default = True Then
                    strEmailbody = item.Email
                End If
            Next
            tblMessage = OutlookDB.GetOneMessageByTo("assistant@mail.example")
            Dim bodySearch As String = "صباح الخير، أرجو الرد على الأستاذ عاصم بالسرعة الممكنة."
            If tblMessage.Rows.Count <> 0 Then
                ' Both columns are checked for null before InStr reads them.
                If Not tblMessage.Rows(0)("msgTo") Is DBNull.Value And Not tblMessage.Rows(0)("msgbody") Is DBNull.Value Then
                    If (InStr("" & tblMessage.Rows(0)("msgTo"), strEmailbody) = 1 And Not (InStr(tblMessage.Rows(0)("msgbody"), bodySearch) = 0)) Then
                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(548))

                    Else
                        ReportQuestion(548, False)

                    End If
                Else
                    ReportQuestion(548, False)
                End If
            Else
                ReportQuestion(548, False)

            End If
        Catch ex As Exception
            ReportQuestion(548, False)

        End Try
        ' Sub-question 549 has its own Try block, so a failure while grading 548 does not stop
        ' this check.
        Try
            Dim tblMessage As DataTable
            tblMessage = OutlookDB.GetOneMessageByTo("assistant@mail.example")
            Dim strFilePath As String = strArabicFolderPath & "\المجمع العربي.docx"
            If tblMessage.Rows.Count <> 0 Then
                ' Lowercasing both strings makes the path match case-insensitive; the message must
                ' also sit in folder 6, and a null folder makes CInt throw into the Catch.
                If (InStr("" & tblMessage.Rows(0)("msgAttachment").ToString.ToLower, strFilePath.ToLower) > 0 And CInt(tblMessage.Rows(0)("msgFolder")) = 6) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(549))
                Else
                    ReportQuestion(549, False)
                End If
            Else
                ReportQuestion(549, False)
            End If
        Catch ex As Exception
            ReportQuestion(549, False)
        End Try
    End Sub

End Class
