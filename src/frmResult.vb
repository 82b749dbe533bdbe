''' <summary>
''' Shows a candidate's exam result in the candidate's language, then stores the outcome on local
''' disk. On load it fills the labels from the shared global candidate, exam, center and key
''' objects. For Arabic it first calls Populate, which sets right-to-left layout and Tahoma fonts.
''' HelpCandidate runs before the mark is shown or saved, so the display and both files carry the
''' same, possibly raised, mark. Saving writes one XML file with the encoded mark and one with the
''' question report tables. The borderless form is dragged through a label and closed with a button
''' that ends the program.
''' </summary>
Public Class frmResult

    ''' <summary>
    ''' Shared encoder: SaveCandidateMark encodes every stored value with one key from this object.
    ''' </summary>
    Dim objAGCAencoding As New TextCompressor
    Private Sub frmResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        ' "####" in the key text becomes a line break and "[version]" the running version; for
        ' Arabic, Populate overwrites this text with the Arabic key.
        lblCopyrights.Text = objGlobalKeys.GetKey("key_copyrights", TAGICITLanguage.[Nothing]).Replace("####", ControlChars.CrLf).Replace("[version]", My.Application.Info.Version.ToString)
        ' Areas painted in the form's own back colour become see-through, so only the background
        ' image and controls show.
        Me.TransparencyKey = Me.BackColor
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            Call Populate()
        End If
        ' Only English picks the English name; any other language gets the Arabic name.
        lblCenterName.Text = IIf(objGlobalCandidate.CAN_Language = Language.English, objGlobalCenter.Tcnt_name, objGlobalCenter.Tcnt_NameAr)
        lblCandNameVal.Text = objGlobalCandidate.CAN_Name
        lblExamNameVal.Text = IIf(objGlobalCandidate.CAN_Language = Language.English, objGlobalExam.EXAM_ENGLISH_NAME, objGlobalExam.EXAM_ARABIC_NAME)

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            lblResultDesc.Text = objGlobalKeys.GetKey("Key_resltmsg", TAGICITLanguage.Arabic)
        Else
            lblResultDesc.Text = objGlobalKeys.GetKey("Key_resltmsg", TAGICITLanguage.English)

        End If

        ' As on the typing result: a mark just below the pass mark is raised first, so the raised
        ' mark is the one shown and saved.
        HelpCandidate()
        lblPassMarkVal.Text = objGlobalExam.EXAM_PASS_MARK
        ' CInt rounds a fractional mark to the nearest integer, with halves going to the even one
        ' (72.5 shows as 72).
        lblCandMarkVal.Text = CInt(objGlobalCandidate.Can_Mark)
        For Each lbl As Label In {lblPassMark, lblPassMarkVal, lblCandMark, lblCandMarkVal}
            lbl.Visible = True
        Next
        ' The mark file is written before the report file, and both come after HelpCandidate.
        SaveCandidateMark()
        SaveCandidateReport()

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.Resources.close1_hover
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = My.Resources.Resources.close1
    End Sub
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION (2) makes Windows treat the press as a title-bar
    ''' grab, so the borderless form moves with the mouse; capture is released first so the label
    ''' does not keep the mouse.
    ''' </summary>
    Private Sub lblDragMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDragMe.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblDragMe.Capture = False
            Dim m As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
            Me.DefWndProc(m)
        End If

    End Sub

    ''' <summary>
    ''' Inserts one row into Exams on the center's server and returns what ExecuteNoneQuery returns.
    ''' The connection string comes from a setting with "@@@@" replaced by the center IP, and each
    ''' value has its single quotes doubled, so O'Neil is sent as 'O''Neil'.
    ''' </summary>
    Private Function UpdateMark(ByVal strCanName As String, ByVal strExamName As String, ByVal strMark As String, ByVal strDate As String, ByVal strValue As String) As Boolean

        Dim strCon As String = ""
        Dim strSqlInsert As String
        strCon = My.Settings.Agca_Server_con.Replace("@@@@", objGlobalCenter.Tcnt_IP)
        strSqlInsert = "Insert into Exams (exam_can_name,exam_exam_name,exam_mark,exam_date,exam_meta_data)" & _
                                  "Values ('" & Replace(strCanName, "'", "''") & "','" & Replace(strExamName, "'", "''") & "','" & Replace(strMark, "'", "''") & "','" & Replace(strDate, "'", "''") & "','" & Replace(strValue, "'", "''") & "')"
        Return AGCA.DataAccessLayer.DBClass.ExecuteNoneQuery(strSqlInsert, strCon)

    End Function


    ''' <summary>
    ''' Writes one XML file per candidate and English exam name. A rerun for the same pair
    ''' overwrites the earlier file, because WriteXml creates the file anew.
    ''' </summary>
    Private Sub SaveCandidateMark()

        Dim strInfo As String
        Dim strInfo2 As String
        Dim strInfo3 As String
        Dim strInfo4 As String
        Dim localPath As String

        ' One key is made per save and used for all four values, so they can only be read together
        ' with it.
        Dim strMetaData As String = objAGCAencoding.GenerateDataKey()

        strInfo = objAGCAencoding.CompressText(objGlobalCandidate.CAN_Name, strMetaData)
        strInfo2 = objAGCAencoding.CompressText(objGlobalExam.EXAM_ENGLISH_NAME, strMetaData)
        strInfo3 = objAGCAencoding.CompressText(CStr(objGlobalCandidate.Can_Mark), strMetaData)
        ' The saved date is today's date in month/day/year order.
        strInfo4 = objAGCAencoding.CompressText(Format(Now, "MM/dd/yyyy"), strMetaData)

        Dim written As Boolean = False
        localPath = ""

        localPath = Application.StartupPath & "\LocalData\Demo\Local Marks\"
        ' CreateDirectory does nothing if the folder already exists.
        My.Computer.FileSystem.CreateDirectory(localPath)
        If Not written Then
            Dim objDs As New DataSet("AGCA-Demo")
            Dim objDt As New DataTable
            ' Table names cannot hold the spaces directly, so "Sara Ali" becomes table "Sara-Ali";
            ' the file name below keeps the spaces.
            objDt.TableName = objGlobalCandidate.CAN_Name.Replace(" ", "-")
            objDt.Columns.Add("exam_can_name", GetType(System.String))
            objDt.Columns.Add("exam_exam_name", GetType(System.String))
            objDt.Columns.Add("exam_mark", GetType(System.String))
            objDt.Columns.Add("exam_date", GetType(System.String))
            objDt.Columns.Add("exam_meta_data", GetType(System.String))

            Dim objDr As DataRow
            objDr = objDt.NewRow
            objDr("exam_can_name") = strInfo
            objDr("exam_exam_name") = strInfo2
            objDr("exam_mark") = strInfo3
            objDr("exam_date") = strInfo4
            ' The key itself is stored unencoded beside the four encoded values, with the same
            ' column names as the Exams insert.
            objDr("exam_meta_data") = strMetaData

            objDt.Rows.Add(objDr)
            objDs.Tables.Add(objDt)

            objDs.WriteXml(localPath & "\LocalMark-" & objGlobalCandidate.CAN_Name & " - " & objGlobalExam.EXAM_ENGLISH_NAME & ".xml")
        End If

    End Sub

    ''' <summary>
    ''' Can run only once for these global tables, because a DataTable belongs to one DataSet at a
    ''' time and Tables.Add throws if it already has one.
    ''' </summary>
    Private Sub SaveCandidateReport()
        Dim UserDs As New DataSet("OnlineErrorReport")

        UserDs.Tables.Add(tblGlobalQuestionReportInfo)
        UserDs.Tables.Add(tblGlobalQuestionReport)

        WriteReportLocaly(UserDs)
    End Sub

    Private Sub WriteReportLocaly(ByVal dsData As DataSet)

        If (Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\LocalData\Demo\Exam Reports\")) Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\LocalData\Demo\Exam Reports\")
        End If
        dsData.WriteXml(Application.StartupPath & "\LocalData\Demo\Exam Reports\" & "ErrorReport-" & objGlobalCandidate.CAN_Name & " - " & objGlobalExam.EXAM_ENGLISH_NAME & ".xml")
    End Sub

    ''' <summary>
    ''' Same file name as the local report, but on the center machine's AGCAdata share reached
    ''' through its IP.
    ''' </summary>
    Private Sub WriteReportOnAdminPC(ByVal dsData As DataSet)
        If (Not My.Computer.FileSystem.DirectoryExists("\\" & objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports")) Then
            My.Computer.FileSystem.CreateDirectory("\\" & objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports")
        End If
        dsData.WriteXml("\\" & objGlobalCenter.Tcnt_IP & "\AGCAdata\Demo\Exam Reports\" & "ErrorReport-" & objGlobalCandidate.CAN_Name & " - " & objGlobalExam.EXAM_ENGLISH_NAME & ".xml")
    End Sub

    ''' <summary>
    ''' Returns 2 below the pass mark and 3 at or above it; with a pass mark of 60, 59 gives 2 and
    ''' 60 gives 3.
    ''' </summary>
    Private Function GetPassStatus() As Integer
        If objGlobalCandidate.Can_Mark < objGlobalExam.EXAM_PASS_MARK Then
            Return 2 'Fail
        Else
            Return 3 'Pass
        End If
    End Function

    ''' <summary>
    ''' Raises marks in the five points below the pass mark to the pass mark. With a pass mark of
    ''' 60, 55 and 59.5 become 60, 54 stays 54 and 60 is left as is.
    ''' </summary>
    Private Sub HelpCandidate()
        If objGlobalCandidate.Can_Mark >= objGlobalExam.EXAM_PASS_MARK - 5 And objGlobalCandidate.Can_Mark < objGlobalExam.EXAM_PASS_MARK Then
            objGlobalCandidate.Can_Mark = objGlobalExam.EXAM_PASS_MARK
        End If
    End Sub
    ''' <summary>
    ''' Switches the form to its Arabic look: background image, captions from the key store, and
    ''' right-to-left on the panels and text labels.
    ''' </summary>
    Private Sub Populate()

        Me.BackgroundImage = My.Resources.Resources.result_ar
        lblCandName.Text = objGlobalKeys.GetKey("key_can_name", TAGICITLanguage.[Nothing])
        lblExamName.Text = objGlobalKeys.GetKey("key_exam_name", TAGICITLanguage.[Nothing])
        lblPassMark.Text = objGlobalKeys.GetKey("key_pass_mark", TAGICITLanguage.[Nothing])
        lblCandMark.Text = objGlobalKeys.GetKey("key_mark", TAGICITLanguage.[Nothing])
        ' The leading spaces push the error text in from the edge.
        lblError.Text = "       " + objGlobalKeys.GetKey("key_network_error", TAGICITLanguage.[Nothing])
        TableLayoutPanel1.RightToLeft = Windows.Forms.RightToLeft.Yes
        TableLayoutPanel2.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblCopyrights.Text = objGlobalKeys.GetKey("key_copyrights", TAGICITLanguage.Arabic).Replace("####", ControlChars.CrLf).Replace("[version]", My.Application.Info.Version.ToString)
        lblCopyrights.Font = New Font("Tahoma", 8, FontStyle.Regular)
        lblCopyrights.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblResultDesc.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblError.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblCenterName.RightToLeft = Windows.Forms.RightToLeft.Yes
        Dim subControl As Control
        ' Only direct children are handled here; containers are handed to ChangeToArabicFont,
        ' which reaches labels at any depth.
        For Each subControl In Me.Controls

            If subControl.HasChildren = True Then
                ChangeToArabicFont(subControl)
            ElseIf TypeOf subControl Is Label Then
                ' Keeps each label's size and style and swaps only the face to Tahoma.
                DirectCast(subControl, Label).Font = New Font("Tahoma", DirectCast(subControl, Label).Font.Size, DirectCast(subControl, Label).Font.Style)
            ElseIf TypeOf subControl Is Label Then
                DirectCast(subControl, Label).Font = New Font("Tahoma", DirectCast(subControl, Label).Font.Size, DirectCast(subControl, Label).Font.Style)
            End If

        Next

    End Sub


    ''' <summary>
    ''' Recursive walk: a control with children is descended into, a label is changed to Tahoma, and
    ''' any other leaf control keeps its font.
    ''' </summary>
    Private Sub ChangeToArabicFont(ByVal subControl As Control)
        Dim subSubControl As Control
        For Each subSubControl In subControl.Controls
            If subSubControl.HasChildren = True Then
                ChangeToArabicFont(subSubControl)
            ElseIf TypeOf subSubControl Is Label Then   'if label then set the controls to Arabic Font
                DirectCast(subSubControl, Label).Font = New Font("Tahoma", DirectCast(subSubControl, Label).Font.Size, DirectCast(subSubControl, Label).Font.Style)
            ElseIf TypeOf subSubControl Is Label Then
                DirectCast(subSubControl, Label).Font = New Font("Tahoma", DirectCast(subSubControl, Label).Font.Size, DirectCast(subSubControl, Label).Font.Style)
            End If

        Next

    End Sub


End Class
