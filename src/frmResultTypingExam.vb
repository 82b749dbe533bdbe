''' <summary>
''' Shows a candidate's typing-exam result when the form loads and saves it to local files. The Load
''' handler reads the shared candidate, exam and center objects and the global word counters. It may
''' raise a mark that is just below the pass mark up to the pass mark, switches the layout to Arabic
''' when needed, and then fills the labels. It then writes the mark as an XML file of encoded values
''' plus their key, and builds a report DataSet from the shared report tables, which it writes as
''' XML under the startup folder. Because the mark is adjusted before saving, both files hold the
''' adjusted mark.
''' </summary>
Public Class frmResultTypingExam

    ''' <summary>
    ''' A single instance generates the key and encodes every value that SaveCandidateMark writes.
    ''' </summary>
    Dim objAGCAencoding As New TextCompressor

    ''' <summary>
    ''' The order of steps matters here: the mark is adjusted by HelpCandidate before it is shown or
    ''' saved, and both saves run before the result text is chosen.
    ''' </summary>
    Private Sub frmResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        ' In the key text, "####" becomes a line break and "[version]" becomes the running
        ' version. For Arabic candidates, Populate later overwrites this with the Arabic variant.
        Me.lblCopyrights.Text = objGlobalKeys.GetKey("key_copyrights", EVVENIXLanguage.[Nothing]).Replace("####", vbNewLine).Replace("[version]", My.Application.Info.Version.ToString)
        ' Pixels painted in the form's back color become transparent, so only the background image
        ' shows.
        Me.TransparencyKey = Me.BackColor
        ' Only Arabic candidates get the relabelled, right-to-left layout. Every other language
        ' keeps the designer texts.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then Call Populate()
        HelpCandidate()
        ' Only English gets the English center name. Any other language falls to the Arabic name,
        ' and the same holds for the exam name below.
        lblCenterName.Text = IIf(objGlobalCandidate.CAN_Language = Language.English, objGlobalCenter.Tcnt_name, objGlobalCenter.Tcnt_NameAr)

        lblCandNameVal.Text = objGlobalCandidate.CAN_Name
        lblExamName.Text = IIf(objGlobalCandidate.CAN_Language = Language.English, objGlobalExam.EXAM_ENGLISH_NAME, objGlobalExam.EXAM_ARABIC_NAME)

        lblPassMarkAr.Text = objGlobalExam.EXAM_PASS_MARK
        ' CInt rounds to the nearest whole number, and halves go to the even neighbour, so 72.5
        ' becomes 72 and 73.5 becomes 74.
        objGlobalCandidate.Can_Mark = CInt(objGlobalCandidate.Can_Mark)
        IIf(objGlobalCandidate.Can_Mark > 100, 100, objGlobalCandidate.Can_Mark)
        lblMarkAr.Text = objGlobalCandidate.Can_Mark

        ' Both the Arabic and English counters come from shared variables and are shown whatever
        ' the candidate's language is.
        lblNumberOfCorrectWordsAr.Text = intCorrectWordAr
        lblNumberOfWrongWordsAr.Text = intWrongWordAr
        lblNumberOfForgetWordsAr.Text = intForgetWordAr
        lblTypingSpeedAr.Text = intSpeedOfTypingAr
        'En
        lblNumberOfCorrectWordsEn.Text = intCorrectWord
        lblNumberOfWrongWordsEn.Text = intWrongWord
        lblNumberOfForgetWordsEn.Text = intForgetWord
        lblTypingSpeedEn.Text = intSpeedOfTyping

        SaveCandidateMark()
        SaveCandidateReport()

        If objGlobalCandidate.Can_Mark = 1 Then
            lblResultDesc.Text = objGlobalKeys.GetKey(16, EVVENIXLanguage.[Nothing]).Replace("####", vbNewLine)
        Else
            lblResultDesc.Text = objGlobalKeys.GetKey(17, EVVENIXLanguage.[Nothing]).Replace("####", vbNewLine)
        End If

    End Sub

    ''' <summary>
    ''' End stops the whole application at once instead of just closing this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub


    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.close1_hover
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = My.Resources.close1
    End Sub

    ''' <summary>
    ''' The form has no caption bar, so this label is used to move the form with the mouse.
    ''' </summary>
    Private Sub lblDragMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDragMe.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.lblDragMe.Capture = False
            ' Releasing the label's mouse capture and sending a non-client left-button-down on the
            ' caption area lets Windows run its normal window drag.
            Dim msg As Message = Message.Create(Handle, &HA1, New IntPtr(2), IntPtr.Zero)
            Me.DefWndProc(msg)
        End If
    End Sub


    ''' <summary>
    ''' Builds the INSERT text with each value escaped, and targets the server whose connection
    ''' string has "@@@@" replaced by the center IP. It returns whatever ExecuteNoneQuery reports.
    ''' </summary>
    Private Function UpdateMark(ByVal strCanName As String, ByVal strExamName As String, _
                            ByVal strMark As String, ByVal strDate As String, ByVal strValue As String) As Boolean

        Dim strConServer As String = My.Settings.Torvatec_Server_con.Replace("@@@@", objGlobalCenter.Tcnt_IP)
        Dim strSql As String = "Insert into Exams (exam_can_name,exam_exam_name,exam_mark,exam_date,exam_meta_data)" & _
        "Values ('" & EscapeSqlText(strCanName) & "','" & EscapeSqlText(strExamName) & _
            "','" & EscapeSqlText(strMark) & "','" & EscapeSqlText(strDate) & "','" & EscapeSqlText(strValue) & "')"

        Return TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(strSql, strConServer)

    End Function

    Private Function EscapeSqlText(ByVal strValue As String) As String
        ' A Nothing value becomes an empty string. Each single quote is doubled so it stays inside
        ' the SQL literal, so it's becomes it''s.
        Return If(strValue, "").Replace("'", "''")
    End Function


    ''' <summary>
    ''' A fresh key is generated for each call, and all four values are encoded with that same key.
    ''' The key itself is stored in exam_meta_data, so the row carries what is needed to read it
    ''' back.
    ''' </summary>
    Private Sub SaveCandidateMark()

        Dim strNameEnc, strDateEnc, strExamNameEnc, strMarkEnc, strKey As String
        Dim blnFindReport As Boolean
        strKey = objAGCAencoding.GenerateDataKey()
        strNameEnc = objAGCAencoding.CompressText(objGlobalCandidate.CAN_Name, strKey)
        strExamNameEnc = objAGCAencoding.CompressText(objGlobalExam.EXAM_ENGLISH_NAME, strKey)
        strMarkEnc = objAGCAencoding.CompressText(objGlobalCandidate.Can_Mark, strKey)
        strDateEnc = objAGCAencoding.CompressText(Format(Now, "MM/dd/yyyy"), strKey)
        blnFindReport = False

        ' The folder is created on first use. CreateDirectory also builds any missing parent
        ' folders.
        Dim strMarksPath As String = Application.StartupPath & "\LocalData\Demo\Local Marks\"
        If My.Computer.FileSystem.DirectoryExists(strMarksPath) = False Then
            My.Computer.FileSystem.CreateDirectory(strMarksPath)
        End If

        If blnFindReport = False Then

            Dim dsEx As New DataSet("TORVATEC-Demo")
            Dim drEx As DataRow
            Dim dtEx As New DataTable
            ' The table name replaces spaces with hyphens, so "Sara Ali" becomes "Sara-Ali". The
            ' file name below uses the name unchanged.
            dtEx.TableName = objGlobalCandidate.CAN_Name.Replace(" ", "-")
            dtEx.Columns.Add("exam_can_name", GetType(String))
            dtEx.Columns.Add("exam_exam_name", GetType(String))
            dtEx.Columns.Add("exam_mark", GetType(String))
            dtEx.Columns.Add("exam_date", GetType(String))
            dtEx.Columns.Add("exam_meta_data", GetType(String))

            drEx = dtEx.NewRow()
            drEx("exam_can_name") = strNameEnc
            drEx("exam_exam_name") = strExamNameEnc
            drEx("exam_mark") = strMarkEnc
            drEx("exam_date") = strDateEnc
            drEx("exam_meta_data") = strKey
            dtEx.Rows.Add(drEx)

            dsEx.Tables.Add(dtEx)
            ' WriteXml replaces any existing file of the same name, so repeating the same
            ' candidate and exam overwrites the earlier mark.
            dsEx.WriteXml(strMarksPath & "\LocalMark-" & objGlobalCandidate.CAN_Name & " - " & objGlobalExam.EXAM_ENGLISH_NAME & ".xml")

        End If

    End Sub


    Private Sub SaveCandidateReport()


        Dim dsReport As New DataSet("OnlineErrorReport")

        ' The columns are added to the shared global tables on every call, so these tables must
        ' not already hold columns with these names.
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_can_id", GetType(Int64))
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_can_code", GetType(String))
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_can_name", GetType(String))
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_computer_name", GetType(String))
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_cct_id", GetType(String)) 'rep_cct_id
        GlobalDeclarations.tblGlobalQuestionReportInfo.Columns.Add("rep_exam", GetType(String))
        GlobalDeclarations.tblGlobalQuestionReport.Columns.Add("Description", GetType(String))
        GlobalDeclarations.tblGlobalQuestionReport.Columns.Add("CountAr", GetType(Integer))
        GlobalDeclarations.tblGlobalQuestionReport.Columns.Add("CountEn", GetType(Integer))


        Dim drInfo As DataRow = GlobalDeclarations.tblGlobalQuestionReportInfo.NewRow()
        drInfo.Item("rep_can_id") = GlobalDeclarations.objGlobalCandidate.CAN_ID
        drInfo.Item("rep_can_code") = GlobalDeclarations.objGlobalCandidate.CAN_Code
        drInfo.Item("rep_can_name") = GlobalDeclarations.objGlobalCandidate.CAN_Name
        drInfo.Item("rep_computer_name") = My.Computer.Name
        drInfo.Item("rep_cct_id") = GlobalDeclarations.strGlobalCCTID
        drInfo.Item("rep_exam") = GlobalDeclarations.objGlobalExam.EXAM_ENGLISH_NAME
        GlobalDeclarations.tblGlobalQuestionReportInfo.Rows.Add(drInfo)


        ' There are four rows, one per counter, and each pairs the Arabic and English value under
        ' a fixed Description.
        Dim drCorrectWords As DataRow = GlobalDeclarations.tblGlobalQuestionReport.NewRow()
        drCorrectWords.Item("Description") = "CorrectWords"
        drCorrectWords.Item("CountAr") = intCorrectWordAr
        drCorrectWords.Item("CountEn") = intCorrectWord
        GlobalDeclarations.tblGlobalQuestionReport.Rows.Add(drCorrectWords)


        Dim drWrongWords As DataRow = GlobalDeclarations.tblGlobalQuestionReport.NewRow()
        drWrongWords.Item("Description") = "WrongWords"
        drWrongWords.Item("CountAr") = intWrongWordAr
        drWrongWords.Item("CountEn") = intWrongWord
        GlobalDeclarations.tblGlobalQuestionReport.Rows.Add(drWrongWords)


        Dim drForgetWords As DataRow = GlobalDeclarations.tblGlobalQuestionReport.NewRow()
        drForgetWords.Item("Description") = "ForgotWords"
        drForgetWords.Item("CountAr") = intForgetWordAr
        drForgetWords.Item("CountEn") = intForgetWord
        GlobalDeclarations.tblGlobalQuestionReport.Rows.Add(drForgetWords)


        Dim drSpeedOfTyping As DataRow = GlobalDeclarations.tblGlobalQuestionReport.NewRow()
        drSpeedOfTyping.Item("Description") = "TypingSpeed"
        drSpeedOfTyping.Item("CountAr") = intSpeedOfTypingAr
        drSpeedOfTyping.Item("CountEn") = intSpeedOfTyping
        GlobalDeclarations.tblGlobalQuestionReport.Rows.Add(drSpeedOfTyping)


        ' The shared tables become members of dsReport, so they must not already belong to another
        ' DataSet.
        dsReport.Tables.Add(GlobalDeclarations.tblGlobalQuestionReportInfo)
        dsReport.Tables.Add(GlobalDeclarations.tblGlobalQuestionReport)

        Call WriteReportLocaly(dsReport)

    End Sub

    Private Sub WriteReportLocaly(ByVal dsData As DataSet)

        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\LocalData\Demo\Exam Reports\") = False Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\LocalData\Demo\Exam Reports\")
        End If

        ' The file name is ErrorReport-<candidate> - <exam>.xml, and it overwrites any earlier
        ' report for the same pair.
        dsData.WriteXml(Application.StartupPath & "\LocalData\Demo\Exam Reports\ErrorReport-" & GlobalDeclarations.objGlobalCandidate.CAN_Name & " - " & GlobalDeclarations.objGlobalExam.EXAM_ENGLISH_NAME & ".xml")

    End Sub


    Private Sub WriteReportOnAdminPC(ByVal dsData As DataSet)

        ' The share path is built from the center IP, and the folder is created there before
        ' writing, exactly as in the local version.
        If My.Computer.FileSystem.DirectoryExists("\\" & GlobalDeclarations.objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports") = False Then
            My.Computer.FileSystem.CreateDirectory("\\" & GlobalDeclarations.objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports")
        End If

        dsData.WriteXml("\\" & GlobalDeclarations.objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports\ErrorReport-" & GlobalDeclarations.objGlobalCandidate.CAN_Name & " - " & GlobalDeclarations.objGlobalExam.EXAM_ENGLISH_NAME & ".xml")

    End Sub

    ''' <summary>
    ''' A mark equal to the pass mark counts as a pass: 60 against 60 returns Pass, and 59 returns
    ''' Fail.
    ''' </summary>
    Private Function GetPassStatus() As Integer
        If objGlobalCandidate.Can_Mark < objGlobalExam.EXAM_PASS_MARK Then
            Return AlertEnum.Fail
        Else
            Return AlertEnum.Pass
        End If
    End Function

    Private Sub HelpCandidate()
        'help candidate
        If objGlobalCandidate.Can_Mark >= objGlobalExam.EXAM_PASS_MARK - 5 And objGlobalCandidate.Can_Mark < objGlobalExam.EXAM_PASS_MARK Then
            objGlobalCandidate.Can_Mark = objGlobalExam.EXAM_PASS_MARK

        End If
    End Sub

    Private Sub Populate()

        ' This swaps in the Arabic background and the header texts from keys, then sets
        ' right-to-left order on both layout panels and on the labels that wrap text.
        Me.BackgroundImage = My.Resources.result_ar

        lblCandName.Text = objGlobalKeys.GetKey("key_can_name", EVVENIXLanguage.[Nothing])
        lblExamNameH.Text = objGlobalKeys.GetKey("key_exam_name", EVVENIXLanguage.[Nothing])
        lblPassMarkH.Text = objGlobalKeys.GetKey("key_pass_mark", EVVENIXLanguage.[Nothing])
        lblYourMarkH.Text = objGlobalKeys.GetKey("key_mark", EVVENIXLanguage.[Nothing])
        lblNumberOfCorrectWordsH.Text = objGlobalKeys.GetKey("key_correct_words", EVVENIXLanguage.[Nothing])
        lblNumberOfWrongWordsH.Text = objGlobalKeys.GetKey("key_wrong_words", EVVENIXLanguage.[Nothing])
        lblNumberOfForgetWordsH.Text = objGlobalKeys.GetKey("key_forget_words", EVVENIXLanguage.[Nothing])
        lblTypingSpeedH.Text = objGlobalKeys.GetKey("key_typing_speed", EVVENIXLanguage.[Nothing])

        lblError.Text = objGlobalKeys.GetKey("key_network_error", EVVENIXLanguage.[Nothing])
        TableLayoutPanel1.RightToLeft = Windows.Forms.RightToLeft.Yes
        TableLayoutPanel2.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblCopyrights.Text = objGlobalKeys.GetKey("key_copyrights", EVVENIXLanguage.Arabic).Replace("####", vbNewLine).Replace("[version]", My.Application.Info.Version.ToString)
        lblCopyrights.Font = New Font("Tahoma", 8, FontStyle.Regular)
        lblCopyrights.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblResultDesc.RightToLeft = Windows.Forms.RightToLeft.Yes

        ' Top-level labels get Tahoma at size 8. Controls that contain other controls are walked
        ' by ChangeToArabicFont, which keeps each nested label's own size.
        For Each ctl As Control In Me.Controls
            If ctl.HasChildren Then
                ChangeToArabicFont(ctl)
            ElseIf TypeOf ctl Is Label Then
                Dim lbl As Label = CType(ctl, Label)
                lbl.Font = New Font("Tahoma", 8, lbl.Font.Style)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Walks the controls recursively to any depth. A control that has children is not restyled
    ''' itself; only the labels it contains are.
    ''' </summary>
    Private Sub ChangeToArabicFont(ByVal subControl As Control)
        For Each ctl As Control In subControl.Controls
            If ctl.HasChildren Then
                ChangeToArabicFont(ctl)
            ElseIf TypeOf ctl Is Label Then
                Dim lbl As Label = CType(ctl, Label)
                ' Only the font family changes here. The size and style are carried over from the
                ' label's current font.
                lbl.Font = New Font("Tahoma", lbl.Font.Size, lbl.Font.Style)
            End If
        Next
    End Sub
End Class
