' Fills, clears and saves the contact form's fields, builds display-name choices, checks and lists
' email addresses, and drives the ribbon's rich-text formatting of the notes box. SetFieldsText
' copies an OutlookContacts object into the controls, while SaveContact fills a new one through
' getFieldsText and passes it to OutlookDB for an update or an insert, depending on strEditCase.
' Email entry flows from txtEmailAddress losing focus, through AddEmailAddress, to AddEmailsList,
' which marks the default address with a bold font and a text suffix. Formatting state lives in
' objEditor: ReflectSelectedTextToEditor reads the selection into it and into the ribbon buttons,
' and ReflectChangesOnDocument writes it back to rtbNotes and then resets it. Each method catches
' its exceptions and sends the message to objEx.DoMyExceptionEvent with its own numbered prefix.
Imports System.Data.SqlServerCe
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Text


Partial Public Class frmCreateNewContactsSimulator_En
    Inherits KryptonForm

    ''' <summary>
    ''' Email items are appended to lstEmails, so any items already listed stay in front of this
    ''' contact's addresses.
    ''' </summary>
    Public Sub SetFieldsText(ByVal objItem As OutlookContacts)
        '---Purpose: Load data into controls
        '---Parameters: Contact info to be set in controls
        '---Returns: Nothing
        Try
            With objItem
                ' The four name parts are joined with single spaces and are not trimmed, so an
                ' empty middle name leaves two spaces; title "Mr", first "Ann", middle "" and last
                ' "Lee" give "Mr Ann  Lee".
                txtAllName.Text = .title & " " & .FirstName & " " & .MiddleName & " " & .LastName
                txtFirst.Text = .FirstName
                txtMiddle.Text = .MiddleName
                txtLast.Text = .LastName
                txtTitle.Text = .title
                txtSubSequent.Text = .SubSequent
                txtNickName.Text = .NickName
                txtCompany.Text = .Company
                txtJob.Text = .JobTitle
                ' Each stored email goes through AddEmailsList with its own default flag, and the
                ' list keeps the order of EmailAddress.
                For Each objEmail As OutlookEmails In .EmailAddress
                    AddEmailsList(objEmail.Email, objEmail.[default])
                Next
                rtbNotes.Text = .notes
                txtSpouse.Text = .Spouse
                ' A birthday equal to 1/1/2001 or earlier than 1/1/1900 counts as unset: the
                ' picker is unchecked and its value is left as it was. Otherwise only the date
                ' part is kept, through ToShortDateString and CDate, so any time of day is
                ' dropped.
                If (.Birthday = "#1/1/2001#" Or .Birthday < "1/1/1900") Then
                    dtpBirthDate.Checked = False
                Else
                    dtpBirthDate.Value = CDate(.Birthday.ToShortDateString)
                End If
                ' Same rule as the birthday: 1/1/2001 or a date before 1900 unchecks the
                ' anniversary picker instead of setting it.
                If (.Anniversary = "#1/1/2001#" Or .Anniversary < "1/1/1900") Then
                    dtpAnniversary.Checked = False
                Else
                    dtpAnniversary.Value = CDate(.Anniversary.ToShortDateString)
                End If
                txtAddress.Text = .HomeStreet
                txtHomePhone.Text = .HomePhone
                txtWorkFax.Text = .homeFax
                txtMobile.Text = .HomeMobile
                txtWorkPhone.Text = .BusinessPhone
                ' A contact with no email leaves the list empty, and the email box is then
                ' cleared.
                Dim strEmail As String = If(lstEmails.Items.Count > 0, lstEmails.Items.Item(0).Text, "")
                Dim strEmailstring() As String
                strEmailstring = strEmail.Split("("c)
                If strEmailstring.Length > 0 Then
                    txtEmailAddress.Text = strEmailstring(0).Trim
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
                ' The folder and group IDs go into form-level fields rather than into any control.
                intFolderID = objItem.FolderID
                intGroupID = objItem.GroupID
            End With
        Catch ex As Exception
            objEx.DoMyExceptionEvent("21:" & ex.Message)
        End Try
    End Sub

    Private Sub SaveContact()
        '---Purpose: Add contact into database
        '---Returns: Nothing
        Try
            'For Prevent Blank Folder Category in Vers 5.4
            If comCalsification.Text = Nothing Then
                ' The message text comes from key 29 of objGlobalKeys, with each ### marker
                ' replaced by a carriage return to break the lines.
                System.Windows.Forms.MessageBox.Show(objGlobalKeys.GetKey(29, EVVENIXLanguage.[Nothing]).Replace("###", vbCr),
                                                     "Contact Page",
                                                     MessageBoxButtons.OK,
                                                     MessageBoxIcon.Exclamation)
            Else
                Dim DataObject As OutlookContacts = New OutlookContacts
                Dim dlg As OutlookDB = New OutlookDB
                ' getFieldsText fills DataObject from the controls before either database call
                ' runs.
                getFieldsText(DataObject)
                If strEditCase = "Edit" Then
                    OutlookDB.UpdateContact(intContactID, DataObject)
                Else
                    OutlookDB.Add(DataObject)
                    ' Only a new contact clears the form; in edit mode the fields keep showing the
                    ' values just saved.
                    ClearFields() 'Clear Fields 23-04-13
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("22:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns two formats when first and last names are present, and one entry otherwise. Returns
    ''' Nothing when an exception is caught.
    ''' </summary>
    Public Function getDisplayName() As String()
        '---Purpose: Fill display name combobox with different formats 
        '             Given the first, middle and last names
        '---Returns: An array containing all name options
        Try
            Dim myCombo(1) As String
            ' With Ann, Marie and Lee this gives "Ann Marie Lee" and "Lee, Ann Marie".
            If txtFirst.Text.Trim.Length > 0 And txtMiddle.Text.Trim.Length > 0 And txtLast.Text.Trim.Length > 0 Then
                ReDim myCombo(1)
                myCombo(0) = txtFirst.Text.Trim & " " & txtMiddle.Text.Trim & " " & txtLast.Text.Trim
                myCombo(1) = txtLast.Text.Trim & ", " & txtFirst.Text.Trim & " " & txtMiddle.Text.Trim
            ElseIf txtFirst.Text.Trim.Length > 0 And txtLast.Text.Trim.Length > 0 And txtMiddle.Text.Trim.Length = 0 Then
                ReDim myCombo(1)
                ' With Ann and Lee and no middle name this gives "Ann Lee" and "Lee, Ann".
                myCombo(0) = txtFirst.Text.Trim & " " & txtLast.Text.Trim
                myCombo(1) = txtLast.Text.Trim.Trim & ", " & txtFirst.Text.Trim
            Else
                ' Any other mix yields one entry of the names present, joined by spaces. A first
                ' name alone gives "Ann".
                ReDim myCombo(0)
                ' When all three boxes are empty, the array holds one empty string.
                myCombo(0) = (txtFirst.Text.Trim & " " & txtMiddle.Text.Trim & " " & txtLast.Text.Trim).Trim
            End If
            Return myCombo
        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" & ex.Message)
            Return Nothing
        End Try
    End Function

    Public Function IsValidEamil(ByVal strEmail As String) As Boolean
        '---Purpose: Determine if the email address is formatted correctly
        '---Parameters: Email address to be verified
        '---Returns: Result of verification test
        Try
            Return Regex.IsMatch(strEmail, "^\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$")
        Catch ex As Exception
            objEx.DoMyExceptionEvent("24:" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ArrayList.Remove drops only the first element equal to objElement, so later duplicates stay,
    ''' and no match leaves the contents unchanged. The result is cast to String(), so any objType
    ''' other than String makes the cast throw; the exception is then reported and Nothing is
    ''' returned.
    ''' </summary>
    Public Function RemoveElementFromArray(ByVal objArray As System.Array, ByVal objElement As Object, ByVal objType As Type) As String()
        '---Purpose: Remove a specific element from an array
        '---Parameters: Array to be filtered
        '               Object to be removed
        '               Type of object to be removed
        '---Returns: Array without the removed element
        Try
            Dim lst As ArrayList = New ArrayList(objArray)
            lst.Remove(objElement)
            Return CType(lst.ToArray(objType), String())
        Catch ex As Exception
            objEx.DoMyExceptionEvent("25:" & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The three combo boxes have their item lists cleared, not just their text. SaveContact checks
    ''' comCalsification.Text before it will save.
    ''' </summary>
    Public Sub ClearFields()
        '---Purpose: Set default values for controls in form
        '---Returns: Nothing
        Try
            txtAllName.Text = ""
            txtFirst.Text = ""
            txtMiddle.Text = ""
            txtLast.Text = ""
            txtCompany.Text = ""
            txtJob.Text = ""
            txtEmailAddress.Text = ""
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

#Region "Ribbon Editor Code Demo"
    'Here we have Object Editor Class Which Manipulate Richtextbox Text
    'class_Editor.vb file will be used to Reflect Changes into Text Box
    'There are two Main Function  ReflectChangesOnDocument And ReflectSelectedTextToEditor
    'class_Editor.vb will be Used These two Method Behalf of Richtextbox
    'class_Editor.vb Class Hold All information And Method to change in Textbox
    'Before Calling ReflectChangesOnDocument FunctionVariablesDefaultValues() Method from class_Editor.vb 
    'Must be called because the this method Reset All Controls To Change Properties
    Private Sub ReflectChangesOnDocument()
        ' Pushes objEditor's state to the ribbon controls. Then, only when the selection has a
        ' single font (SelectionFont is Nothing for a mixed-font selection), it applies style,
        ' offset, colors, case change and font to the selection in rtbNotes.
        Try
            'When Editor(TextBox) Gets A Focus
            ddlFont.Text = objEditor.ComplexFontName
            ddlTextFormatFont.Text = objEditor.ComplexFontName
            ddlFontSize.Text = objEditor.ComplexFontSize
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize
            btnBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine
            btnFontColor.SelectedColor = objEditor.FontColor
            btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
            If rtbNotes.SelectionFont Is Nothing = False Then
                ' Only this font's family is used later; size and style are rebuilt from objEditor
                ' in the final SelectionFont assignment.
                Dim FontstyleName As Font = New Font(objEditor.ComplexFontName, objEditor.ComplexFontSize, FontStyle.Regular)
                Dim FontstyleStyle As FontStyle
                'Set The Complex Font Based On Related UI Controls Selection
                '----------Start----------
                If objEditor.ComplexBold Then
                    ' Bold assigns rather than ORs, which works because FontstyleStyle starts at
                    ' Regular (zero) and this is the first flag. The later flags are ORed in, so
                    ' bold plus underline gives Bold Or Underline.
                    FontstyleStyle = FontStyle.Bold
                End If
                If objEditor.ComplexItalic Then
                    FontstyleStyle = FontstyleStyle Or FontStyle.Italic
                End If
                If objEditor.StrikeThrough Then
                    FontstyleStyle = FontstyleStyle Or FontStyle.Strikeout
                End If
                If objEditor.ComplexUnderLine Then
                    FontstyleStyle = FontstyleStyle Or FontStyle.Underline
                End If
                'Set The Complex Font Style Plus Based On Related UI Controls Selection
                '----------End-------------
                'SubScript And SupperScript Setting
                '-- - Implementation Depends Upon The Text Editor Support
                If objEditor.SubScript Then
                    ' A char offset of -10 marks subscript and 3 marks superscript.
                    ' ReflectSelectedTextToEditor reads these same two values back, so both places
                    ' must use the same numbers.
                    rtbNotes.SelectionCharOffset = -10
                ElseIf objEditor.SupperScript Then
                    rtbNotes.SelectionCharOffset = 3
                Else
                    rtbNotes.SelectionCharOffset = 0
                End If
                'ForeColor and Highlight Color
                If objEditor.isFontColor Then
                    ' The color is applied only when isFontColor is set; otherwise the selection
                    ' keeps its own colors.
                    rtbNotes.SelectionColor = objEditor.FontColor
                End If
                If objEditor.isHighlightColor Then
                    rtbNotes.SelectionBackColor = objEditor.HighlightColor
                End If
                'ParaGraph Settings Based On Related Radio Button Selection
                '------------------Start------------------
                If objEditor.Lower Then
                    ' At most one case change runs, chosen in the order lower, upper, capitalize,
                    ' toggle. Each one replaces the selected text with objEditor's converted
                    ' string.
                    rtbNotes.SelectedText = (objEditor.ToLower(rtbNotes.SelectedText))
                ElseIf objEditor.Upper Then
                    rtbNotes.SelectedText = (objEditor.ToUpper(rtbNotes.SelectedText))
                ElseIf objEditor.CapitalizeEachWord Then
                    rtbNotes.SelectedText = (objEditor.ToCapitalize(rtbNotes.SelectedText))
                ElseIf objEditor.Toogle Then
                    rtbNotes.SelectedText = objEditor.ToToogle(rtbNotes.SelectedText)
                End If
                'ParaGraph Settings Based On Related Radio Button Selection
                '------------------End------------------
                rtbNotes.SelectionFont = New Font(FontstyleName.FontFamily, objEditor.ComplexFontSize, FontstyleStyle)
                ' Resets objEditor once the selection has been updated. This runs only in this
                ' branch, so a mixed-font selection leaves objEditor's values as they were.
                objEditor.FunctionVariablesDefaultValues()
            End If
            ' Focus goes back to the notes box, so typing can continue after a ribbon click.
            rtbNotes.Focus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("27:" & ex.Message)
        End Try
    End Sub

    'When Document Gets A Selected Text
    Private Sub ReflectSelectedTextToEditor()
        Dim i As Integer
        Dim FontSize As Integer = 11
        Dim regexMatch As Match
        Dim StartingPoint As Integer
        Dim nextLine As Integer
        Try
            ' The selection's font is read into objEditor only when the selection has a single
            ' font; a mixed selection keeps objEditor's earlier values, and those then drive the
            ' ribbon below.
            If rtbNotes.SelectionFont Is Nothing = False Then
                FontSize = rtbNotes.SelectionFont.Size
                objEditor.ComplexFontName = rtbNotes.SelectionFont.Name
                objEditor.ComplexFontSize = rtbNotes.SelectionFont.Size
                objEditor.ComplexBold = rtbNotes.SelectionFont.Bold
                objEditor.ComplexItalic = rtbNotes.SelectionFont.Italic
                objEditor.ComplexUnderLine = rtbNotes.SelectionFont.Underline
                objEditor.StrikeThrough = rtbNotes.SelectionFont.Strikeout
                ' These are the offsets that ReflectChangesOnDocument writes; any other offset
                ' clears both flags.
                objEditor.SubScript = (If(rtbNotes.SelectionCharOffset = -10, True, False))
                objEditor.SupperScript = (If(rtbNotes.SelectionCharOffset = 3, True, False))
                objEditor.FontColor = rtbNotes.SelectionColor
                objEditor.HighlightColor = rtbNotes.SelectionBackColor
            End If
            'After Reset The Paragraph Flags
            objEditor.Lower = False
            objEditor.Upper = False
            objEditor.Toogle = False
            objEditor.CapitalizeEachWord = False
            'When Editor Text SelectionStart Increase OR Decrease
            ddlFont.Text = objEditor.ComplexFontName.ToString
            ddlTextFormatFont.Text = objEditor.ComplexFontName.ToString
            ddlFontSize.Text = objEditor.ComplexFontSize.ToString
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize.ToString
            btnBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine
            btnFontColor.SelectedColor = objEditor.FontColor
            'Custom Colors Place in Ribbon
            '-----------------Start-------------
            If Not (objEditor.HighlightColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 220, 0))) Then
                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
            End If
            '-----------------End------------- 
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
            If rtbNotes.SelectionBullet Then

            End If

            '-------------Get Start And End offset For Current Line(Row)
            i = rtbNotes.GetFirstCharIndexOfCurrentLine()
            ' Gets the line number of the caret's line, then the first index of the next line; a
            ' negative result means the caret is on the last line.
            StartingPoint = rtbNotes.GetLineFromCharIndex(i)
            nextLine = rtbNotes.GetFirstCharIndexFromLine(StartingPoint + 1)
            'For Last Line Content Pattern Check
            If nextLine < 0 Then
                ' The pattern matches a digit 1-9, any character and a space, or two digits, any
                ' character, a space and a word. Because the dot is unescaped, both "3. " and "3)
                ' " match. Only the caret's line is searched, to the end of the text.
                regexMatch = Regex.Match(rtbNotes.Text.Substring(i), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            Else
                ' The length nextLine - i includes the line's trailing line break.
                regexMatch = Regex.Match(rtbNotes.Text.Substring(i, nextLine - i), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            End If
            If regexMatch.Length > 0 Then
            Else
            End If
            rtbNotes.Focus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("28:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecks the three alignment buttons, then flips btn, so passing one of those three always
    ''' leaves it checked. Any object that is not a KryptonCheckButton makes the CType throw, and
    ''' the exception is reported.
    ''' </summary>
    Private Sub CheckAlignButton(btn As Object)
        Try
            btnTextFormatAlignLeft.Checked = False
            btnTextFormatAlignRight.Checked = False
            btnTextFormatAlignCenter.Checked = False
            CType(btn, KryptonCheckButton).Checked = Not CType(btn, KryptonCheckButton).Checked
        Catch ex As Exception
            objEx.DoMyExceptionEvent("29:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Find with no start index searches the whole text and selects the first match, so each pass
    ''' replaces the earliest remaining match. With ReplaceAll False, only that first match changes.
    ''' </summary>
    Public Sub ReplaceAll(ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceAll As Boolean, ByVal MatchCase As Boolean, ByVal WholeWord As Boolean, Optional ByVal bolShowMessage As Boolean = True)
        Dim i As Integer
        Dim rbmsg As Boolean = True
        Dim ex1 As Exception
        Try
            ' Clearing the selection length first lets the SelectionLength check after Find tell
            ' whether anything matched.
            rtbNotes.SelectionLength = 0
            If ReplaceAll = False Then
                If MatchCase Then
                    If WholeWord Then
                        rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord)
                    Else
                        rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase)
                    End If
                Else
                    If WholeWord Then
                        rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord)
                    Else
                        rtbNotes.Find(FindText)
                    End If
                End If
                If rtbNotes.SelectionLength <> 0 Then
                    rtbNotes.SelectedText = ReplaceText
                End If
            ElseIf ReplaceAll = rbmsg Then
                ' The loop bound is taken once, when the loop starts, so it runs at most
                ' TextLength + 1 passes and stops early when Find selects nothing. Replacing "a"
                ' with "b" in "aaa" takes three finds and stops on the fourth.
                For i = 0 To rtbNotes.TextLength
                    If MatchCase Then
                        If WholeWord Then
                            rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord)
                        Else
                            rtbNotes.Find(FindText, RichTextBoxFinds.MatchCase)
                        End If
                    Else
                        If WholeWord Then
                            rtbNotes.Find(FindText, RichTextBoxFinds.WholeWord)
                        Else
                            ' A failure of this plain Find is kept in ex1 and does not end the
                            ' loop; the SelectionLength check then decides whether to go on.
                            Try
                                rtbNotes.Find(FindText)
                            Catch ex As Exception
                                ex1 = ex
                            End Try
                        End If
                    End If
                    If Not rtbNotes.SelectionLength = 0 Then
                        rtbNotes.SelectedText = ReplaceText
                    Else
                        Exit For
                    End If
                Next i
            Else
                Exit Sub
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("30:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Public Method Group For Sub Down Multiline To Singleline"
    ''' <summary>
    ''' Replaces each carriage return with character 182 plus "~", then turns each "~" back into a
    ''' carriage return, leaving character 182 in front of each break. Any "~" already in the notes
    ''' also becomes a carriage return in the second pass.
    ''' </summary>
    Private Sub AddPargtaphmark()
        Try
            ReplaceAll(vbCr,
            System.Convert.ToChar(182).ToString & "~",
                            True, False, False, False)
            ReplaceAll("~", vbCr, True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("31:" & ex.Message)
        End Try
    End Sub

    Private Sub RemovePargtaphmark()
        Try
            ' Deletes each character 182, removing the marks that AddPargtaphmark inserted and
            ' keeping the line breaks.
            ReplaceAll(System.Convert.ToChar(182).ToString, "", True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("32:" & ex.Message)
        End Try
    End Sub
#End Region


#Region "Contect Menu Steup For Email Address Add"
    ''' <summary>
    ''' Copies the chosen menu item's caption onto btnEmailAddress; the three handlers differ only
    ''' in which item they read.
    ''' </summary>
    Private Sub ToolStripcmsEmailAddress1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripcmsEmailAddress1.Click
        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress1.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("33:" & ex.Message)
        End Try
    End Sub

    Private Sub ToolStripcmsEmailAddress2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripcmsEmailAddress2.Click
        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress2.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("34:" & ex.Message)
        End Try
    End Sub

    Private Sub ToolStripcmsEmailAddress3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripcmsEmailAddress3.Click
        Try
            btnEmailAddress.Text = ToolStripcmsEmailAddress3.Text
        Catch ex As Exception
            objEx.DoMyExceptionEvent("35:" & ex.Message)
        End Try
    End Sub

    Private Sub txtEmailAddress_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtEmailAddress.LostFocus
        '----------Start----------
        Try
            ' Addresses reach the list when the email box loses focus.
            AddEmailAddress()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("36:" & ex.Message)
        End Try
        '----------End----------
    End Sub

    Private Sub AddEmailAddress()
        '---Purpose: Add email addresses to the email list
        Try
            Dim blnSaveRecord As Boolean = False
            ' An empty box adds nothing. A valid address is accepted at once; an invalid one is
            ' accepted only when the user answers Yes to the warning from key 30.
            If txtEmailAddress.Text <> Nothing Then
                If IsValidEamil(txtEmailAddress.Text) = True Then
                    blnSaveRecord = True
                Else
                    If Windows.Forms.MessageBox.Show(objGlobalKeys.GetKey(30, EVVENIXLanguage.[Nothing]).Replace("###", vbCr),
                                                     "Email Contacts",
                                                     MessageBoxButtons.YesNo,
                                                     MessageBoxIcon.Exclamation) = DialogResult.Yes Then blnSaveRecord = True
                End If
            End If
            If blnSaveRecord = True Then
                ' The first address in an empty list becomes the default. Later ones go through
                ' the non-default path of AddEmailsList, unless already listed.
                If lstEmails.Items.Count = 0 Then
                    AddEmailsList(txtEmailAddress.Text, True)
                Else
                    Dim blnListed As Boolean = False
                    For Each objListed As ListViewItem In lstEmails.Items
                        If objListed.Text.Replace(" (Default E-Mail)", "") = txtEmailAddress.Text Then blnListed = True
                    Next
                    If Not blnListed Then AddEmailsList(txtEmailAddress.Text, False)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("37:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A default entry gets a bold font and the " (Default E-Mail)" suffix, and its index goes into
    ''' intDefaultEmailIndex. SetFieldsText and AddEmailAddress strip that suffix to recover the
    ''' address. If more than one item is added as default, intDefaultEmailIndex holds the last
    ''' one's index.
    ''' </summary>
    Public Sub AddEmailsList(ByVal strEmail As String, ByVal bolDefaultValue As Boolean)
        '----------Start----------
        Try
            Dim objCustomFont As Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point)
            Dim objElement As ListViewItem
            If bolDefaultValue = True Then
                objElement = lstEmails.Items.Add(strEmail)
                lstEmails.Items.Item(objElement.Index).Font = objCustomFont
                lstEmails.Items.Item(objElement.Index).Text = lstEmails.Items.Item(objElement.Index).Text & " (Default E-Mail)"
                intDefaultEmailIndex = objElement.Index
            Else
                ' With False, the address is added as a new item without the default suffix.
                objElement = lstEmails.Items.Add(strEmail)
                lstEmails.Items.Item(objElement.Index).Text = strEmail
            End If
            lstEmails.Columns(0).Width = 350
            lstEmails.Items.Item(objElement.Index).StateImageIndex = 0
            ' Item 0 is selected after each addition, not the item just added.
            lstEmails.Items.Item(0).Selected = True
        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try
        '----------End----------
    End Sub

    Private Sub btnAddressBook_Click(sender As System.Object, e As System.EventArgs) Handles btnAddressBook.Click
        '----------Start----------
        Try
            ' Shows the default frmAddressBook instance without blocking this form, so repeated
            ' clicks reuse that same instance.
            My.Forms.frmAddressBook.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("39:" & ex.Message)
        End Try
        '----------End----------
    End Sub

    Private Sub btnGeneral_Click(sender As System.Object, e As System.EventArgs) Handles btnGeneral.Click
        '----------Start----------
        'GROUP FIELD HEADER MESSAGE AND KRYTON PANEL FIELD HEADER
        Try
            ' The message header group is shown and docked to fill, and the detail group is
            ' hidden; btnDetail_Click does the reverse.
            grpFieldsHeaderMessage.Visible = True
            grpFieldsHeaderMessageDetail.Visible = False
            grpFieldsHeaderMessage.Dock = DockStyle.Fill
        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)
        End Try
        '----------End----------
    End Sub

    Private Sub btnDetail_Click(sender As System.Object, e As System.EventArgs) Handles btnDetail.Click
        '----------Start----------
        'GROUP FIELD HEADER DETAIL AND KRYTON PANEL FIELD HEADER
        Try
            ' Hides the message header group and fills the space with the detail group.
            grpFieldsHeaderMessage.Visible = False
            grpFieldsHeaderMessageDetail.Visible = True
            grpFieldsHeaderMessageDetail.Dock = DockStyle.Fill
        Catch ex As Exception
            objEx.DoMyExceptionEvent("41:" & ex.Message)
        End Try
        '----------End----------
    End Sub

#End Region

#Region "Font Group Code"
    Private Sub btnBold_Click(sender As System.Object, e As System.EventArgs) Handles btnBold.Click
        Try
            ' Each font button stores its checked state in objEditor and applies it through
            ' ReflectChangesOnDocument, which rebuilds the whole style from objEditor, not only
            ' the changed flag.
            objEditor.ComplexBold = btnBold.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub

    Private Sub btnUnderLine_Click(sender As System.Object, e As System.EventArgs) Handles btnUnderLine.Click
        Try
            ' Underline follows the same path as bold: store the flag, then rebuild the
            ' selection's style.
            objEditor.ComplexUnderLine = btnUnderLine.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try
    End Sub

    Private Sub btnItalic_Click(sender As System.Object, e As System.EventArgs) Handles btnItalic.Click
        Try
            ' Italic follows the same path as bold: store the flag, then rebuild the selection's
            ' style.
            objEditor.ComplexItalic = btnItalic.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("44:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatAlignRight_Click(sender As System.Object, e As System.EventArgs) Handles btnTextFormatAlignRight.Click
        Try
            ' Right alignment is set first. If the click left the button unchecked, the text
            ' returns to left alignment and the left button is checked instead, so one alignment
            ' button stays checked; clicking an already checked Right button therefore gives left
            ' alignment.
            rtbNotes.SelectionAlignment = HorizontalAlignment.Right
            If btnTextFormatAlignRight.Checked Then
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
