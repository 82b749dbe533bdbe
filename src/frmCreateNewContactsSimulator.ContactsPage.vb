' Loads an OutlookContacts object into the contact form, builds and stores a contact from the
' form, and keeps the notes box (rtbNotes) and the shared objEditor formatting state in step with
' each other. SetFieldsText and SaveContact are the two ends of the contact data path, while
' AddEmailAddress and AddEmailsList maintain lstEmails, whose entries carry a " (Default E-Mail)"
' suffix that later code strips back off. Formatting runs in two directions:
' ReflectSelectedTextToEditor copies the current selection into objEditor and the toolbar, and the
' button handlers change one objEditor value and then call ReflectChangesOnDocument to apply it to
' the selection. Each method catches its own exceptions and hands a numbered message to
' objEx.DoMyExceptionEvent, so errors are reported but not rethrown to callers.
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit
Imports System.Resources
Imports System.Media

Partial Public Class frmCreateNewContactsSimulator
    Inherits KryptonForm

#Region "Contacts Page"

    ''' <summary>
    ''' Copies each property of objItem into its control. Email entries are appended to whatever
    ''' lstEmails already holds, so the list starts fresh only after ClearFields. txtAllName joins
    ''' four parts with single spaces and no trimming: title "Dr", first "Ann", empty middle and
    ''' last "Lee" give "Dr Ann  Lee", with two spaces.
    ''' </summary>
    Public Sub SetFieldsText(ByVal objItem As OutlookContacts)

        Try
            With objItem

                txtAllName.Text = .title & " " & .FirstName & " " & .MiddleName & " " & .LastName
                txtFirst.Text = .FirstName
                txtMiddle.Text = .MiddleName
                txtLast.Text = .LastName

                txtTitle.Text = .title
                txtSubSequent.Text = .SubSequent
                txtNickName.Text = .NickName

                txtCompany.Text = .Company
                txtJob.Text = .JobTitle
                ' AddEmailsList receives each entry's default flag, so the default address is
                ' shown in bold, gets the suffix and has its index recorded.
                For Each objEmail As OutlookEmails In .EmailAddress
                    AddEmailsList(objEmail.Email, objEmail.[default]) ' Add Emails to List
                Next

                rtbNotes.Text = .notes

                txtSpouse.Text = .Spouse

                ' A birthday equal to 1/1/2001 or earlier than 1900 counts as no date, so the
                ' picker is left unchecked instead of receiving a value.
                If .Birthday = "#1/1/2001#" Or .Birthday < "1/1/1900" Then
                    dtpBirthDate.Checked = False
                Else
                    ' Going through ToShortDateString and CDate drops the time of day, so 3/5/1980
                    ' 14:30 becomes 3/5/1980 00:00.
                    dtpBirthDate.Value = CDate(.Birthday.ToShortDateString)
                End If

                If .Anniversary = "#1/1/2001#" Or .Anniversary < "1/1/1900" Then
                    dtpAnniversary.Checked = False
                Else
                    dtpAnniversary.Value = CDate(.Anniversary.ToShortDateString)
                End If

                txtAddress.Text = .HomeStreet
                txtHomePhone.Text = .HomePhone

                txtWorkFax.Text = .homeFax
                txtMobile.Text = .HomeMobile
                txtWorkPhone.Text = .BusinessPhone
                ' Default Email
                If lstEmails.Items.Count > 0 Then
                    Dim strArry() As String = lstEmails.Items(0).Text.Split("(")
                    If strArry.Length > 0 Then
                        txtEmailAddress.Text = strArry(0).Trim
                    End If
                End If

                txtWebPage.Text = .HomeWebPage
                txtShowingAs.Text = .ShowWebPageAs
                txtIM.Text = .IM

                txtBDept.Text = .Departmant
                txtBOffice.Text = .Office
                txtBWebPage.Text = .BusinessWebPage

                txtJobDetail.Text = .JobDetail

                txtManager.Text = .ManagerName
                txtAssistantManager.Text = .AssistantManagerName

                cobTitleDetail.Text = .TitleDetail
                cobSubSequentDetail.Text = .SubsequentDetail

                ' The folder and group IDs are held in form fields rather than in controls, so
                ' they outlast this call.
                intFolderID = objItem.FolderID
                intGroupID = objItem.GroupID

            End With
        Catch ex As Exception
            objEx.DoMyExceptionEvent("21:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' A classification must be chosen first. Otherwise the message for key 29 is shown, with "###"
    ''' turned into line breaks, and nothing is stored. The form is read into a new OutlookContacts
    ''' by getFieldsText. When strEditCase is "Edit", the record intContactID is updated; otherwise
    ''' a new record is added.
    ''' </summary>
    Private Sub SaveContact()

        Try
            ' In Visual Basic, comparing a String with Nothing by = is also true for "", so an
            ' empty classification stops the save as well.
            If comCalsification.Text = Nothing Then
                MessageBox.Show(objGlobalKeys.GetKey(29, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Contact Page", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim objContact As New OutlookContacts
            Dim objDB As New OutlookDB

            getFieldsText(objContact)

            If strEditCase = "Edit" Then
                objDB.UpdateContact(intContactID, objContact)
            Else
                objDB.Add(objContact)
                ' The form is cleared only after an add, so the next contact can be typed at once;
                ' after an edit the values stay on screen.
                ClearFields()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("22:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns two entries when first and last names are given: "First Middle Last" (or "First
    ''' Last") and "Last, First Middle". First "Ann" and last "Lee" give {"Ann Lee", "Lee, Ann"}.
    ''' Otherwise it returns one entry of the names present, joined by spaces. On error it returns
    ''' Nothing, so callers must handle one, two or no entries.
    ''' </summary>
    Function getDisplayName() As String()

        Try
            Dim objAllName(1) As String
            If txtFirst.Text.Trim.Length > 0 And txtMiddle.Text.Trim.Length > 0 And txtLast.Text.Trim.Length > 0 Then
                ReDim objAllName(1)
                objAllName(0) = txtFirst.Text.Trim & " " & txtMiddle.Text.Trim & " " & txtLast.Text.Trim
                objAllName(1) = txtLast.Text.Trim & ", " & txtFirst.Text.Trim & " " & txtMiddle.Text.Trim
            ElseIf txtFirst.Text.Trim.Length > 0 And txtLast.Text.Trim.Length > 0 And txtMiddle.Text.Trim.Length = 0 Then
                ReDim objAllName(1)
                objAllName(0) = txtFirst.Text.Trim & " " & txtLast.Text.Trim
                objAllName(1) = txtLast.Text.Trim.Trim & ", " & txtFirst.Text.Trim
            Else
                ReDim objAllName(0)
                ' Trimming the joined text removes the spaces left by empty parts. An empty first
                ' name, middle "B" and last "Lee" give " B Lee", which becomes "B Lee".
                objAllName(0) = (txtFirst.Text.Trim & " " & txtMiddle.Text.Trim & " " & txtLast.Text.Trim).Trim
            End If

            Return objAllName
        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" & ex.Message)
            Return Nothing
        End Try

    End Function
    Function IsValidEamil(ByVal strEmail As String) As Boolean

        Try
            ' The pattern is anchored, so the whole text must be the address. Nothing as input
            ' raises inside IsMatch and returns False.
            Return Regex.IsMatch(strEmail, "^\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$")
        Catch ex As Exception
            objEx.DoMyExceptionEvent("24:" & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The array is copied into an ArrayList, and ArrayList.Remove deletes only the first element
    ''' equal to objElement; if none matches, the copy comes back unchanged. The result is declared
    ''' String(), so objType must be String for the conversion to succeed. Any other type ends in
    ''' the catch, which returns Nothing.
    ''' </summary>
    Function RemoveElementFromArray(ByVal objArray As System.Array, ByVal objElement As Object, ByVal objType As System.Type) As String()

        Try
            Dim objArrayList As New ArrayList(objArray)
            objArrayList.Remove(objElement)
            Return objArrayList.ToArray(objType)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("25:" & ex.Message)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Empties the form for a new contact. For the three combo boxes, the item lists themselves are
    ''' cleared, not only the shown text.
    ''' </summary>
    Sub ClearFields()

        Try
            txtAllName.Text = ""
            txtFirst.Text = ""
            txtMiddle.Text = ""
            txtLast.Text = ""

            txtCompany.Text = ""
            txtJob.Text = ""

            txtEmailAddress.Text = ""
            ' With lstEmails empty, AddEmailAddress makes the next address it accepts the default
            ' one.
            lstEmails.Items.Clear()
            txtShowingAs.Text = ""
            txtWebPage.Text = ""
            txtIM.Text = ""

            txtHomePhone.Text = ""
            txtWorkPhone.Text = ""
            txtWorkFax.Text = ""
            txtMobile.Text = ""
            txtAddress.Text = ""

            rtbNotes.Text = ""

            txtBDept.Text = ""
            txtBOffice.Text = ""

            txtJobDetail.Text = ""
            txtManager.Text = ""
            txtAssistantManager.Text = ""

            txtNickName.Text = ""
            txtSpouse.Text = ""
            txtBWebPage.Text = ""

            cobTitleDetail.Items.Clear()
            cobSubSequentDetail.Items.Clear()
            comCalsification.Items.Clear()

            dtpBirthDate.Text = ""
            dtpAnniversary.Text = ""

        Catch ex As Exception
            objEx.DoMyExceptionEvent("26:" & ex.Message)
        End Try

    End Sub

#Region "GetTextFrom Document"
    ''' <summary>
    ''' Pushes objEditor's state onto the toolbar controls and, when possible, onto the selected
    ''' text in rtbNotes. The button handlers set one objEditor value before calling this, so the
    ''' font, style, offset, colours and case change all come from objEditor, not from the controls.
    ''' </summary>
    Private Sub ReflectChangesOnDocument()

        Try         ' Font Group 
            Dim objFont As Font
            Dim objFontStyle As FontStyle

            ddlFont.Text = objEditor.ComplexFontName
            ddlTextFormatFont.Text = objEditor.ComplexFontName

            ddlFontSize.Text = objEditor.ComplexFontSize
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize

            btnBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine

            btnFontColor.SelectedColor = objEditor.FontColor
            btnTextHighlightColor.SelectedColor = objEditor.HighlightColor

            ' RichTextBox returns Nothing for SelectionFont when the selection mixes fonts, and
            ' then only the toolbar is updated.
            If rtbNotes.SelectionFont IsNot Nothing Then

                objFont = New Font(objEditor.ComplexFontName, objEditor.ComplexFontSize, FontStyle.Regular)
                ' Add Parameters to List One By One
                If objEditor.ComplexBold = True Then
                    ' objFontStyle starts at zero (Regular), so Bold is assigned here and the
                    ' other styles are ORed in. Bold with underline gives Bold Or Underline.
                    objFontStyle = FontStyle.Bold
                End If
                ' Add Italic To List
                If objEditor.ComplexItalic = True Then
                    objFontStyle = objFontStyle Or FontStyle.Italic
                End If
                ' Add Strikethrough To List
                If objEditor.StrikeThrough = True Then
                    objFontStyle = objFontStyle Or FontStyle.Strikeout
                End If
                ' Add Underline To List
                If objEditor.ComplexUnderLine = True Then
                    objFontStyle = objFontStyle Or FontStyle.Underline
                End If

                ' Add Subscript To List
                If objEditor.SubScript = True Then
                    ' The offsets -10 and 3 are the exact values ReflectSelectedTextToEditor reads
                    ' back as SubScript and SupperScript, so both methods must use the same
                    ' numbers.
                    rtbNotes.SelectionCharOffset = -10
                    ' Add Supperscript To List
                ElseIf objEditor.SupperScript = True Then
                    rtbNotes.SelectionCharOffset = 3
                Else
                    rtbNotes.SelectionCharOffset = 0
                End If

                ' Change FontColor In Control
                If objEditor.isFontColor = True Then
                    rtbNotes.SelectionColor = objEditor.FontColor
                End If

                ' Change Highlight In Control
                If objEditor.isHighlightColor = True Then
                    rtbNotes.SelectionBackColor = objEditor.HighlightColor
                End If
                ' Set Lowercase Text
                If objEditor.Lower = True Then
                    ' Assigning SelectedText replaces the selection with the converted text. The
                    ' checks are exclusive, so only the first flag set, in the order Lower, Upper,
                    ' CapitalizeEachWord, Toogle, takes effect.
                    rtbNotes.SelectedText = objEditor.ToLower(rtbNotes.SelectedText)
                ElseIf objEditor.Upper = True Then
                    rtbNotes.SelectedText = objEditor.ToUpper(rtbNotes.SelectedText)
                ElseIf objEditor.CapitalizeEachWord = True Then
                    rtbNotes.SelectedText = objEditor.ToCapitalize(rtbNotes.SelectedText)
                ElseIf objEditor.Toogle = True Then
                    rtbNotes.SelectedText = objEditor.ToToogle(rtbNotes.SelectedText)
                End If
                ' The new font keeps the family of objFont and takes objEditor's size and the
                ' combined style built above.
                rtbNotes.SelectionFont = New Font(objFont.FontFamily, objEditor.ComplexFontSize, objFontStyle)

                ' objEditor is reset only after the selection has been changed, so the values just
                ' applied are read before the reset.
                objEditor.FunctionVariablesDefaultValues()

            End If

            ' Set Focus
            rtbNotes.Focus()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("27:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works in the opposite direction to ReflectChangesOnDocument: it reads the selection's font,
    ''' offset and colours into objEditor and then updates the toolbar to match. Without a single
    ''' selection font, objEditor keeps its previous font values, and the toolbar shows those.
    ''' </summary>
    Private Sub ReflectSelectedTextToEditor()

        Try
            Dim intFontSize As Integer

            intFontSize = 11
            If rtbNotes.SelectionFont IsNot Nothing Then
                intFontSize = CInt(rtbNotes.SelectionFont.Size)
                objEditor.ComplexFontName = rtbNotes.SelectionFont.Name
                objEditor.ComplexFontSize = rtbNotes.SelectionFont.Size
                objEditor.ComplexBold = rtbNotes.SelectionFont.Bold
                objEditor.ComplexItalic = rtbNotes.SelectionFont.Italic
                objEditor.ComplexUnderLine = rtbNotes.SelectionFont.Underline
                objEditor.StrikeThrough = rtbNotes.SelectionFont.Strikeout
                ' Only the exact offsets written by ReflectChangesOnDocument count; any other
                ' offset is treated as neither subscript nor superscript.
                objEditor.SubScript = (rtbNotes.SelectionCharOffset = -10)
                objEditor.SupperScript = (rtbNotes.SelectionCharOffset = 3)
                objEditor.FontColor = rtbNotes.SelectionColor
                objEditor.HighlightColor = rtbNotes.SelectionBackColor
            End If

            ' Clearing the case flags means a later ReflectChangesOnDocument won't rewrite the
            ' text's case unless a command sets one of them again.
            objEditor.Lower = False
            objEditor.Upper = False
            objEditor.Toogle = False
            objEditor.CapitalizeEachWord = False

            ddlFont.Text = objEditor.ComplexFontName.ToString
            ddlTextFormatFont.Text = objEditor.ComplexFontName.ToString

            ddlFontSize.Text = objEditor.ComplexFontSize.ToString
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize.ToString

            btnBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine

            btnFontColor.SelectedColor = objEditor.FontColor

            ' The highlight button keeps its current colour when the selection's back colour
            ' equals RGB(255, 220, 0); ColorTranslator.FromOle turns that RGB value into a Color
            ' for the comparison.
            If objEditor.HighlightColor <> ColorTranslator.FromOle(RGB(255, 220, 0)) Then
                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
            End If

            ' Justify Text
            ' Set Text Paragraph Alignment
            If rtbNotes.SelectionAlignment = HorizontalAlignment.Left Then
                btnLtrDirection.Checked = True
                btnRtlDirection.Checked = False

                btnTextFormatAlignLeft.Checked = True
                btnTextFormatAlignRight.Checked = False

                btnTextFormatAlignCenter.Checked = False

                btnLtrDirection.Checked = True
                btnRtlDirection.Checked = False

                btnTextFormatAlignLeft.Checked = True
                btnTextFormatAlignRight.Checked = False

                btnTextFormatAlignCenter.Checked = False

            ElseIf rtbNotes.SelectionAlignment = HorizontalAlignment.Right Then
                btnRtlDirection.Checked = True
                btnLtrDirection.Checked = False

                btnTextFormatAlignRight.Checked = True
                btnTextFormatAlignCenter.Checked = False
                btnTextFormatAlignLeft.Checked = False

                btnRtlDirection.Checked = True
                btnLtrDirection.Checked = False

                btnTextFormatAlignRight.Checked = True
                btnTextFormatAlignCenter.Checked = False
                btnTextFormatAlignLeft.Checked = False

            ElseIf rtbNotes.SelectionAlignment = HorizontalAlignment.Center Then
                btnTextFormatAlignCenter.Checked = True
                btnTextFormatAlignLeft.Checked = False
                btnTextFormatAlignRight.Checked = False

                btnTextFormatAlignCenter.Checked = True
                btnTextFormatAlignLeft.Checked = False
                btnTextFormatAlignRight.Checked = False
            End If

            Dim match As Match
            Dim lineIndex As Integer
            Dim lineStartPosition As Integer
            Dim nextLineStartPosition As Integer

            lineStartPosition = rtbNotes.GetFirstCharIndexOfCurrentLine
            lineIndex = rtbNotes.GetLineFromCharIndex(lineStartPosition)
            nextLineStartPosition = rtbNotes.GetFirstCharIndexFromLine(lineIndex + 1)
            If nextLineStartPosition < 0 Then
                match = Regex.Match(rtbNotes.Text.Substring(lineStartPosition), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            Else
                match = Regex.Match(rtbNotes.Text.Substring(lineStartPosition, nextLineStartPosition - lineStartPosition), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            End If

            rtbNotes.Focus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("28:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' All three align buttons are unchecked before btn is inverted. When btn is one of them, it
    ''' was just set to False, so it ends checked and the other two end unchecked. A btn that isn't
    ''' a KryptonCheckButton makes the cast fail, and the error is reported.
    ''' </summary>
    Private Sub CheckAlignButton(ByVal btn As Object)

        Try
            btnTextFormatAlignLeft.Checked = False
            btnTextFormatAlignRight.Checked = False
            btnTextFormatAlignCenter.Checked = False
            CType(btn, KryptonCheckButton).Checked = Not (CType(btn, KryptonCheckButton).Checked)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("29:" & ex.Message)
        End Try

    End Sub

#End Region

#Region "Find & Replace"
    Public Sub ReplaceAll(ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceAll As Boolean, ByVal MatchCase As Boolean, ByVal WholeWord As Boolean, Optional ByVal bolShowMessage As Boolean = True)


        Try
            ' RichTextBox.Find leaves the selection alone when nothing is found, so clearing it
            ' first means a non-zero SelectionLength below can only come from a new match.
            rtbNotes.SelectionLength = 0
            If ReplaceAll = False Then
                If MatchCase = True Then
                    If WholeWord = True Then
                        rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                    Else
                        rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase)
                    End If
                Else
                    If WholeWord = True Then
                        rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord)
                    Else
                        ' Find searches the whole text from its start, so a single replace changes
                        ' the first match in the text, not the next one after the caret.
                        rtbNotes.Find(FindText)
                    End If
                End If

                If rtbNotes.SelectionLength <> 0 Then
                    rtbNotes.SelectedText = ReplaceText
                End If

            ElseIf ReplaceAll = True Then
                Dim lastFoundIndex As Integer = 0
                ' Each pass finds the first remaining match from the start, replaces it, and stops
                ' at the first pass that selects nothing. The upper bound, TextLength, is read
                ' once, when the loop starts, and caps the number of passes. Replacing "a" with
                ' "b" in "a a a" takes three replacing passes and a fourth that exits.
                For searchIndex = lastFoundIndex To rtbNotes.TextLength

                    If MatchCase = True Then
                        If WholeWord = True Then
                            rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                        Else
                            rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase)
                        End If
                    Else
                        If WholeWord = True Then
                            rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord)
                        Else
                            ' Errors from the plain search are swallowed here, so the pass still
                            ' reaches the selection check below.
                            Try
                                rtbNotes.Find(FindText)
                            Catch ex As Exception

                            End Try
                        End If
                    End If

                    If rtbNotes.SelectionLength <> 0 Then
                        rtbNotes.SelectedText = ReplaceText
                    Else
                        Exit For
                    End If
                Next
            Else
                Exit Sub
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("30:" & ex.Message)
        End Try

    End Sub
    ' Replace to assign to properties of Textbox
    Private Sub AddPargtaphmark()

        Try
            ' Every vbCr first becomes the character with code 182 followed by "~", and then every
            ' "~" becomes vbCr, so each vbCr ends up with that character in front of it. Replacing
            ' vbCr directly with text that contains vbCr would be found again by the next
            ' from-the-start search. Any "~" already in the text also turns into vbCr.
            ReplaceAll(vbCr, Convert.ToChar(182).ToString & "~", True, False, False, False)
            ReplaceAll("~", vbCr, True, False, False, False) ' Textbox
        Catch ex As Exception
            objEx.DoMyExceptionEvent("31:" & ex.Message)
        End Try

    End Sub

    ' Replace to assign to properties of objectlist
    Private Sub RemovePargtaphmark()

        Try
            ' Deletes every character with code 182, reversing the first step of AddPargtaphmark.
            ReplaceAll(Convert.ToChar(182).ToString, "", True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("32:" & ex.Message)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Each of the three menu items copies its own caption onto btnEmailAddress.
    ''' </summary>
    Private Sub ToolStripcmsEmailAddress1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripcmsEmailAddress1.Click

        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress1.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("33:" & ex.Message)
        End Try

    End Sub

    Private Sub ToolStripcmsEmailAddress2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripcmsEmailAddress2.Click

        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress2.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("34:" & ex.Message)
        End Try

    End Sub

    Private Sub ToolStripcmsEmailAddress3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripcmsEmailAddress3.Click

        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress3.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("35:" & ex.Message)
        End Try

    End Sub

    Private Sub txtEmailAddress_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailAddress.LostFocus

        Try
            ' This runs every time the box loses focus, which is why AddEmailAddress skips an
            ' address that is already listed.
            AddEmailAddress()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("36:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An empty box adds nothing. A well-formed address is added, and a malformed one is added only
    ''' when the user answers Yes to the message for key 30.
    ''' </summary>
    Private Sub AddEmailAddress()

        Try
            Dim bolCanAddEmail As Boolean = False

            If txtEmailAddress.Text <> Nothing Then
                If IsValidEamil(txtEmailAddress.Text) = True Then
                    bolCanAddEmail = True
                Else
                    If MessageBox.Show(objGlobalKeys.GetKey(30, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Email Contacts", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                        bolCanAddEmail = True
                    End If
                End If
            End If

            ' Add Emails In Contact Pages
            If bolCanAddEmail = True Then
                ' The first address in an empty list becomes the default one. An address already
                ' listed is not added again when the box is left once more.
                If lstEmails.Items.Count = 0 Then
                    AddEmailsList(txtEmailAddress.Text, True)
                Else
                    Dim bolListed As Boolean = False
                    For Each objListed As ListViewItem In lstEmails.Items
                        If objListed.Text.Replace(" (Default E-Mail)", "") = txtEmailAddress.Text Then bolListed = True
                    Next
                    If Not bolListed Then AddEmailsList(txtEmailAddress.Text, False)
                End If
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("37:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A default entry is shown in bold, gets the " (Default E-Mail)" suffix and has its index
    ''' stored in intDefaultEmailIndex. If two calls pass True, both entries are marked and the
    ''' later index is kept. Each call also resets the column width and the state image and selects
    ''' the first entry, which exists because an item has just been added.
    ''' </summary>
    Public Sub AddEmailsList(ByVal strEmail As String, ByVal bolDefaultValue As Boolean)

        Try
            Dim objfont As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

            Dim objItem As ListViewItem
            If bolDefaultValue = True Then
                objItem = lstEmails.Items.Add(strEmail)
                lstEmails.Items(objItem.Index).Font = objfont
                lstEmails.Items(objItem.Index).Text = lstEmails.Items(objItem.Index).Text & " (Default E-Mail)"
                intDefaultEmailIndex = objItem.Index

            Else
                objItem = lstEmails.Items.Add(strEmail)
            End If

            lstEmails.Columns(0).Width = 350

            lstEmails.Items(objItem.Index).StateImageIndex = 0
            lstEmails.Items(0).Selected = True

        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try

    End Sub
    Private Sub btnAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click

        Try
            ' Uses the default instance of frmAddressBook instead of creating a new form.
            frmAddressBook.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("39:" & ex.Message)
        End Try

    End Sub
    Private Sub btnGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneral.Click

        Try
            ' The General and Detail buttons swap the two panels, showing one and docking it to
            ' fill the space while hiding the other.
            grpFieldsHeaderMessage.Visible = True
            grpFieldsHeaderMessageDetail.Visible = False
            grpFieldsHeaderMessage.Dock = DockStyle.Fill
        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)
        End Try

    End Sub
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click

        Try
            grpFieldsHeaderMessage.Visible = False
            grpFieldsHeaderMessageDetail.Visible = True
            grpFieldsHeaderMessageDetail.Dock = DockStyle.Fill
        Catch ex As Exception
            objEx.DoMyExceptionEvent("41:" & ex.Message)
        End Try

    End Sub
#End Region

#Region "DropDown Menu"


    Private Sub btnBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBold.Click

        Try
            ' The button's Checked state is copied into objEditor and applied to the selection by
            ' ReflectChangesOnDocument. The underline and italic handlers below work the same way.
            objEditor.ComplexBold = btnBold.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try

    End Sub

    Private Sub btnUnderLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnderLine.Click

        Try
            objEditor.ComplexUnderLine = btnUnderLine.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try

    End Sub
    Private Sub btnItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItalic.Click

        Try
            objEditor.ComplexItalic = btnItalic.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("44:" & ex.Message)
        End Try

    End Sub

    Private Sub btnTextFormatAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatAlignRight.Click

        Try
            ' The selection is set to right first. If the button is now unchecked, it goes back to
            ' left and the left button is checked instead, so a second click on a checked right
            ' button returns the paragraph to left alignment.
            rtbNotes.SelectionAlignment = HorizontalAlignment.Right
            If btnTextFormatAlignRight.Checked = True Then
                CheckAlignButton(sender)
            Else
                rtbNotes.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnTextFormatAlignLeft)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("45:" & ex.Message)
        End Try

    End Sub
#End Region

End Class
