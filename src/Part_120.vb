' Grades an Outlook-style simulator exercise. StartPart points the global Outlook connection
' string at a database file in the temp folder and shows the simulator form. CorrectPart later
' reads that database to score six sub-questions across five check methods. Each check reads
' messages or a contact through OutlookDB and adds the sub-question's mark from GetSubQuestionMark
' when the stored state matches; otherwise it calls ReportQuestion with False. The only state the
' checks share is Can_Part_Mark, which CorrectPart zeroes first and then folds into the
' candidate's overall mark.
Imports System.Data
Imports AgcaFile2
Imports System.IO
Public Class Part_120
    Inherits PartsBase
    Dim intNewFolderID As Integer
    Sub New()
        MyBase.New()

    End Sub

    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        ' strInternetFilePath is reused for the Outlook database file, and the connection string
        ' is the provider prefix followed by this path.
        strInternetFilePath = System.IO.Path.GetTempPath & "04000102.accdb"
        strGlobalOutlookDNS = strProvider & strInternetFilePath

        frmOutLookMainSimulator_En.Show()
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        MyBase.CorrectPart(intPartID)

        ' The part mark is rebuilt from zero after the base correction, so every check starts from
        ' a clean total.
        objGlobalCandidate.Can_Part_Mark = 0

        Question1()
        Question2()
        Question3()
        Question4()
        Question5()


        ' The part total is divided by the number of exam parts, e.g. a part mark of 20 with
        ' EXAM_PARTS_NO of 4 adds 5 to Can_Mark.
        objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

        ' The forms are disposed only after all checks have run; the checks themselves read the
        ' database, not the forms.
        frmAddressBook.Dispose()
        frmOutLookMainSimulator_En.Dispose()

    End Sub

    Private Sub Question1()
        Dim tblMessage As DataTable
        Try

            ' If the table is empty, Rows(0) throws, and a DBNull flag cannot convert to Boolean;
            ' the Catch turns both cases into a failed sub-question.
            tblMessage = OutlookDB.GetOneMessage(33)
            If tblMessage.Rows(0)("msgRead") Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1503))
            Else
                ReportQuestion(1503, False)
            End If
        Catch ex As Exception
            ReportQuestion(1503, False)
        End Try

    End Sub

    Private Sub Question2()
        Dim tblMessage As DataTable
        Dim strSearchText As String
        Try
            strSearchText = "Greetings, I received your message with gratitude. Enclosed therewith is the C.V. of Mr. Saeed. Thank you."

            tblMessage = OutlookDB.GetOneMessageByTo("info@solneren.com")
            If tblMessage.Rows.Count <> 0 Then
                ' Prefixing with an empty string turns a null body into an empty string, so the
                ' check fails instead of throwing.
                Dim strMessageBody As String = "" & tblMessage.Rows(0)("msgBody")
                tblMessage = OutlookDB.GetOneMessage(34)
                ' VB's And evaluates both sides; the reply passes only if message 34 is flagged in
                ' msgIsReplayed and the body contains the whole sentence anywhere.
                If tblMessage.Rows(0)("msgIsReplayed") And (InStr(strMessageBody, strSearchText) <> 0) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1504))
                Else
                    ReportQuestion(1504, False)
                End If
            Else
                ReportQuestion(1504, False)
            End If
        Catch ex As Exception
            ReportQuestion(1504, False)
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
                ' InStr equal to 1 requires the address at the very start of msgTo, e.g. it passes
                ' as the first of several recipients but fails if listed after another one.
                If (ForwardFlag And (InStr("" & tblMessage.Rows(0)("msgTo"), "EVVENIX@pelnevan.org") = 1)) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1505))
                Else
                    ReportQuestion(1505, False)
                End If
            Else
                ReportQuestion(1505, False)
            End If
        Catch ex As Exception
            ReportQuestion(1505, False)
        End Try
    End Sub

    Private Sub Question4()
        Try
            Dim tblMessage As DataTable
            tblMessage = OutlookDB.GetOneMessage(35)
            ' A table that is not Nothing but has no rows still makes Rows(0) throw, which the
            ' Catch reports as wrong.
            If Not (tblMessage Is Nothing) Then
                If tblMessage.Rows(0)("msgRead") Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1506))
                Else
                    ReportQuestion(1506, False)

                End If
            Else
                ReportQuestion(1506, False)
            End If
        Catch ex As Exception
            ReportQuestion(1506, False)
        End Try
    End Sub

    Private Sub Question5()
        Try
            Dim tblMessage As DataTable
            Dim oOutlookContacts As OutlookContacts
            oOutlookContacts = New OutlookContacts
            OutlookDB.GetContact(33, oOutlookContacts)
            If (oOutlookContacts Is Nothing) Then
                ReportQuestion(1507, False)
            End If
            Dim strFirstName As String
            strFirstName = oOutlookContacts.FirstName
            Dim strEmailbody As String = ""
            ' If several addresses are flagged default, the last one in the list wins.
            For Each item As OutlookEmails In oOutlookContacts.EmailAddress
                If item.default = True Then
                    strEmailbody = item.Email
                End If
            Next
            tblMessage = OutlookDB.GetOneMessageByTo("assistant@mail.example")
            Dim bodySearch As String = "Good morning, please respond to Mr. Asem as soon as possible."
            If tblMessage.Rows.Count <> 0 Then
                If Not tblMessage.Rows(0)("msgTo") Is DBNull.Value And Not tblMessage.Rows(0)("msgbody") Is DBNull.Value Then
                    If (InStr("" & tblMessage.Rows(0)("msgTo"), strEmailbody) = 1 And Not (InStr(tblMessage.Rows(0)("msgbody"), bodySearch) = 0)) Then
                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1507))

                    Else
                        ReportQuestion(1507, False)

                    End If
                Else
                    ReportQuestion(1507, False)
                End If
            Else
                ReportQuestion(1507, False)

            End If
        Catch ex As Exception
            ReportQuestion(1507, False)

        End Try
        ' A separate Try block grades sub-question 1508 on its own, so an exception in the first
        ' check does not skip this one.
        Try
            Dim tblMessage As DataTable
            tblMessage = OutlookDB.GetOneMessageByTo("assistant@mail.example")
            Dim strFilePath As String = strEnglishFolderPath & "\Arab Society.docx"
            If tblMessage.Rows.Count <> 0 Then
                ' ToLower on both sides makes the attachment path match case-insensitive;
                ' msgFolder must also equal 6, and CInt on a null folder throws into the Catch.
                If (InStr("" & tblMessage.Rows(0)("msgAttachment").ToString.ToLower, strFilePath.ToLower) > 0 And CInt(tblMessage.Rows(0)("msgFolder")) = 6) Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1508))
                Else
                    ReportQuestion(1508, False)
                End If
            Else
                ReportQuestion(1508, False)
            End If
        Catch ex As Exception
            ReportQuestion(1508, False)
        End Try
    End Sub

End Class
