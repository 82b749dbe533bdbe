''' <summary>
''' The login: the candidate types his code; the candidate and his centre are read from the exam
''' database, and the exam list opens. Test parts runs parts picked in frmTestParts instead.
''' </summary>
Public Class frmLogin
    ''' <summary>The language picked on this form, as LanguageID holds it (Language); it sets the texts until a candidate is loaded.</summary>
    Public objLanguage As Language = Language.English

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        ddlLanguage.SelectedIndex = If(objLanguage = Language.Arabic, 1, 0)
    End Sub

    Private Sub ddlLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlLanguage.SelectedIndexChanged
        objLanguage = If(ddlLanguage.SelectedIndex = 1, Language.Arabic, Language.English)
        LanguageID = objLanguage
        Me.RightToLeft = If(objLanguage = Language.Arabic, RightToLeft.Yes, RightToLeft.No)
        Me.RightToLeftLayout = (objLanguage = Language.Arabic)
    End Sub

    ''' <summary>
    ''' Loads the candidate of the typed code and his centre into the shared globals. An empty or
    ''' unknown code is refused with a message, and nothing is loaded.
    ''' </summary>
    Private Function LoadCandidate() As Boolean
        Dim strCode As String = txtCandidateCode.Text.Trim
        If strCode = "" Then
            EVVENIXMessage.Show(objGlobalKeys.GetKey("key_login_empty"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
            Return False
        End If
        Dim objSDFData As New GetSDFData
        Dim tblCandidate As DataTable = objSDFData.GetCandidateByCode(strCode)
        If tblCandidate.Rows.Count = 0 Then
            EVVENIXMessage.Show(objGlobalKeys.GetKey("key_login_unknown"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
            txtCandidateCode.SelectAll()
            Return False
        End If
        Dim drCandidate As DataRow = tblCandidate.Rows(0)
        objGlobalCandidate = New Candidate
        objGlobalCandidate.CAN_ID = drCandidate("can_id")
        objGlobalCandidate.CAN_Code = drCandidate("can_code")
        objGlobalCandidate.CAN_Name = drCandidate("can_name")
        objGlobalCandidate.CAN_Language = CInt(drCandidate("can_lan_id"))
        CandidateID = objGlobalCandidate.CAN_ID
        CandidateCode = objGlobalCandidate.CAN_Code
        LanguageID = objGlobalCandidate.CAN_Language
        CultureProject = If(objGlobalCandidate.CAN_Language = Language.Arabic, "ar-JO", "en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(CultureProject)

        Dim drCenter As DataRow = objSDFData.GetCenterByID(drCandidate("can_tcnt_id")).Rows(0)
        objGlobalCenter = New Center
        objGlobalCenter.Tcnt_ID = drCenter("tcnt_id")
        objGlobalCenter.Tcnt_name = drCenter("tcnt_name")
        objGlobalCenter.Tcnt_NameAr = drCenter("tcnt_nameAr")
        objGlobalCenter.Tcnt_IP = drCenter("tcnt_IP")
        Return True
    End Function

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        If LoadCandidate() Then
            frmExamList.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Runs the parts picked in frmTestParts for the logged-in candidate: arrTestedParts holds the
    ''' exam id, the language, the exam title and then the part ids.
    ''' </summary>
    Private Sub btnTestParts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTestParts.Click
        If Not LoadCandidate() Then Exit Sub
        Dim frm As New frmTestParts
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim arrParts As New ArrayList(frm.arrTestedParts.GetRange(3, frm.arrTestedParts.Count - 3))
        objGlobalCandidate.CAN_Language = frm.arrTestedParts(1)
        objGlobalExam = New Exam(frm.arrTestedParts(0), "")
        objGlobalExam.EXAM_PARTS_NO = arrParts.Count
        GlobalSetCurrentExam()

        If Not frmExams.WriteExamParts(arrParts) Then Exit Sub
        frmExams.Show()
        Me.Hide()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
