' Runs a timed typing test in which the candidate sees a Word document's text and retypes it, one
' exam part at a time, and the typed text is graded word by word against the original. Load reads
' the candidate's unfinished part ids into arrParts, whose head is the part on screen.
' PopulateFile unpacks that part's files, reads the original through Word and then deletes it from
' disk. When time runs out or the finish button is confirmed, CorrectPart grades into shared
' counters and ClearDirctories removes the part's files. Then the next part is loaded, or the
' results form is shown. The shared intPartNumber, 0 for Arabic and 1 for English, selects timing,
' keyboard layout, text direction and where results are stored.
Imports Microsoft.Win32
Imports System.IO

Public Class frmTypingExam
    ''' <summary>
    ''' File rows of the current part, sorted by tefl_id, with paths already mapped to the exam
    ''' drive. Row 0 is the document shown to the candidate and row 1 the document CorrectPart
    ''' writes the typed text into, so a part needs at least two file rows.
    ''' </summary>
    Dim iRow() As DataRow
    Dim intPartsCount As Integer = 0
    ''' <summary>
    ''' Part ids still to be sat, in the order the unfinished-session query returned them. Index 0
    ''' is the current part and is removed by MoveToNextPart or FinishExam, so Count &gt; 1 means
    ''' another part follows this one.
    ''' </summary>
    Dim arrParts As New ArrayList
    ''' <summary>
    ''' Trimmed at the front in step with arrParts.
    ''' </summary>
    Dim arrHistory As New ArrayList

    ''' <summary>
    ''' Time left in the current part, recomputed on every exam-timer tick; CorrectPart and
    ''' tmrPrintScreen read its Minutes and Seconds.
    ''' </summary>
    Dim span As System.TimeSpan
    ''' <summary>
    ''' Set by GetLanguages from the installed layouts; either stays Nothing when no layout name
    ''' matches.
    ''' </summary>
    Dim ArabicInput As InputLanguage
    Dim EnglishInput As InputLanguage

    ''' <summary>
    ''' Filled by arrFillOrginalFile for the original text. Words and listed punctuation marks are
    ''' counted apart because CorrectPart weighs five marks as one word; paragraph markers count in
    ''' neither.
    ''' </summary>
    Dim intFileWordsWithoutPunctuation As Integer = 0
    Dim intFileWordsPunctuation As Integer = 0
    Dim intFileWords As Integer = 0

    ''' <summary>
    ''' DatDuration is the part length and datInitial the elapsed time, both held as times of day
    ''' after midnight, so their difference is the time left.
    ''' </summary>
    Dim DatDuration As Date
    Dim datInitial As Date
    ''' <summary>
    ''' Flipped by tmrWarning so the remaining-time text is blanked on every other warning tick.
    ''' </summary>
    Dim bolWarning As Boolean = False

    Dim tblQuestions As DataTable = Nothing

    Friend tblAnswers As DataTable = Nothing
    Public tblCandidateAnswers As DataTable = Nothing

    Public intCurrentQuestionNumber As Integer = 1

    Private Sub frmTypingExam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Two DWORD values of 1 are written under the current user's Office AutoCorrect key before
        ' PopulateFile starts any Word instance.
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\15.0\Common\AutoCorrect", "ACOptions", 1, RegistryValueKind.DWord)
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\15.0\Common\AutoCorrect", "ReplaceText", 1, RegistryValueKind.DWord)
        ' Must run before PopulateFile, which switches to the layouts found here.
        GetLanguages()

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            lblExamName.Text = objGlobalExam.EXAM_ARABIC_NAME
        Else
            lblExamName.Text = objGlobalExam.EXAM_ENGLISH_NAME
        End If

        'Restore Candidate's Previous Session, If Any
        Dim objSDF As New GetSDFData()
        ' PopulateFile reads arrParts(0) and the timer reads arrParts.Count, so at least one
        ' unfinished part row is expected here.
        Dim tblParts As DataTable = objSDF.GetDataUnfinished(objGlobalCandidate.CAN_ID, objGlobalExam.EXAM_ID)

        '*Populate 'arrParts' For Holding The Candidate Sitting 'Parts Ids'
        For Each row As DataRow In tblParts.Rows
            arrParts.Add(row("texh_part_id"))
        Next

        lblCandNameVal.Text = objGlobalCandidate.CAN_Name
        ' The part length in minutes becomes the minutes field of a time literal, so a value of 10
        ' gives ten minutes past midnight. The value must stay between 0 and 59 to form a valid
        ' time.
        DatDuration = "#12:" & intArabicPartTime & ":00 AM#"
        datInitial = "#12:00:00 AM#"
        ' The countdown starts before the file is loaded; the English branch of PopulateFile sets
        ' its own duration and restarts the timer.
        timExamTimer.Enabled = True

        SetSizeOfMe()
        PopulateFile()
    End Sub

    Private Sub SetSizeOfMe()
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = My.Computer.Screen.Bounds.Width
        Me.Height = My.Computer.Screen.Bounds.Height - 30
        Me.WindowState = FormWindowState.Maximized
        ExamForms.DisableCloseButton(Me)
    End Sub

    ''' <summary>
    ''' Loads the part at arrParts(0): its files are unpacked and the original is read through Word
    ''' into richFileOrderd and arrFileWords. The keyboard and text direction are then set for the
    ''' part's language, and Word and the original file are removed again.
    ''' </summary>
    Private Sub PopulateFile()
        'If File Copying Fails, Then Abort Whole Exam.
        If CopyExamFiles(arrParts(0)) = False Then
            EVVENIXMessage.Show(objGlobalKeys.GetKey("key_copy_error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
            End
        End If

        objWordApplication = CreateObject("Word.Application")

        Dim iPartID As Integer = arrParts(0)

        Dim objSDF As New GetSDFData()
        Dim tblFiles As DataTable = objSDF.GetPartFilesByPartID(iPartID)
        ' Keeps only this part's rows, ordered by tefl_id, so row indexes 0 and 1 have a fixed
        ' meaning.
        iRow = tblFiles.Select("tefl_texp_id_ExamsParts2013 = " & iPartID, "tefl_id")
        For Each row As DataRow In iRow
            row("tefl_filePath") = ExamDrivePath(row("tefl_filePath"))
        Next

        ' intPartNumber is 0 for the Arabic part and 1 for the English part; any other value opens
        ' no document.
        If intPartNumber = 0 Then 'If Exam Part Is Arabic 

            '* If File Not Exist, Alert Candidate & End The Application,
            '* Else, Continue...
            If My.Computer.FileSystem.FileExists(iRow(0)("tefl_filePath")) = False Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey("key_copy_error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                End
            End If

            btnFinishExam.Text = objGlobalKeys.GetKey(10)
            objWordDocument = objWordApplication.Documents.Open(iRow(0)("tefl_filePath"), True)

            ' Must run while objWordDocument is still open. It builds arrFileWords, the reference
            ' list that CorrectPart grades against.
            arrFillOrginalFile()

            richFileOrderd.RightToLeft = RightToLeft.Yes
            richFileTypied.RightToLeft = RightToLeft.Yes
            ' Word ends each paragraph with vbCr; the box is given line feeds, which every text box
            ' shows as line breaks.
            richFileOrderd.Text = objWordDocument.Content.Text.Replace(vbCr, vbLf) 'original

            ' The keyboard layout is switched to match the part's language before focus moves to
            ' the typing box.
            ' Where no Arabic layout is installed, the layout stays as it is.
            If ArabicInput IsNot Nothing Then InputLanguage.CurrentInputLanguage = ArabicInput

        ElseIf intPartNumber = 1 Then 'If Exam Part Is English

            If My.Computer.FileSystem.FileExists(iRow(0)("tefl_filePath")) = False Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey("key_copy_error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                End
            End If

            btnFinishExam.Text = objGlobalKeys.GetKey(11)
            objWordDocument = objWordApplication.Documents.Open(iRow(0)("tefl_filePath"), True)

            arrFillOrginalFile()

            richFileOrderd.RightToLeft = RightToLeft.No
            richFileTypied.RightToLeft = RightToLeft.No
            richFileOrderd.Text = objWordDocument.Content.Text.Replace(vbCr, vbLf) ' original

            If EnglishInput IsNot Nothing Then InputLanguage.CurrentInputLanguage = EnglishInput

            ' Needed here because the exam timer was stopped at zero before FinishPart reloaded
            ' the form for this part; a 15 here would give a fifteen-minute countdown.
            DatDuration = "#12:" & intEnglishPartTime & ":00 AM#"
            datInitial = "#12:00:00 AM#"

            timExamTimer.Enabled = True

        End If
        richFileTypied.Focus()

        '*ON ORIGINAL FILE [objWordDocument]'
        objWordDocument.Close(SaveChanges:=False)
        objWordDocument = Nothing
        'For deleting temp files from disk and memory buffer once you set it to nothing
        objWordApplication.Quit()
        objWordApplication = Nothing

        If My.Computer.FileSystem.FileExists(iRow(0)("tefl_filePath")) = True Then
            My.Computer.FileSystem.DeleteFile(iRow(0)("tefl_filePath"))
        End If

    End Sub

    ''' <summary>
    ''' Turns the open original document into arrFileWords using Word's own word split. Paragraph
    ''' marks become "******" markers, and alef forms are folded. Quote, bracket, caret and dash
    ''' tokens are dropped. For example, tokens "Hello ", ", ", "world", "." and a paragraph mark
    ''' give [hello, ",", world, ".", ******], with two words and two punctuation marks counted.
    ''' </summary>
    Private Sub arrFillOrginalFile()
        arrAllFileWords = New ArrayList

        intFileWordsWithoutPunctuation = 0
        intFileWordsPunctuation = 0

        Dim strWord As String
        For i = 1 To objWordDocument.Words.Count
            ' Word's Words collection is 1-based, and a paragraph mark comes back as a bare
            ' carriage return. The comparison is made before trimming, because Trim would remove
            ' it.
            If objWordDocument.Words.Item(i).Text = ControlChars.Cr Then
                arrAllFileWords.Add("******")

            Else

                ' The three hamza or madda alef forms are folded to plain alef, and CorrectPart
                ' folds typed words the same way, so a word typed with either form still matches.
                If objWordDocument.Words.Item(i).Text.Contains("أ") Or _
                objWordDocument.Words.Item(i).Text.Contains("إ") Or _
                objWordDocument.Words.Item(i).Text.Contains("آ") Then
                    strWord = objWordDocument.Words.Item(i).Text
                    strWord = strWord.Replace("أ", "ا")
                    strWord = strWord.Replace("إ", "ا")
                    strWord = strWord.Replace("آ", "ا")
                    arrAllFileWords.Add(strWord.Trim.ToLower)
                Else
                    arrAllFileWords.Add(objWordDocument.Words(i).Text.Trim.ToLower)
                End If
            End If
        Next

        '****Clean Array Of 'Empty Items Or Just [""]' & Fill Data Of New 'Array' Structure (Without Empty Items)
        arrFileWords = New ArrayList

        For i = 0 To arrAllFileWords.Count - 1
            ' Tokens that are empty or exactly one of the listed quote, bracket, ")." , caret or
            ' dash strings are left out of arrFileWords altogether.
            If arrAllFileWords(i).ToString <> "" And arrAllFileWords(i).ToString <> """" And arrAllFileWords(i).ToString <> "(" And arrAllFileWords(i).ToString <> ")" And arrAllFileWords(i).ToString <> ")." And arrAllFileWords(i).ToString <> "^" And arrAllFileWords(i).ToString <> "-" Then
                arrFileWords.Add(arrAllFileWords(i).ToString.ToLower)
                '*Check If The Contained Item Is [Punctuation]
                Dim strCheckWord As String = arrAllFileWords(i).ToString.Trim.ToLower
                ' Only these seven marks, Latin and Arabic forms included, count as punctuation;
                ' anything else that is not a paragraph marker counts as a word.
                If strCheckWord = "," Or strCheckWord = "،" Or strCheckWord = "?" Or strCheckWord = "؟" Or strCheckWord = "." Or strCheckWord = "!" Or strCheckWord = ":" Then
                    intFileWordsPunctuation = intFileWordsPunctuation + 1
                ElseIf arrAllFileWords(i).ToString.Trim <> "******" Then
                    intFileWordsWithoutPunctuation = intFileWordsWithoutPunctuation + 1
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Each tick counts as one second whatever the timer's interval is. The remaining time is shown
    ''' as minutes and seconds, and the part or exam is ended when it reaches zero.
    ''' </summary>
    Private Sub timExamTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timExamTimer.Tick
        datInitial = datInitial.AddSeconds(1)
        ' With a 10-minute part, after 75 ticks datInitial is 00:01:15 and span is 8 minutes 45
        ' seconds, shown as "8:45".
        span = DatDuration.Subtract(datInitial)

        ' The English part follows the Arabic one, whose last minute left the flashing on; it is
        ' stopped again while more than one whole minute remains.
        If intPartNumber = 1 And span.Minutes > 1 Then
            bolWarning = False
            tmrWarning.Enabled = False
        End If

        If span.Hours = 0 And span.Minutes = 0 And span.Seconds = 0 Then
            btnRemainingTime.Text = span.Minutes.ToString & ":" & span.Seconds.ToString

            timExamTimer.Enabled = False

            '* Check If Other Parts Exist To Be Taken, Then,
            '* Relieve Chronometer, Else,
            'Dialog Exam 'Is Finished & Ready To Quit

            If arrParts.Count > 1 Then
                FinishPart()
            Else
                FinishExam()
                frmResultTypingExam.Show()
                Me.Hide()
            End If
        End If
        ' Minutes holds whole minutes only, so the text turns red and starts flashing once under
        ' two minutes remain; 1:59 already qualifies.
        If span.Minutes <= 1 Then
            btnRemainingTime.ForeColor = Color.Red
            If tmrWarning.Enabled = False Then
                tmrWarning.Enabled = True
            End If
            tmrWarning.Interval = 500
        End If
        ' Rewritten on every tick, so tmrWarning's blanking shows only briefly and appears as a
        ' flash.
        btnRemainingTime.Text = span.Minutes.ToString & ":" & span.Seconds.ToString
    End Sub

    ''' <summary>
    ''' Blanks the remaining-time text when bolWarning is False, and the flip makes that happen on
    ''' alternate ticks only.
    ''' </summary>
    Private Sub tmrWarning_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrWarning.Tick
        If bolWarning = True Then
        Else
            btnRemainingTime.Text = ""
        End If

        bolWarning = Not bolWarning
    End Sub

    ''' <summary>
    ''' Gives the word put in place of "[object]" in the finish-part prompt. Exam ids 6 and 14 get
    ''' the typing wording and every other exam gets the any-file wording, in the candidate's
    ''' language.
    ''' </summary>
    Private Function GetObjectName() As String
        Dim strObject As String = ""
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            Select Case objGlobalExam.EXAM_ID
                Case 6, 14
                    strObject = "الطباعة"
                Case Else
                    strObject = "اي ملف"
            End Select
        Else
            Select Case objGlobalExam.EXAM_ID
                Case 6, 14
                    strObject = "Typing"
                Case Else
                    strObject = "any file"
            End Select
        End If

        Return strObject
    End Function


    ''' <summary>
    ''' Ends the current part or the whole exam after a yes/no confirmation, with a wait overlay
    ''' shown over the form meanwhile.
    ''' </summary>
    Private Sub btnFinishExam_Click(sender As Object, e As EventArgs) Handles btnFinishExam.Click
        Dim waitControl As New WaitControl
        waitControl.Dock = DockStyle.Fill
        ' Docked to fill the form and brought to the front, so it covers every other control while
        ' grading runs.
        Me.Controls.Add(waitControl)
        BackgroundImage = Nothing
        waitControl.BackColor = Color.Transparent

        waitControl.BringToFront()

        ' With more than one part left, a confirmed prompt grades this part and loads the next one
        ' in place.
        If arrParts.Count > 1 Then
            If EVVENIXMessage.Show(objGlobalKeys.GetKey(2).Replace("[object]", GetObjectName), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterScreen, False) = Windows.Forms.DialogResult.Yes Then
                FinishPart()
            End If
        Else
            If EVVENIXMessage.Show(objGlobalKeys.GetKey(3), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterScreen, False) = Windows.Forms.DialogResult.Yes Then
                timExamTimer.Enabled = False

                ' tmrFinish_Tick disables the timer and then runs FinishExam inside the DoEvents
                ' call, so this loop pumps messages until grading has finished. Only after that is
                ' the results form shown.
                tmrFinish.Enabled = True

                While tmrFinish.Enabled = True
                    Application.DoEvents()
                End While
                frmResultTypingExam.Show()

                Me.Hide()
            End If

        End If
        ' Runs whether the candidate answered yes or no.
        Controls.Remove(waitControl)
    End Sub

    ''' <summary>
    ''' Save Work And Move To The Next Part.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FinishPart()
        ' Grading must come first, while iRow, span and the typed text still belong to the
        ' finishing part.
        CorrectPart()

        If arrParts.Count > 0 Then
            ' Blocks until the part's folders are removed; each failed attempt shows the
            ' file-in-use message and tries again.
            While ClearDirctories(arrParts(0)) = False
                EVVENIXMessage.Show(objGlobalKeys.GetKey("key_file_in_use"), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
            End While
            ' Computed before MoveToNextPart removes the head. With 2 exam parts and 2 ids still
            ' listed, this gives 2 - 2 + 1 = 1, the English part.
            intPartNumber = objGlobalExam.EXAM_PARTS_NO - arrParts.Count + 1

        End If

        ' Drops the finished part and clears the typed box, then PopulateFile loads the new
        ' arrParts(0).
        MoveToNextPart()
        PopulateFile()
    End Sub

    ''' <summary>
    ''' Save Work And Finish The Exam.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function FinishExam() As Integer
        ' Same grading and folder clearing as FinishPart. After that the stored session for this
        ' candidate and exam is cleared and no further part is loaded.
        CorrectPart()

        If arrParts.Count > 0 Then
            While ClearDirctories(arrParts(0)) = False
                EVVENIXMessage.Show(objGlobalKeys.GetKey("key_file_in_use"), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
            End While

        End If

        Dim intReturnedValue As Integer
        Dim objSdf As New GetSDFData()
        objSdf.ClearHistory(objGlobalCandidate.CAN_ID, objGlobalExam.EXAM_ID)

        ' Leaves arrParts empty for a one-part session, so a later CorrectPart call grades
        ' nothing.
        If arrParts.Count > 0 Then arrParts.RemoveAt(0)
        If arrHistory.Count > 0 Then arrHistory.RemoveAt(0)

        Return intReturnedValue
    End Function

    ''' <summary>
    ''' Used To Move To The Next Part.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MoveToNextPart()
        ' The typed box is cleared only when a part was actually removed.
        If arrParts.Count > 0 Then
            arrParts.RemoveAt(0)
            richFileTypied.Text = ""
        End If

        If arrHistory.Count > 0 Then arrHistory.RemoveAt(0)
    End Sub

    Private Sub CorrectPart()
        ' Grades the current part's typed text into the shared counters and the lists arrWrongWord
        ' and arrForgetWord. It then stores per-language results and speed, and for the Arabic
        ' part the pass mark.
        intCorrectWord = 0
        intWrongWord = 0
        intForgetWord = 0

        Dim intPunctuationCount As Integer = 0
        Dim intWrongWordCount As Integer = 0
        Dim intWrongPunctuationCount As Integer = 0

        Dim strCheckCurrent As String = ""

        If arrWrongWord IsNot Nothing Then
            arrWrongWord.Clear()
        End If
        If arrForgetWord IsNot Nothing Then
            arrForgetWord.Clear()
        End If

        ' With no current part nothing is graded and the counters stay at zero, though speed is
        ' still computed below.
        If arrParts.Count > 0 Then
            objWordApplication = CreateObject("Word.Application")
            If My.Computer.FileSystem.FileExists(iRow(1)("tefl_filePath")) = False Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey("key_copy_error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                End
            End If
            ' The typed text replaces row 1's document content so Word splits it with the same
            ' word rules used on the original.
            objWordDocument = objWordApplication.Documents.Open(iRow(1)("tefl_filePath"), False)

            objWordDocument.Content.Text = richFileTypied.Text

            arrForgetWord = New ArrayList
            arrWrongWord = New ArrayList
            arrAllTypedFileWords = New ArrayList
            Dim strWord As String
            '****Assign Data From 'Word Document' Into An Array

            For i = 1 To objWordDocument.Words.Count
                If objWordDocument.Words.Item(i).Text = ControlChars.Cr Then
                    arrAllTypedFileWords.Add("******")

                Else

                    ' A standalone و token is joined to the token after it, with the same alef
                    ' folding, so both become a single typed word.
                    If objWordDocument.Words.Item(i).Text.Trim = "و" Then

                        If objWordDocument.Words.Item(i + 1).Text.Contains("أ") Or _
                        objWordDocument.Words.Item(i + 1).Text.Contains("إ") Or _
                        objWordDocument.Words.Item(i + 1).Text.Contains("آ") Then
                            strWord = objWordDocument.Words(i).Text.Trim.ToLower & objWordDocument.Words(i + 1).Text.Trim.ToLower
                            strWord = strWord.Replace("أ", "ا")
                            strWord = strWord.Replace("إ", "ا")
                            strWord = strWord.Replace("آ", "ا")
                            arrAllTypedFileWords.Add(strWord.Trim.ToLower)

                        Else
                            arrAllTypedFileWords.Add(objWordDocument.Words(i).Text.Trim.ToLower & objWordDocument.Words(i + 1).Text.Trim.ToLower)
                        End If
                        ' Skips the token just joined; the For loop's own step then moves past it.
                        i = i + 1

                    Else

                        If objWordDocument.Words.Item(i).Text.Contains("أ") Or _
                        objWordDocument.Words.Item(i).Text.Contains("إ") Or _
                        objWordDocument.Words.Item(i).Text.Contains("آ") Then
                            strWord = objWordDocument.Words.Item(i).Text
                            strWord = strWord.Replace("أ", "ا")
                            strWord = strWord.Replace("إ", "ا")
                            strWord = strWord.Replace("آ", "ا")

                            arrAllTypedFileWords.Add(strWord.Trim.ToLower)

                        Else
                            arrAllTypedFileWords.Add(objWordDocument.Words(i).Text.Trim.ToLower)
                        End If
                    End If
                End If
            Next

            '****Fill Data Of New 'Array' Structure (Without Empty Items)
            arrTypedFileWords = New ArrayList
            For i = 0 To arrAllTypedFileWords.Count - 1
                ' Same exclusion list as arrFillOrginalFile, so both lists are built under
                ' identical rules; paragraph markers stay in.
                If arrAllTypedFileWords(i).ToString <> "" And arrAllTypedFileWords(i).ToString <> """" And arrAllTypedFileWords(i).ToString <> "(" And arrAllTypedFileWords(i).ToString <> ")" And arrAllTypedFileWords(i).ToString <> ")." And arrAllTypedFileWords(i).ToString <> "^" And arrAllTypedFileWords(i).ToString <> "-" Then
                    arrTypedFileWords.Add(arrAllTypedFileWords(i).ToString.ToLower)
                End If
            Next

            ' Row 1's document is saved holding the candidate's typed text before Word is quit.
            objWordDocument.Close(SaveChanges:=True)
            objWordDocument = Nothing
            'For deleting temp files from disk and memory buffer once you set it to nothing
            objWordApplication.Quit()
            objWordApplication = Nothing

            Dim arrTemp As New ArrayList
            Dim isSolved As Boolean = False

            If (arrFileWords IsNot Nothing) And (arrTypedFileWords IsNot Nothing) Then
                If arrFileWords.Count > 0 And arrTypedFileWords.Count > 0 Then

                    '***Cut From Original Typed Data The Extra Not Needed Words
                    Try
                        ' Typed tokens beyond the original's length are dropped and never counted.
                        ' For example, with 100 original tokens and 104 typed, the last 4 typed
                        ' tokens are removed.
                        Dim k As Integer = arrFileWords.Count
                        Dim intExtraLength As Integer = arrTypedFileWords.Count - arrFileWords.Count
                        If arrTypedFileWords.Count > arrFileWords.Count Then
                            arrTypedFileWords.RemoveRange(k, intExtraLength)
                        End If
                    Catch ex As Exception

                        ' Rebuilds the typed list from its first arrFileWords.Count items instead
                        ' of removing the excess in place.
                        Dim arrResult As New ArrayList
                        '* Just Donot Compare The Extra Typed Words, 
                        '* Save Processing Time, Then Return Back

                        '* Use Temporary Copy Of The Original Data[arrTypedFileWords]
                        '* Then Update It With Empty Data, To Rebuild The Array.
                        arrResult = arrTypedFileWords
                        arrTypedFileWords = New ArrayList
                        For i = 0 To arrFileWords.Count - 1
                            arrTypedFileWords.Add(arrResult(i).ToString.ToLower)
                        Next
                    End Try

                    If arrTypedFileWords.Count <= arrFileWords.Count Then

                        Dim j As Integer
                        ' The body of this outer loop runs only once because of the Exit For at
                        ' its end. The inner loop walks the typed tokens and moves f by hand, so f
                        ' is the original position each typed token is compared with.
                        For f = 0 To arrFileWords.Count - 1
                            '* Stop Iteration [Loop] If Last Typed Word OR Last File Word Are Compared
                            For t = 0 To arrTypedFileWords.Count - 1
                                isSolved = False
                                ' f can run past the end, because it is moved inside the loop.
                                ' Each typed token then falls into one of three cases: an exact
                                ' match, a token that starts or ends with the original (words
                                ' typed together), or no match, which searches ahead.
                                If f < arrFileWords.Count Then

                                    'If corresponding words are equal
                                    If arrTypedFileWords(t).ToString.Trim.ToLower = arrFileWords(f).ToString.Trim.ToLower Then
                                        ' An exact match counts as a punctuation hit or as a
                                        ' correct word; "******" markers are counted as neither.
                                        If arrTypedFileWords(t).ToString.Trim.ToLower = "," Or arrTypedFileWords(t).ToString.Trim.ToLower = "،" Or _
                                        arrTypedFileWords(t).ToString.Trim.ToLower = "?" Or arrTypedFileWords(t).ToString.Trim.ToLower = "؟" Or _
                                        arrTypedFileWords(t).ToString.Trim.ToLower = "." Or arrTypedFileWords(t).ToString.Trim.ToLower = "!" Or _
                                        arrTypedFileWords(t).ToString.Trim.ToLower = ":" Then
                                            If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                intPunctuationCount = intPunctuationCount + 1
                                            End If
                                        Else
                                            If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                intCorrectWord = intCorrectWord + 1
                                            End If
                                        End If

                                    ElseIf arrTypedFileWords(t).ToString.Trim.ToLower.StartsWith(arrFileWords(f).ToString.Trim.ToLower) Or arrTypedFileWords(t).ToString.Trim.ToLower.EndsWith(arrFileWords(f).ToString.Trim.ToLower) Then
                                        '* 4Correct [StartsWith]

                                        If arrTypedFileWords(t).ToString.Trim.ToLower.StartsWith(arrFileWords(f).ToString.Trim.ToLower) Then
                                            ' For example, typed "thecat" against original "the",
                                            ' "cat" counts "the" as correct here. A typed token
                                            ' that only ends with the original word counts as
                                            ' wrong instead.
                                            strCheckCurrent = arrFileWords(f).ToString.Trim.ToLower
                                            If strCheckCurrent = "," Or strCheckCurrent = "،" Or _
                                            strCheckCurrent = "?" Or strCheckCurrent = "؟" Or _
                                            strCheckCurrent = "." Or strCheckCurrent = "!" Or _
                                            strCheckCurrent = ":" Then
                                                If arrTypedFileWords(t).ToString.Trim.ToLower.StartsWith("******") = False Then
                                                    intPunctuationCount = intPunctuationCount + 1
                                                End If
                                            Else
                                                If arrTypedFileWords(t).ToString.Trim.ToLower.StartsWith("******") = False Then
                                                    intCorrectWord = intCorrectWord + 1
                                                End If
                                            End If

                                        ElseIf arrTypedFileWords(t).ToString.Trim.ToLower.StartsWith("******") = False Then
                                            '****New Added To Coup Spaces With Words
                                            intWrongWord += 1
                                        End If

                                        ' This reads the original word after f, when f is before
                                        ' the last original word.
                                        If f + 1 < arrFileWords.Count AndAlso arrTypedFileWords(t).ToString.Trim.ToLower.EndsWith(arrFileWords(f + 1).ToString.Trim.ToLower) Then
                                            '* If 1 Of The Following (3) Condetions Is Correct [FALSE Condetion Not Include],
                                            '* Then, Count It Correct,
                                            strCheckCurrent = arrFileWords(f + 1).ToString.Trim.ToLower
                                            ' The typed token is also checked against the next
                                            ' original token, which covers two words typed without
                                            ' a space.
                                            If strCheckCurrent = "," Or strCheckCurrent = "،" Or _
                                            strCheckCurrent = "?" Or strCheckCurrent = "؟" Or _
                                            strCheckCurrent = "." Or strCheckCurrent = "!" Or _
                                            strCheckCurrent = ":" Then
                                                If arrTypedFileWords(t).ToString.Trim.ToLower.EndsWith("******") = False Then
                                                    intPunctuationCount = intPunctuationCount + 1
                                                End If
                                            Else
                                                If arrTypedFileWords(t).ToString.Trim.ToLower.EndsWith("******") = False Then
                                                    intCorrectWord = intCorrectWord + 1
                                                End If
                                            End If
                                            ' In the "thecat" example "cat" is also counted as
                                            ' correct, and f passes it here and again at the
                                            ' bottom of the loop, so the next typed token is
                                            ' compared with the word after "cat".
                                            f = f + 1
                                        ElseIf arrTypedFileWords(t).ToString.Trim.ToLower.EndsWith("******") = False Then
                                            '****New Added To Coup Spaces With Words
                                            intWrongWord += 1
                                        End If

                                    Else
                                        ' No match: the original word becomes a candidate for the
                                        ' forgotten list, pending the search ahead.
                                        arrTemp.Add(arrFileWords(f).ToString.Trim)
                                        ' When t is the last index the original list can have, no
                                        ' search ahead is made and the token is graded as
                                        ' unmatched.
                                        If t = arrFileWords.Count - 1 Then

                                            strCheckCurrent = arrTypedFileWords(t).ToString.Trim.ToLower
                                            isSolved = False
                                        Else

                                            ' Searches later original tokens for this typed token
                                            ' and records each skipped one in arrTemp. For
                                            ' example, with original "a b c" and typed "a c", "c"
                                            ' is found at j = 2 and "b" is recorded as skipped.
                                            j = f + 1

                                            ' A typed paragraph marker never starts this search.
                                            While (arrTypedFileWords(t).ToString.Trim.ToLower <> "******")
                                                If j >= arrFileWords.Count Then
                                                    Exit While
                                                End If
                                                If arrTypedFileWords(t).ToString.Trim.ToLower = arrFileWords(j).ToString.Trim.ToLower Then
                                                    strCheckCurrent = arrTypedFileWords(t).ToString.Trim.ToLower

                                                    If strCheckCurrent = "," Or strCheckCurrent = "،" Or _
                                                    strCheckCurrent = "?" Or strCheckCurrent = "؟" Or _
                                                    strCheckCurrent = "." Or strCheckCurrent = "!" Or _
                                                    strCheckCurrent = ":" Then
                                                        If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                            intPunctuationCount = intPunctuationCount + 1
                                                        End If
                                                    Else
                                                        If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                            intCorrectWord = intCorrectWord + 1
                                                        End If
                                                    End If

                                                    isSolved = True
                                                    If f > arrFileWords.Count - 1 Then
                                                        Exit While
                                                    End If
                                                    ' Moves the original position to the match; the
                                                    ' increment at the bottom of the loop then steps
                                                    ' past it.
                                                    f = j

                                                    Exit While
                                                Else
                                                    strCheckCurrent = arrTypedFileWords(t).ToString.Trim.ToLower
                                                    arrTemp.Add(arrFileWords(j).ToString.Trim)
                                                End If
                                                j = j + 1
                                            End While
                                        End If

                                        ' An unmatched token counts as a wrong word or wrong
                                        ' punctuation and is listed in arrWrongWord. When the
                                        ' search ahead succeeded, the original words it skipped
                                        ' are listed as forgotten instead.
                                        If isSolved = False Then
                                            If strCheckCurrent = "," Or strCheckCurrent = "،" Or
                                            strCheckCurrent = "?" Or strCheckCurrent = "؟" Or _
                                            strCheckCurrent = "." Or strCheckCurrent = "!" Or _
                                            strCheckCurrent = ":" Then
                                                If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                    intWrongPunctuationCount = intWrongPunctuationCount + 1
                                                End If
                                            Else
                                                If arrTypedFileWords(t).ToString.Trim.ToLower <> "******" Then
                                                    intWrongWord += 1
                                                End If
                                            End If
                                            arrWrongWord.Add(arrTypedFileWords(t).ToString.Trim)
                                        Else
                                            For r = 0 To arrTemp.Count - 1
                                                arrForgetWord.Add(arrTemp(r))
                                            Next
                                        End If
                                    End If 'End Of (Correct,WrongWord- Punctuation)

                                    ' Each typed token uses up one original position, and arrTemp
                                    ' starts empty again for the next token.
                                    If f <= arrFileWords.Count - 1 Then f = f + 1
                                    arrTemp = New ArrayList
                                End If
                            Next
                            Exit For
                        Next


                        '****Check Punctuation Mark And Add It To The Right Place
                        Dim intPunctuation As Integer = intPunctuationCount / 5
                        ' Five punctuation marks weigh as one word, rounded to the nearest whole
                        ' number: 7 marks give 1 and 8 give 2, because x/5 for a whole x never
                        ' ends in .5.
                        Dim intWrongFormat As Integer = intWrongPunctuationCount / 5

                        intCorrectWord = intCorrectWord + intPunctuation
                        intWrongWord = intWrongWord + intWrongFormat
                        IIf(intWrongWord > 0, intWrongWord, 0)
                        '* Debug: Modified & Added To Solve The Problem Of (Negative Forget Words)
                        intFileWords = intFileWordsWithoutPunctuation + (intFileWordsPunctuation / 5)
                        ' For example, 100 words and 20 marks give 104 expected. With 90 correct
                        ' words, 12 matched marks (2 words) and 5 wrong, the forgotten count is
                        ' 104 - 97 = 7, with negatives set to 0.
                        intForgetWord = intFileWords - (intCorrectWord + intWrongWord)
                        intForgetWord = IIf(intForgetWord > 0, intForgetWord, 0)

                    End If

                Else
                    ' When either list is empty, the whole original counts as forgotten and
                    ' nothing counts as correct or wrong.
                    intCorrectWord = 0
                    intWrongWord = 0
                    intForgetWord = intFileWordsWithoutPunctuation + (intFileWordsPunctuation / 5)

                End If
            Else
                intCorrectWord = 0
                intWrongWord = 0
                intForgetWord = intFileWordsWithoutPunctuation + (intFileWordsPunctuation / 5)
            End If
        End If

        ' Only the Arabic part copies its counts to the Arabic result globals and sets the
        ' candidate's pass mark.
        If intPartNumber = 0 Then
            intCorrectWordAr = intCorrectWord
            intForgetWordAr = intForgetWord
            intWrongWordAr = intWrongWord

            ' Minutes used are the part time minus whole minutes left. For a 10-minute part
            ' finished with 3:30 left this is 7, so 280 correct words give a speed of 40.
            intSpeedOfTyping = intCorrectWord / (intArabicPartTime - span.Minutes)

            intSpeedOfTypingAr = intSpeedOfTyping
            ' A pass needs both a speed of at least 25 and at least 250 correct words; otherwise
            ' the mark is 0.
            If (intSpeedOfTypingAr >= 25) And (intCorrectWordAr >= 250) Then
                objGlobalCandidate.Can_Mark = 1
            Else
                objGlobalCandidate.Can_Mark = 0
            End If

        ElseIf intPartNumber = 1 Then
            ' The English part updates only the speed, from its own part time.
            intSpeedOfTyping = intCorrectWord / (intEnglishPartTime - span.Minutes)
        End If

    End Sub

    ''' <summary>
    ''' Grades by word counts instead of position. It builds how often each word occurs in the
    ''' original and in the typed text and compares the counts word by word. Results are added to
    ''' the current counters, which are not reset here.
    ''' </summary>
    Public Sub CorrectUponNumberOfWords()
        '* In The Case That You Have Repeated Words, Take Care Then.

        Dim arrFileWordsClone(,) As String
        Dim arrTypedFileWordsClone(,) As String

        Dim arrFileWordDictionary As New ArrayList
        Dim arrTypedFileWordsDictionary As New ArrayList

        Dim dict As New System.Collections.Generic.Dictionary(Of System.String, System.Int32)

        Dim lDictionary As System.Collections.Generic.Dictionary(Of System.String, System.Int32)
        Dim i As System.Int32
        Dim kpItem As System.Collections.Generic.KeyValuePair(Of System.String, System.Int32)

        ' Counts each original token, so "the" appearing three times gives the entry the = 3.
        For Each pstrKey As String In arrFileWords

            If dict.ContainsKey(pstrKey) = False Then dict.Add(pstrKey, 0)
            dict(pstrKey) += 1
        Next pstrKey

        lDictionary = New System.Collections.Generic.Dictionary(Of System.String, System.Int32)

        For Each pstrKey As String In arrTypedFileWords

            If lDictionary.ContainsKey(pstrKey) = False Then lDictionary.Add(pstrKey, 0)
            lDictionary(pstrKey) += 1
        Next pstrKey

        '*Assign Data Into The Arrays 'arrFileWordsClone'
        ReDim arrFileWordsClone(1, dict.Count - 1)
        ' Row 0 holds each distinct word and row 1 its count as text, in the dictionary's
        ' enumeration order.
        ReDim arrTypedFileWordsClone(1, lDictionary.Count - 1)

        i = 0
        For Each kpItem In dict
            arrFileWordsClone(0, i) = kpItem.Key
            arrFileWordsClone(1, i) = CStr(kpItem.Value)
            i += 1
        Next kpItem

        i = 0
        For Each kpItem In lDictionary
            arrTypedFileWordsClone(0, i) = kpItem.Key
            arrTypedFileWordsClone(1, i) = CStr(kpItem.Value)
            i += 1
        Next kpItem

        If Not (dict Is Nothing) And Not (lDictionary Is Nothing) Then

            ' The dictionary with more distinct words drives the outer loop, and words are matched
            ' by exact text.
            If (dict.Count - lDictionary.Count) >= 0 Then

                For i = 0 To dict.Count - 1
                    For j = 0 To lDictionary.Count - 1
                        If i <= dict.Count - 1 Then
                            If arrFileWordsClone(0, i) = arrTypedFileWordsClone(0, j) Then
                                ' For a shared word, the smaller count is correct and any typed
                                ' surplus is wrong. For example, "the" 3 times in the original and
                                ' 5 times typed adds 3 correct and 2 wrong, and lists "the" once
                                ' as wrong.
                                If arrFileWordsClone(1, i) = arrTypedFileWordsClone(1, j) Then
                                    intCorrectWord += arrFileWordsClone(1, i)
                                ElseIf CInt(arrFileWordsClone(1, i)) < CInt(arrTypedFileWordsClone(1, j)) Then
                                    intCorrectWord += arrFileWordsClone(1, i)
                                    intWrongWord += arrTypedFileWordsClone(1, j) - arrFileWordsClone(1, i)
                                    arrWrongWord.Add(arrTypedFileWordsClone(0, j).ToString.Trim)
                                ElseIf CInt(arrFileWordsClone(1, i)) > CInt(arrTypedFileWordsClone(1, j)) Then
                                    intCorrectWord += arrTypedFileWordsClone(1, j)
                                End If

                                If i <= dict.Count - 1 Then i = i + 1
                                ' After a match, i moves to the next word and j = -1 makes the
                                ' inner loop restart at 0 for it; the i check above stops at the
                                ' end of the list.
                                j = -1
                            End If
                        End If
                    Next j
                Next i

            Else
                For i = 0 To lDictionary.Count - 1
                    For j = 0 To dict.Count - 1
                        If i <= lDictionary.Count - 1 Then
                            If arrTypedFileWordsClone(0, i) = arrFileWordsClone(0, j) Then
                                If arrTypedFileWordsClone(1, i) = arrFileWordsClone(1, j) Then
                                    intCorrectWord += arrFileWordsClone(1, j)
                                ElseIf CInt(arrTypedFileWordsClone(1, i)) < CInt(arrFileWordsClone(1, j)) Then
                                    intCorrectWord += arrTypedFileWordsClone(1, i)
                                ElseIf CInt(arrTypedFileWordsClone(1, i)) > CInt(arrFileWordsClone(1, j)) Then
                                    intCorrectWord += arrFileWordsClone(1, j)
                                    intWrongWord += arrTypedFileWordsClone(1, i) - arrFileWordsClone(1, j)
                                    arrWrongWord.Add(arrTypedFileWordsClone(0, i).ToString.Trim)
                                End If

                                If i <= lDictionary.Count - 1 Then i = i + 1
                                j = -1
                            End If
                        End If
                    Next j
                Next i

            End If
            Dim blnSolved As Boolean = True

            ' Typed words that never occur in the original count wrong once per occurrence, and
            ' each occurrence is listed in arrWrongWord.
            For i = 0 To lDictionary.Count - 1
                blnSolved = True
                For k = 0 To dict.Count - 1
                    If arrTypedFileWordsClone(0, i) = arrFileWordsClone(0, k) Then
                        blnSolved = False
                    End If
                Next k

                If blnSolved = True Then
                    intWrongWord += arrTypedFileWordsClone(1, i)
                    For l = 0 To arrTypedFileWordsClone(1, i) - 1
                        arrWrongWord.Add(arrTypedFileWordsClone(0, i).ToString.Trim)
                    Next l
                End If
            Next i
            ' Forgotten words here are the difference in token counts, original minus typed.
            intForgetWord = arrFileWords.Count - arrTypedFileWords.Count

        Else
            intCorrectWord = 0
            intForgetWord = 0
            intWrongWord = arrFileWords.Count - 1
        End If

    End Sub

    Public Function IsInArray(ByVal FindValue As Object, ByVal arrSearch As Object) As Boolean

    End Function


    ''' <summary>
    ''' Unpacks every file row of a part onto the exam drive after removing the part's base folder,
    ''' and returns False if any file fails to decompress. PopulateFile ends the application on
    ''' False.
    ''' </summary>
    Private Function CopyExamFiles(ByVal intPartID As Integer) As Boolean
        '*Read File Data From Database To Copy Them
        Dim objSDF As New GetSDFData()
        Dim tblFiles As DataTable = objSDF.GetPartFilesByPartID(intPartID)

        Dim objCompressor As New TextCompressor()
        Dim strPath1 As String = "C:\EVVENIX"

        Dim bolContinue As Boolean = True

        ' Arabic candidates on the first part use the Arabic-named folder. Every other case uses
        ' C:\EVVENIX.
        If intPartNumber = 0 Then
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                strPath1 = "C:\الشهادة الدولية"
            End If
        Else
            strPath1 = "C:\EVVENIX"
        End If
        ' The base folder is chosen as a C: path first and then moved onto the exam drive by
        ' ExamDrivePath.
        strPath1 = ExamDrivePath(strPath1)

        Try
            'If Directory Exists, Then Del. 
            If My.Computer.FileSystem.DirectoryExists(strPath1) = True Then

                ' Any earlier copy is deleted permanently before unpacking; if it cannot be
                ' removed, the file-in-use message is shown and the application ends.
                My.Computer.FileSystem.DeleteDirectory(strPath1, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)

            End If
        Catch ex As Exception
            EVVENIXMessage.Show(objGlobalKeys.GetKey("key_file_in_use"), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
            End
        End Try
        '* Convert The Compressed Data To The Original State And Copy Them

        For Each row As DataRow In tblFiles.Rows
            'Decompress Data After Reading With Temp Path [C:\..\TEMP], Then Copy It
            If objCompressor.DecompressFile(ExamDrivePath(CStr(row("tefl_filePath")).Replace("[Temp]", IO.Path.GetTempPath()))) = False Then
                ' A failed decompression marks the result as failed, but the remaining rows are
                ' still processed.
                bolContinue = False
            End If

            '***
            ' *Get Directory Name To Be Renamed, Only If It's An Old "Read-only" [Internet Explorer Exam For Example]
            '*
            If CStr(row("tefl_filePath")).ToLower.EndsWith(".zip") Then

                ' Zip rows are also extracted. For the Windows exam, the folder named after the
                ' zip, without its extension, is renamed to the base folder's name.
                TextCompressor.Decompress(row("tefl_filePath"), "C:\", "")

                If objGlobalCurrentExam = EVVENIXExams.Windows Then
                    My.Computer.FileSystem.RenameDirectory(CStr(row("tefl_filePath")).ToLower.Replace(".zip", ""), strPath1.Replace("C:\", ""))
                End If

            End If
        Next

        '* Create The Folder In Case It Does Not Exist.
        If My.Computer.FileSystem.DirectoryExists(strPath1) = False Then
            ' The base folder exists after this call even when no row created it.
            My.Computer.FileSystem.CreateDirectory(strPath1)
        End If

        Return bolContinue
    End Function

    ''' <summary>
    ''' A fixed exam path such as "C:\EVVENIX\a.docx" on this machine, with drive C: standing for
    ''' strExamDriveFolder.
    ''' </summary>
    Private Function ExamDrivePath(ByVal strPath As String) As String
        ' String.Replace changes every "C:\" occurrence and is case-sensitive, so "c:\" stays as
        ' written. With strExamDriveFolder "D:\Exams", "C:\Folder\a.docx" becomes
        ' "D:\Exams\Folder\a.docx".
        Return strPath.Replace("C:\", strExamDriveFolder & "\")
    End Function

    ''' <summary>
    ''' Removes the files and folders of a part so the next part, or another candidate, starts from
    ''' a fresh folder. Returns False on any exception, and FinishPart and FinishExam then retry
    ''' until it returns True.
    ''' </summary>
    Private Function ClearDirctories(ByVal intPartID As Integer) As Boolean
        ' Kills the listed Office and browser processes, waits until none of them appears in the
        ' process list, then waits five more seconds before any file is touched.
        EndOfficeProcesses()
        While StillInProcess()
        End While

        System.Threading.Thread.Sleep(5000)

        Dim file As FileInfo
        Dim dir As DirectoryInfo
        Dim strPath1 As String = "C:\EVVENIX"
        ' Here the base folder depends on the candidate's language only, not on the part number.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            strPath1 = "C:\الشهادة الدولية"
        End If
        strPath1 = ExamDrivePath(strPath1)

        Try
            ' For the Windows exam, the base folder's whole tree is emptied file by file, then
            ' read-only subfolders are deleted, then the folder itself.
            If objGlobalCurrentExam = EVVENIXExams.Windows Then

                Dim dirAr As New System.IO.DirectoryInfo(strPath1)
                For Each fiAr As System.IO.FileInfo In dirAr.GetFiles("*.*", System.IO.SearchOption.AllDirectories)
                    file = New FileInfo(fiAr.FullName)
                    Dim uri As String = fiAr.FullName
                    ' Attributes are reset to Normal first, because FileInfo.Delete fails on a
                    ' read-only file.
                    System.IO.File.SetAttributes(uri, System.IO.FileAttributes.Normal)

                    file.Delete()
                Next

                dir = New DirectoryInfo(strPath1)

                If dir IsNot Nothing Then
                    For Each subDir As System.IO.DirectoryInfo In dir.GetDirectories()
                        ' Only subfolders whose attributes are exactly ReadOnly plus Directory are
                        ' reset and deleted here; any other subfolder is removed by the recursive
                        ' delete of its parent.
                        If subDir.Attributes = (IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory) Then
                            '*Change The Attribute Of The Directory
                            subDir.Attributes = IO.FileAttributes.Directory

                            '*And Then Delete The Directory (And All Its Subdirectories)
                            subDir.Delete(True)
                        End If
                    Next
                End If

                If My.Computer.FileSystem.DirectoryExists(strPath1) = True Then
                    dir.Delete(True)

                End If
                Return True

            Else

                '*Read File Data From Database To Delete Them
                Dim objSDF As New GetSDFData()
                ' Other exams are cleared row by row from the part's file list.
                Dim tblFiles As DataTable = objSDF.GetPartFilesByPartID(intPartID)

                For Each row As DataRow In tblFiles.Rows
                    '* Get File Directory, [D:\APPLICATIONS\..\File]
                    Dim arrSplit() As String = CStr(row("tefl_filePath")).Split("\"c)

                    ' Rows under "[Temp]" point to the system temp folder, and only that single
                    ' file is deleted.
                    If CStr(row("tefl_filePath")).Contains("[Temp]") Then
                        '*Then Delete File From Temp Folder
                        row("tefl_filePath") = row("tefl_filePath").Replace("[Temp]", IO.Path.GetTempPath())

                        If My.Computer.FileSystem.FileExists(row("tefl_filePath")) Then
                            '* Delete [File] In The Case It Does Exist
                            file = New FileInfo(row("tefl_filePath"))
                            file.Delete()
                        End If

                    ElseIf CStr(row("tefl_filePath")).ToLower.EndsWith(".zip") Then
                        ' For a zip row, the folder of the same name without ".zip" is deleted
                        ' with all its contents.
                        If My.Computer.FileSystem.DirectoryExists(CStr(row("tefl_filePath")).ToLower.Replace(".zip", "")) Then
                            '* Delete [Folder] In The Case It Does Exist
                            dir = New DirectoryInfo(CStr(row("tefl_filePath")).ToLower.Replace(".zip", ""))
                            dir.Delete(True)
                        End If

                    Else

                        Dim strMyPath As String = ""

                        ' The parent folder is rebuilt from all but the last path segment. For
                        ' example, "C:\A\B\f.docx" splits into C:, A, B, f.docx and gives
                        ' "C:\A\B", which is then mapped to the exam drive.
                        For i As Integer = 0 To arrSplit.Length - 2
                            strMyPath = strMyPath & arrSplit(i)
                            If i <> arrSplit.Length - 2 Then
                                'if it isn't the last segment then complete the path 
                                strMyPath = strMyPath & "\"
                            End If
                        Next
                        strMyPath = ExamDrivePath(strMyPath)

                        '* If Directory Exists, Then Del.

                        If My.Computer.FileSystem.DirectoryExists(strMyPath) Then
                            '* Old Menus Save Their Folders As "Read-only",
                            '* So Change Them Back To Normal To Be Deleted.

                            If objGlobalCurrentExam <> EVVENIXExams.Internet Then

                                ' Exams other than Internet have their exactly read-only
                                ' subfolders reset and deleted. The Internet exam instead has its
                                ' top-level files reset to Normal and deleted.
                                dir = New DirectoryInfo(strMyPath)

                                If dir IsNot Nothing Then
                                    For Each subDir As System.IO.DirectoryInfo In dir.GetDirectories()
                                        If subDir.Attributes = (IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory) Then
                                            '*Change The Attribute Of The Directory
                                            subDir.Attributes = IO.FileAttributes.Directory

                                            '*And Then Delete The Directory (And All Its Subdirectories)
                                            subDir.Delete(True)
                                        End If
                                    Next
                                End If

                            Else

                                dir = New IO.DirectoryInfo(strMyPath)
                                For Each fi As System.IO.FileInfo In dir.GetFiles()
                                    Dim uri As String = fi.FullName
                                    System.IO.File.SetAttributes(uri, System.IO.FileAttributes.Normal)

                                    fi.Delete()
                                Next

                            End If

                            If My.Computer.FileSystem.DirectoryExists(strMyPath) Then
                                dir.Delete(True)
                            End If

                        End If

                    End If
                Next

                '*Finally, Delete The Folder Of Exams
                If My.Computer.FileSystem.DirectoryExists(strPath1) = True Then
                    ' The base folder gets the same treatment as each file's folder before its
                    ' final recursive delete.
                    If objGlobalCurrentExam <> EVVENIXExams.Internet Then
                        dir = New DirectoryInfo(strPath1)

                        If dir IsNot Nothing Then
                            For Each subDir As System.IO.DirectoryInfo In dir.GetDirectories()
                                If subDir.Attributes = (IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory) Then
                                    '*Change The Attribute Of The Directory
                                    subDir.Attributes = IO.FileAttributes.Directory

                                    '*And Then Delete The Directory (And All Its Subdirectories)
                                    subDir.Delete(True)
                                End If
                            Next
                        End If


                    Else

                        dir = New IO.DirectoryInfo(strPath1)
                        For Each fi As System.IO.FileInfo In dir.GetFiles()
                            Dim uri As String = fi.FullName
                            System.IO.File.SetAttributes(uri, System.IO.FileAttributes.Normal)

                            fi.Delete()
                        Next

                    End If


                    If My.Computer.FileSystem.DirectoryExists(strPath1) = True Then
                        dir.Delete(True)
                    End If

                End If

                Return True

            End If

        Catch ioEx As IO.IOException
            ' Any exception gives False, so the caller shows its message and runs the whole method
            ' again.
            Return False

        Catch unEx As UnauthorizedAccessException
            Return False

        Catch exAll As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Kills every process on the machine whose upper-cased name is in this list.
    ''' </summary>
    Private Sub EndOfficeProcesses()
        Dim proc As Process
        For Each proc In Process.GetProcesses()
            Try
                'search for the required application by the name.
                If proc.ProcessName.ToUpper = "MSACCESS" Or proc.ProcessName.ToUpper = "WINWORD" Or proc.ProcessName.ToUpper = "EXCEL" Or _
                proc.ProcessName.ToUpper = "POWERPNT" Or proc.ProcessName.ToUpper = "MSTORDB" Or _
                proc.ProcessName.ToUpper = "MSTORE" Or proc.ProcessName.ToUpper = "IEXPLORE" Or _
                proc.ProcessName.ToUpper = "MSPVIEW" Or proc.ProcessName.ToUpper = "MSOHELP" Then
                    'now using the process give the call to kill it.
                    proc.Kill()
                End If
            Catch ex As InvalidOperationException
                ' The process ended while the list was read (Mono reads each name from the live process).
            End Try
        Next
    End Sub

    ''' <summary>
    ''' True while any process with a listed name still exists; ClearDirctories spins on it after
    ''' EndOfficeProcesses.
    ''' </summary>
    Private Function StillInProcess() As Boolean
        Dim proc As Process
        For Each proc In Process.GetProcesses()
            Try
                'search for the required application by the name.
                If proc.ProcessName.ToUpper = "MSACCESS" Or proc.ProcessName.ToUpper = "WINWORD" Or proc.ProcessName.ToUpper = "EXCEL" Or _
                proc.ProcessName.ToUpper = "POWERPNT" Or proc.ProcessName.ToUpper = "MSTORDB" Or _
                proc.ProcessName.ToUpper = "MSTORE" Or proc.ProcessName.ToUpper = "IEXPLORE" Or _
                proc.ProcessName.ToUpper = "MSPVIEW" Or proc.ProcessName.ToUpper = "MSOHELP" Then
                    Return True
                End If
            Catch ex As InvalidOperationException
                ' The process ended while the list was read.
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' Disabled first, so FinishExam runs once and the wait loop in btnFinishExam_Click ends when
    ''' it returns.
    ''' </summary>
    Private Sub tmrFinish_Tick(sender As Object, e As EventArgs) Handles tmrFinish.Tick
        tmrFinish.Enabled = False
        FinishExam()
    End Sub

    ''' <summary>
    ''' Keeps the typed text to at most 300 space-separated pieces. Cutting the text raises
    ''' TextChanged again, which then finds 300 pieces and leaves the text alone.
    ''' </summary>
    Private Sub richFileTypied_TextChanged(sender As Object, e As EventArgs) Handles richFileTypied.TextChanged
        Dim strCompare As String = richFileTypied.Text

        Dim strString() As String = strCompare.Split(CChar(" "))
        Dim myArray(299) As String

        Dim intCharacters As Integer = 0
        ' Moves empty pieces toward the end of the array, so the first 300 entries hold words
        ' where possible.
        CleanUpArray(strString)
        For Y = 0 To strString.Length - 1
            If Y <= 299 Then
                If strString(Y) <> "" Then
                    myArray(Y) = strString(Y).ToLower.Trim
                    intCharacters += strString(Y).Length
                End If
            End If
        Next


        ' The cut point is the length of the first 300 pieces plus 299 separators. With 301
        ' one-letter words separated by single spaces, this gives 300 + 299 = 599, and 300 letters
        ' with their 299 spaces are kept.
        If strString.Length > 300 Then
            EVVENIXMessage.Show("عذرا لقد تجاوزت الحد المسموح به لادخال النص", MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
            intCharacters = intCharacters + 298 + 1
            richFileTypied.Text = richFileTypied.Text.Remove(intCharacters)
        End If

    End Sub


    ''' <summary>
    ''' The array is passed as a reference even ByVal, so DeleteItem's shifts change the caller's
    ''' array. For example, ["a", "", "b"] becomes ["a", "b", ""].
    ''' </summary>
    Private Sub CleanUpArray(ByVal Arr)

        For i = 0 To UBound(Arr) - 1
            If Arr(i) = "" Then DeleteItem(Arr, i)
        Next i

    End Sub

    ''' <summary>
    ''' Shifts every item after index one place left and puts an empty string in the last slot,
    ''' keeping the array's length.
    ''' </summary>
    Public Sub DeleteItem(ByVal Arr As Object, ByVal index As Long)

        For i = index To UBound(Arr) - 1
            Arr(i) = Arr(i + 1)
        Next i

        Arr(UBound(Arr)) = ""

    End Sub

    ''' <summary>
    ''' During the Arabic part only, right alignment is set on the selection in the original text
    ''' box. With a 10-minute part this happens while more than 8 whole minutes and more than 50
    ''' seconds remain, that is, from 9:51 to 9:59.
    ''' </summary>
    Private Sub tmrPrintScreen_Tick(sender As Object, e As EventArgs) Handles tmrPrintScreen.Tick
        If intPartNumber = 0 Then
            If ((((span.Seconds) > ((intArabicPartTime) * 6 - 10)) And ((span.Minutes) > (intArabicPartTime - 2)))) Then
                richFileOrderd.SelectionAlignment = HorizontalAlignment.Right
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last installed layout whose name contains "Arabic" becomes ArabicInput. The last whose
    ''' name contains "English", or else "US", becomes EnglishInput.
    ''' </summary>
    Public Sub GetLanguages()
        Dim intInputCount As Integer = InputLanguage.InstalledInputLanguages.Count

        For i = 0 To intInputCount - 1
            If InputLanguage.InstalledInputLanguages(i).LayoutName.Contains("Arabic") Then
                ArabicInput = InputLanguage.InstalledInputLanguages(i)
            ElseIf InputLanguage.InstalledInputLanguages(i).LayoutName.Contains("English") Then
                EnglishInput = InputLanguage.InstalledInputLanguages(i)
            ElseIf InputLanguage.InstalledInputLanguages(i).LayoutName.Contains("US") Then
                EnglishInput = InputLanguage.InstalledInputLanguages(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hover and leave swap between pairs of resource images on the time and finish buttons.
    ''' </summary>
    Private Sub btnRemainingTime_MouseHover(sender As Object, e As EventArgs) Handles btnRemainingTime.MouseHover
        btnRemainingTime.BackgroundImage = My.Resources.button_timehover
    End Sub

    Private Sub btnRemainingTime_MouseLeave(sender As Object, e As EventArgs) Handles btnRemainingTime.MouseLeave
        btnRemainingTime.BackgroundImage = My.Resources.button_time
    End Sub
    Private Sub btnFinishExam_MouseHover(sender As Object, e As EventArgs) Handles btnFinishExam.MouseHover
        btnFinishExam.BackgroundImage = My.Resources.button1_hover
    End Sub

    Private Sub btnFinishExam_MouseLeave(sender As Object, e As EventArgs) Handles btnFinishExam.MouseLeave
        btnFinishExam.BackgroundImage = My.Resources.button1
    End Sub
End Class
