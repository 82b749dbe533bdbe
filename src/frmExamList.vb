' Lists the exams available on this machine as buttons, lets the candidate pick one, and opens the
' matching exam window. On load, PopulateCandidateExams reads exam rows into tblExamsList, builds
' up to eight flat buttons that each carry an ExamInfo in their Tag, and wires the click, hover
' and leave handlers; Arabic candidates then get a right-to-left layout from Populate. Clicking a
' button copies its ExamInfo into CurrentExamInfo. After a Yes/No confirmation, the start button
' reads that value, builds the global exam, records its parts through PopulateParts and shows the
' IT, typing or general exam form. Global candidate, exam, key and part-time objects are read and
' written along the way.
Imports System.Windows.Forms

Public Class frmExamList
    ''' <summary>
    ''' Becomes True on the first exam button click, so MouseLeave can put the selected exam's large
    ''' picture back after hovering over other buttons.
    ''' </summary>
    Private boolselectExam As Boolean = False
    ''' <summary>
    ''' Stays at the structure default (ExamID 0) until a button is clicked; btnStartExam_Click
    ''' treats ExamID 0 as "nothing selected".
    ''' </summary>
    Private CurrentExamInfo As ExamInfo
    Private obj As New GetSDFData
    ''' <summary>
    ''' Holds the exam rows loaded in PopulateCandidateExams; GetExamName and GetExamDuration filter
    ''' it by texi_id.
    ''' </summary>
    Private tblExamsList As New DataTable

    ''' <summary>
    ''' One exam's display data, stored in a button's Tag. Because it is a structure, each CType
    ''' from a Tag unboxes a separate copy.
    ''' </summary>
    Private Structure ExamInfo
        Private intExamID As Integer
        Private strCCTID As String
        Private imgSmallImage As Image
        Private imgLargeImage As Image
        Private strDurationTime As String
        Private strExamName As String

        Public Property ExamID() As Integer
            Get
                Return intExamID
            End Get
            Set(ByVal value As Integer)
                intExamID = value
            End Set
        End Property

        Public Property CCTID() As String
            Get
                Return strCCTID
            End Get
            Set(ByVal value As String)
                strCCTID = value
            End Set
        End Property

        Public Property SmallImage() As Image
            Get
                Return imgSmallImage
            End Get
            Set(ByVal value As Image)
                imgSmallImage = value
            End Set
        End Property

        Public Property LargeImage() As Image
            Get
                Return imgLargeImage
            End Get
            Set(ByVal value As Image)
                imgLargeImage = value
            End Set
        End Property

        Public Property DurationTime() As String
            Get
                Return strDurationTime
            End Get
            Set(ByVal value As String)
                strDurationTime = value
            End Set
        End Property

        Public Property ExamName() As String
            Get
                Return strExamName
            End Get
            Set(ByVal value As String)
                strExamName = value
            End Set
        End Property

    End Structure

    Private Sub frmExamList_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblCopyRight.Text = objGlobalKeys.GetKey("key_copyrights", EVVENIXLanguage.[Nothing]).Replace("####", vbNewLine).Replace("[version]", My.Application.Info.Version.ToString)

        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString()
        PopulateCandidateExams()

        ' Runs after the buttons exist, so the right-to-left settings in Populate also apply to
        ' the filled TableLayoutExams.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            Populate()
        End If
        lblCamdNameVal.Text = objGlobalCandidate.CAN_Name
    End Sub

    Private Sub frmExamList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Pixels painted in the form's own background colour become see-through, leaving only the
        ' background image and controls visible.
        TransparencyKey = BackColor
    End Sub

    Private Sub frmExamList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Returns to the login form and releases this one, so selecting another exam builds a
        ' fresh list.
        frmLogin.Show()
        Dispose()
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.close1_hover
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = My.Resources.close1
    End Sub

    Private Sub btnStartExam_MouseHover(sender As Object, e As EventArgs) Handles btnStartExam.MouseHover
        btnStartExam.BackgroundImage = My.Resources.button1_hover
    End Sub

    Private Sub btnStartExam_MouseLeave(sender As Object, e As EventArgs) Handles btnStartExam.MouseLeave
        btnStartExam.BackgroundImage = My.Resources.button1
    End Sub

    Private Sub btnStartExam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartExam.Click
        ' No exam has been chosen yet, so the click is ignored without any prompt.
        If CurrentExamInfo.ExamID = 0 Then
            Exit Sub
        End If
        ' Message key 5 has "@@@@" replaced by the upper-cased exam name; everything below runs
        ' only on a Yes answer.
        If EVVENIXMessage.Show(objGlobalKeys.GetKey(5, EVVENIXLanguage.[Nothing]).Replace("@@@@", CurrentExamInfo.ExamName.ToUpper), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = System.Windows.Forms.DialogResult.Yes Then
            ' CCTID is always set to an empty string when the buttons are built, so the global
            ' CCTID passed to Exam is empty here.
            strGlobalCCTID = CurrentExamInfo.CCTID
            objGlobalExam = New Exam(CurrentExamInfo.ExamID, strGlobalCCTID)
            GlobalSetCurrentExam()

            ' The IT exam opens without PopulateParts. Typing and all other exams first load their
            ' parts and history rows, which may end the application before the exam form appears.
            If objGlobalCurrentExam = EVVENIXExams.IT Then
                frmITExam.Show()
                Me.Hide()
            ElseIf objGlobalCurrentExam = EVVENIXExams.Typing Then
                PopulateParts()
                frmTypingExam.Show()
                Me.Hide()
            Else
                PopulateParts()
                frmExams.Show()
                Me.Hide()
            End If
            Operations.DisableTskMngr()
        End If
    End Sub

    Private Sub btnSelectExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The Tag was set to an ExamInfo in PopulateCandidateExams; the copy made here drives the
        ' start button and the MouseLeave picture.
        CurrentExamInfo = CType(sender.tag, ExamInfo)

        'Set Picture'Duration and Tag
        PictureBox1.Image = (CType(sender.tag, ExamInfo).LargeImage)
        lblExamDuration.Text = (CType(sender.tag, ExamInfo).DurationTime)
        'Change focus to the button
        CType(sender, Button).Focus()

        ' Clears the border on every exam button first, so the border set two lines below stays on
        ' the clicked button only.
        ChangeBackColor()

        Dim btn As Button = CType(sender, Button)
        btn.FlatAppearance.BorderSize = 1
        boolselectExam = True
    End Sub

    ''' <summary>
    ''' The focused (clicked) button keeps its border and picture. Any other button loses its
    ''' border, and the picture reverts to the selected exam if there is one; before any click, the
    ''' last hovered picture stays.
    ''' </summary>
    Private Sub btnSelectExam_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        If btn.Focused Then
            btn.FlatAppearance.BorderSize = 1
            PictureBox1.Image = (CType(sender.tag, ExamInfo).LargeImage)
        Else
            btn.FlatAppearance.BorderSize = 0
            If boolselectExam Then PictureBox1.Image = CurrentExamInfo.LargeImage
        End If
    End Sub

    Private Sub btnSelectExam_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        btn.FlatAppearance.BorderSize = 1
        PictureBox1.Image = (CType(sender.tag, ExamInfo).LargeImage)
    End Sub

    ''' <summary>
    ''' Builds at most eight exam buttons, one per table row, and fills one cell of column 0 with
    ''' each. An empty or Nothing table leaves the panel empty and tblExamsList as returned.
    ''' </summary>
    Private Sub PopulateCandidateExams()
        Dim i As Integer
        i = 0

        Dim obj As New GetSDFData
        Dim tblExamsInfo As DataTable = obj.GetEVVENIXExams()
        tblExamsList = tblExamsInfo


        If Not tblExamsInfo Is Nothing Then
            If tblExamsInfo.Rows.Count >= 1 Then
                For Each rowCandidates As DataRow In tblExamsInfo.Rows
                    Dim info As New ExamInfo
                    info.ExamID = rowCandidates.Item("texi_id")
                    info.CCTID = ""
                    ' IIf evaluates both column reads; the candidate's language decides which name
                    ' is kept.
                    info.ExamName = IIf(objGlobalCandidate.CAN_Language = Language.Arabic, rowCandidates.Item("texi_nameAR").ToString, rowCandidates.Item("texi_nameEN").ToString)
                    ' Builds two lines, for example the exam-duration key text, a line break, then
                    ' "50 " and the minute key text for a 50-minute exam.
                    info.DurationTime = objGlobalKeys.GetKey("key_exam_duration", EVVENIXLanguage.[Nothing]) & vbCrLf & rowCandidates.Item("texi_DurationInMinutes") & " " & objGlobalKeys.GetKey("key_minute", EVVENIXLanguage.[Nothing])
                    info.SmallImage = GetSmallExamImage(info.ExamID)
                    info.LargeImage = SetPictureBoxPicture(info.ExamID)

                    Dim btnExamName As New Button()
                    ' Spaces are stripped from the exam name to form the control name, e.g. "MS
                    ' Word" gives "btnMSWord".
                    btnExamName.Name = "btn" & info.ExamName.Replace(" ", "")
                    btnExamName.Text = (vbTab & vbTab & info.ExamName)
                    btnExamName.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or _
                                         AnchorStyles.Left Or AnchorStyles.Right
                    btnExamName.Tag = info
                    btnExamName.TextAlign = If(objGlobalCandidate.CAN_Language = Language.Arabic, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)

                    If objGlobalCandidate.CAN_Language = Language.Arabic Then
                        btnExamName.Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                        btnExamName.RightToLeft = Windows.Forms.RightToLeft.Yes
                    Else
                        btnExamName.Font = New System.Drawing.Font("Times New Roman", 9.5, FontStyle.Bold)
                        btnExamName.RightToLeft = Windows.Forms.RightToLeft.No
                    End If
                    ' Applies to both languages, replacing the alignment chosen from the language
                    ' above.
                    btnExamName.TextAlign = ContentAlignment.MiddleLeft
                    btnExamName.ImageAlign = ContentAlignment.MiddleLeft
                    btnExamName.ForeColor = Color.LightCyan
                    btnExamName.Cursor = Cursors.Default
                    btnExamName.BackColor = Color.Transparent
                    btnExamName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
                    btnExamName.FlatAppearance.BorderSize = 0
                    btnExamName.FlatAppearance.MouseDownBackColor = Color.Transparent
                    btnExamName.FlatAppearance.MouseOverBackColor = Color.Transparent
                    'Get examid
                    btnExamName.Image = GetSmallExamImage(rowCandidates.Item("texi_id"))
                    btnExamName.Dock = DockStyle.Fill
                    btnExamName.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText

                    AddHandler btnExamName.Click, AddressOf btnSelectExam_Click
                    AddHandler btnExamName.MouseHover, AddressOf btnSelectExam_MouseHover
                    AddHandler btnExamName.MouseLeave, AddressOf btnSelectExam_MouseLeave

                    ' Row i of column 0; the ninth and later exams never get a button because the
                    ' loop stops once i reaches 8.
                    TableLayoutExams.Controls.Add(btnExamName, 0, i)

                    i = i + 1
                    If i = 8 Then Exit For
                Next
                tblExamsInfo.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only resets border sizes to 0 on every Button in TableLayoutExams; it does not change
    ''' colours.
    ''' </summary>
    Private Sub ChangeBackColor()
        For Each ctrl As Control In TableLayoutExams.Controls
            If TypeOf ctrl Is Button Then
                Dim btn As Button = CType(ctrl, Button)
                With btn
                    .FlatAppearance.BorderSize = 0
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps an exam ID to the large preview image, two IDs per branch. An ID that matches no branch
    ''' returns Nothing, which leaves PictureBox1 empty when that exam is hovered or selected.
    ''' </summary>
    Private Function SetPictureBoxPicture(ByVal ExamID As Integer) As Image
        Dim img As Image = Nothing
        If ExamID = exam.access2 Or ExamID = exam.excel2010 Then
            img = My.Resources.access2
        ElseIf ExamID = exam.ms_excel Or ExamID = exam.ms_excel2010 Then
            img = My.Resources.excel
        ElseIf ExamID = exam.ie Or ExamID = exam.ic3_ie Then
            img = My.Resources.iedownload
        ElseIf ExamID = exam.it Or ExamID = exam.it2010 Then
            img = My.Resources.access
        ElseIf ExamID = exam.ms_powerpoint Or ExamID = exam.powerpoint2010 Then
            img = My.Resources.powerpoint
        ElseIf ExamID = exam.ms_word Or ExamID = exam.word2010 Then
            img = My.Resources.word
        ElseIf ExamID = exam.ic3_windows Or ExamID = exam.computercity Then
            img = My.Resources.windows
        ElseIf ExamID = exam.ms_access Or ExamID = exam.egypo_typing Then
            img = My.Resources.word
        End If
        Return img
    End Function

    Private Sub Populate()
        BackgroundImage = My.Resources.exam_list_ar
        TableLayoutExams.RightToLeft = Windows.Forms.RightToLeft.Yes
        TableLayoutPanel2.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblCopyRight.RightToLeft = Windows.Forms.RightToLeft.Yes
        lblCopyRight.Text = objGlobalKeys.GetKey("key_copyrights", EVVENIXLanguage.Arabic).Replace("####", vbNewLine).Replace("[version]", My.Application.Info.Version.ToString)
        lblName.Text = objGlobalKeys.GetKey("key_can_name", EVVENIXLanguage.[Nothing])
        btnStartExam.Text = objGlobalKeys.GetKey("key_start_exam", EVVENIXLanguage.[Nothing])

        Dim font As New Font("Tahoma", 8, FontStyle.Regular)
        lblExamDuration.Font = font
        lblExamDuration.Text = "اختر الامتحان"
        btnStartExam.Font = font
        lblCopyRight.Font = font
    End Sub

    ''' <summary>
    ''' Looks up the first tblExamsList row with this texi_id; if no row matches, indexing (0) into
    ''' the empty result array throws IndexOutOfRangeException.
    ''' </summary>
    Private Function GetExamName(ByVal intExamID As Integer) As String

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            Return tblExamsList.Select("texi_id = " & intExamID)(0)("texi_nameAR")
        Else
            Return tblExamsList.Select("texi_id = " & intExamID)(0)("texi_nameEN")
        End If
    End Function

    ''' <summary>
    ''' Same lookup as GetExamName, so an unknown ID throws the same way; the stored minutes value
    ''' is converted to Integer on return.
    ''' </summary>
    Private Function GetExamDuration(ByVal intExamID As Integer) As Integer
        Return tblExamsList.Select("texi_id = " & intExamID)(0)("texi_DurationInMinutes")
    End Function

    ''' <summary>
    ''' Uses the same ID pairs as SetPictureBoxPicture but returns the small icon shown on the
    ''' button; unmatched IDs give Nothing, so the button shows text only.
    ''' </summary>
    Private Function GetSmallExamImage(ByVal ExamID As Integer) As Image
        Dim img As Image = Nothing
        Select Case ExamID
            Case exam.access2, exam.excel2010
                img = My.Resources.Access_Icon
            Case exam.ms_excel, exam.ms_excel2010
                img = My.Resources.Excel_Icon
            Case exam.ie, exam.ic3_ie
                img = My.Resources.Internet_Icon
            Case exam.it, exam.it2010
                img = My.Resources.IT_Icon
            Case exam.ms_powerpoint, exam.powerpoint2010
                img = My.Resources.Powerpoint_Icon
            Case exam.ms_word, exam.word2010
                img = My.Resources.Word_Icon
            Case exam.ic3_windows, exam.computercity
                img = My.Resources.Windows_Icon
            Case exam.ms_access, exam.egypo_typing
                img = My.Resources.Word_Icon
        End Select
        Return img
    End Function

    ''' <summary>
    ''' Loads the parts of the chosen exam for the running Windows version, sets the Word part
    ''' times, inserts one history row per part and checks the part files. Any failure shows a
    ''' message and ends the application.
    ''' </summary>
    Private Sub PopulateParts()

        Dim obj As New GetSDFData
        Dim tblExamsParts As DataTable = Nothing
        Dim intExamID As Integer = objGlobalExam.EXAM_ID
        ' The ie exam draws its parts from the ic3_ie exam ID, while history rows below still
        ' record the original EXAM_ID.
        If objGlobalExam.EXAM_ID = exam.ie Then intExamID = exam.ic3_ie

        ' Version 6.1 (Windows 7) uses the Win7 parts query and any other 6.x version uses the
        ' Win8_1 query. Every other major version shows message key 46 and ends the application.
        If Environment.OSVersion.Version.Major = 6 And Environment.OSVersion.Version.Minor = 1 Then

            ' Word exams force the global candidate language to Arabic before the parts query, and
            ' this change stays in effect for the rest of the session.
            If objGlobalExam.EXAM_ID = exam.ms_word Or objGlobalExam.EXAM_ID = exam.word2010 Then
                objGlobalCandidate.CAN_Language = Language.Arabic
            End If
            tblExamsParts = obj.GetEVVENIXITWin7ExamParts(objGlobalExam.EXAM_PARTS_NO, intExamID, objGlobalCandidate.CAN_Language)
        ElseIf Environment.OSVersion.Version.Major = 6 Then

            If objGlobalExam.EXAM_ID = exam.ms_word Or objGlobalExam.EXAM_ID = exam.word2010 Then
                objGlobalCandidate.CAN_Language = Language.Arabic
            End If
            tblExamsParts = obj.GetEVVENIXITWin8_1ExamParts(objGlobalExam.EXAM_PARTS_NO, intExamID, objGlobalCandidate.CAN_Language)
        Else
            EVVENIXMessage.Show(objGlobalKeys.GetKey(46, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterParent, False)

            End
        End If


        If Not tblExamsParts Is Nothing Then
            For Each drExamPart As DataRow In tblExamsParts.Rows

                ' Only Word exams set the global part timers: 10 for the Arabic part level and 5
                ' for any other level. Other exams leave both values untouched.
                If drExamPart.Item("texp_texi_id_examsInfo") = exam.ms_word Or drExamPart.Item("texp_texi_id_examsInfo") = exam.word2010 Then
                    If drExamPart.Item("texp_aol_id_partLevelId") = part.ArabicPart Then
                        intArabicPartTime = 10
                    Else
                        intEnglishPartTime = 5
                    End If
                End If
            Next
        End If

        obj = New GetSDFData
        ' Ends the application after message key 18 when fewer part rows came back than
        ' EXAM_PARTS_NO requires, e.g. 2 rows for a 3-part exam.
        If tblExamsParts Is Nothing OrElse tblExamsParts.Rows.Count = 0 Or tblExamsParts.Rows.Count < objGlobalExam.EXAM_PARTS_NO Then
            EVVENIXMessage.Show(objGlobalKeys.GetKey(18, EVVENIXLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterParent, False)
            End
        End If

        Dim arrParts As New ArrayList
        For Each drExamPart As DataRow In tblExamsParts.Rows
            arrParts.Add(drExamPart.Item("texp_id"))
        Next
        ' Each part gets a history row with score 0.0 and the current time as text. These rows are
        ' written before the part files are checked.
        For Each intPartID As Integer In arrParts
            obj.InsertExamHistory(objGlobalCandidate.CAN_ID, CStr(Now()), 0.0, objGlobalExam.EXAM_TIME_DURATION, objGlobalExam.EXAM_ID, intPartID, False)
        Next

        If Not GlobalCheckExamFiles(arrParts) Then
            Dim srMissingFiles As String = ""
            ' Lists every part ID, not just the ones whose files failed the check.
            For Each strMessageItem As String In arrParts
                srMissingFiles = srMissingFiles & strMessageItem & ", "
            Next
            ' Removes only the last comma, so "12, 15, " becomes "12, 15 " with the trailing space
            ' kept.
            srMissingFiles = srMissingFiles.Remove(srMissingFiles.Length - 2, 1)
            EVVENIXMessage.Show(objGlobalKeys.GetKey(8, EVVENIXLanguage.[Nothing]).Replace("@@@", srMissingFiles), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
            End
        End If
    End Sub

    ''' <summary>
    ''' Picks random rows until it finds one whose texp_id is not yet in arrList, then adds that ID
    ''' once. The loop ends only if such a row exists, and an empty rowsParts array adds nothing.
    ''' </summary>
    Private Sub FillRandomPart(ByVal rowsParts() As DataRow, ByRef arrList As ArrayList)
        If rowsParts.Length > 0 Then

            Dim r As New Random
            Do
                Dim i As Integer = r.Next(rowsParts.Length)

                Dim drExamPart As DataRow = rowsParts(i)
                If Not arrList.Contains(drExamPart.Item("texp_id")) Then
                    arrList.Add(drExamPart.Item("texp_id"))
                    Exit Do
                End If
            Loop
        End If
    End Sub

End Class
