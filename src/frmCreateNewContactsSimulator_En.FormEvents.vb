' Event handlers for a contact entry form, covering loading, showing, editing, saving and deleting
' one contact. When the form loads it reads the shared edit state. If strEditCase is "Edit", it
' fetches the contact whose ID is intContactID and fills the fields. As the user types, the name,
' company, job, email and phone fields are copied into labels on usrCntl2, and a full name is
' split into first, middle and last parts. The toolbar and backstage buttons save or delete the
' contact, or swap the panel shown in tlpMainPage. The shared variables strEditCase, intContactID,
' intFolderID and intGroupID must be set before the form opens, and they are reset to empty or
' zero when it closes or the contact is deleted.
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Partial Public Class frmCreateNewContactsSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents KryptonGallery1 As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Private WithEvents tabReview As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents ddlTextFormatFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents KryptonSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonSeparator

#Region "Create/Close SuboForm"
    ''' <summary>
    ''' Sets up the form each time it opens. The default message group fills its area while the
    ''' detail group stays hidden. In edit mode the stored contact is loaded and pushed into the
    ''' fields, and the fields' TextChanged handlers then mirror it into usrCntl2.
    ''' </summary>
    Private Sub CreateNewContactsSimulator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Set Default Message Panel
            grpFieldsHeaderMessage.Visible = True
            grpFieldsHeaderMessageDetail.Visible = False
            grpFieldsHeaderMessage.Dock = DockStyle.Fill

            dtpBirthDate.Text = ""
            dtpAnniversary.Text = ""
            ' Selecting a page raises tabCtrlMainMenu_Selected, which sizes the navigator and, for
            ' any page other than tabFile, docks usrCntl2 into PanelContactInfo.
            Me.tabCtrlMainMenu.SelectedIndex = 1
            'Set Size
            SetSizeOfMe()
            If strEditCase = "Edit" Then
                Dim objContact As New OutlookContacts
                ' Fills objContact with the stored contact for intContactID, so intContactID must
                ' already hold a saved contact's ID when strEditCase is "Edit".
                OutlookDB.GetContact(intContactID, objContact)
                SetFieldsText(objContact)
                ' Focus events do not fire while the form loads, so the LostFocus handler is
                ' called directly to build the display-name list from the loaded name.
                Call Me.txtAllName_LostFocus(sender, e)
            End If

        Catch ex As Exception
            ' Each handler passes its own number from 1 to 20 as a prefix, so a reported message
            ' shows which handler failed.
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared edit state so the next time this form opens it starts as a new contact.
    ''' This runs whichever way the form is closed.
    ''' </summary>
    Private Sub frmCreateNewContactsSimulator_En_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            'Clear Globel Variables
            strEditCase = ""
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, then clears the shared edit state again after Close returns.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
            'Clear Globel Variables
            strEditCase = ""
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Main Menu Tab Change"
    ''' <summary>
    ''' Resizes the ribbon navigator to suit the page the user picks. On tabFile the navigator grows
    ''' to the form height minus 40 (a 700-pixel form gives 660), the backstage buttons are
    ''' unchecked and the Info panel is shown. Any other page shrinks it back to 116 pixels and
    ''' hosts usrCntl2 in PanelContactInfo.
    ''' </summary>
    Private Sub tabCtrlMainMenu_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            Dim tabMainMe As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
            ' The sender is assigned to the navigator type without an explicit cast. A sender of
            ' any other type throws, and the Catch below reports it.
            tabMainMe = sender
            If tabMainMe.SelectedPage.Name = "tabFile" Then
                tabMainMe.Height = Me.Height - 40
                btnClose.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                ' Because btnInfo is not unchecked above, btnInfo_Click clears the other two
                ' buttons and loads the Info subform.
                btnInfo_Click(sender, e)
            Else
                tabMainMe.Height = 116
                usrCntl2.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                usrCntl2.Dock = DockStyle.Fill
                ' Adding usrCntl2 to PanelContactInfo also takes it out of any other container it
                ' was in.
                PanelContactInfo.Controls.Add(usrCntl2)
            End If
            tabMainMe.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Check Message Body"
    ''' <summary>
    ''' The formatting commands apply only to the notes box, so they are enabled only while it has
    ''' focus.
    ''' </summary>
    Private Sub rtbMessageBody_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbNotes.GotFocus
        Try
            Me.btnTextFormatAlignCenter.Enabled = True
            Me.btnTextFormatAlignJustify.Enabled = True
            Me.btnTextFormatAlignLeft.Enabled = True
            Me.btnTextFormatAlignRight.Enabled = True
            Me.btnTextFormatBullets.Enabled = True
            Me.btnTextFormatButtomBorder.Enabled = True
            Me.btnTextFormatClipboardCopy.Enabled = True
            Me.btnTextFormatClipboardCut.Enabled = True
            Me.btnTextFormatClipboardFormat.Enabled = True
            ' GetText returns an empty string when the clipboard holds no text, so Paste is
            ' enabled only when there is text to paste.
            If My.Computer.Clipboard.GetText <> "" Then
                Me.btnTextFormatClipboardPaste.Enabled = True
            End If
            Me.btnTextFormatEdit.Enabled = True
            Me.btnTextFormatMultiLevelList.Enabled = True
            Me.btnTextFormatNumbering.Enabled = True
            Me.btnTextFormatParagraphMark.Enabled = True
            Me.btnTextFormatPargraphSpace.Enabled = True
            Me.btnTextFormatShading.Enabled = True
            Me.btnTextFormatSort.Enabled = True
            Me.btnTextFormatSubscript.Enabled = True
            Me.btnTextFormatSuperscript.Enabled = True
            Me.btnDecreaseIndent.Enabled = True
            Me.btnIncreaseIndent.Enabled = True
            Me.btnRtlDirection.Enabled = True
            Me.btnLtrDirection.Enabled = True
            Me.btnTextHighlightColor.Enabled = True
            Me.btnReplace.Enabled = True
            Me.btnSelect.Enabled = True

            Me.galConTextFormatStyle.Enabled = True
            Me.btnFontColor.Enabled = True
            Me.btnBold.Enabled = True
            Me.btnItalic.Enabled = True
            Me.btnUnderLine.Enabled = True
            Me.btnStrikethrough.Enabled = True
            Me.ddlFont.Enabled = True
            Me.ddlFontSize.Enabled = True
            Me.btnGrowFont.Enabled = True
            Me.btnShrinkFont.Enabled = True
            Me.btnChangeChar.Enabled = True
            Me.btnClearFormating.Enabled = True
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns off the same formatting commands when the notes box loses focus.
    ''' </summary>
    Private Sub rtbMessageBody_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbNotes.LostFocus
        Try
            Me.btnTextFormatAlignCenter.Enabled = False
            Me.btnTextFormatAlignJustify.Enabled = False
            Me.btnTextFormatAlignLeft.Enabled = False
            Me.btnTextFormatAlignRight.Enabled = False
            Me.btnTextFormatBullets.Enabled = False
            Me.btnTextFormatButtomBorder.Enabled = False
            Me.btnTextFormatClipboardCopy.Enabled = False
            Me.btnTextFormatClipboardCut.Enabled = False
            Me.btnTextFormatClipboardFormat.Enabled = False
            ' Paste is disabled only when the clipboard is empty, so if text is still on the
            ' clipboard Paste stays enabled after focus leaves.
            If My.Computer.Clipboard.GetText = "" Then
                Me.btnTextFormatClipboardPaste.Enabled = False
            End If
            Me.btnTextFormatEdit.Enabled = False
            Me.btnTextFormatMultiLevelList.Enabled = False
            Me.btnTextFormatNumbering.Enabled = False
            Me.btnTextFormatParagraphMark.Enabled = False
            Me.btnTextFormatPargraphSpace.Enabled = False
            Me.btnTextFormatShading.Enabled = False
            Me.btnTextFormatSort.Enabled = False
            Me.btnTextFormatSubscript.Enabled = False
            Me.btnTextFormatSuperscript.Enabled = False
            Me.btnDecreaseIndent.Enabled = False
            Me.btnIncreaseIndent.Enabled = False
            Me.btnRtlDirection.Enabled = False
            Me.btnLtrDirection.Enabled = False
            Me.btnTextHighlightColor.Enabled = False
            Me.btnReplace.Enabled = False
            Me.btnSelect.Enabled = False

            Me.galConTextFormatStyle.Enabled = False
            Me.btnFontColor.Enabled = False
            Me.btnBold.Enabled = False
            Me.btnItalic.Enabled = False
            Me.btnUnderLine.Enabled = False
            Me.btnStrikethrough.Enabled = False
            Me.ddlFont.Enabled = False
            Me.ddlFontSize.Enabled = False
            Me.btnGrowFont.Enabled = False
            Me.btnShrinkFont.Enabled = False
            Me.btnChangeChar.Enabled = False
            Me.btnClearFormating.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Name Sycroization"
    ''' <summary>
    ''' Splits the full name on single spaces into first, middle and last name. One word fills only
    ''' the first name. "John Smith" gives first John and last Smith. "John Paul Smith" fills all
    ''' three. Clearing the box empties every name part and the display-name box. The trimmed full
    ''' name is always copied to the usrCntl2 header label.
    ''' </summary>
    Private Sub txtAllName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAllName.TextChanged
        Try
            If Me.txtAllName.Text.Trim.Length > 0 Then
                Dim StrTitle As String = Me.txtAllName.Text.Trim
                Dim strArry() As String = StrTitle.Split(" ")
                Dim strSplitText As String
                Dim HasTitle As Integer

                ' Split always returns at least one element, so strArry(0) exists here. When a
                ' title is filled in, the first word is passed to RemoveElementFromArray so it is
                ' not read as the first name.
                If Me.txtTitle.Text.Trim.Length > 0 Then strArry = RemoveElementFromArray(strArry, strArry(0), GetType(String))
                ' When a suffix is filled in, the last word is handled the same way. The length
                ' check stops an index of -1 if the title removal left the array empty.
                If Me.txtSubSequent.Text.Trim.Length > 0 AndAlso strArry.Length > 0 Then strArry = RemoveElementFromArray(strArry, strArry(strArry.Length - 1), GetType(String))

                If strArry.Length > 0 Then
                    If strArry.Length = 1 Then
                        Me.txtFirst.Text = strArry(0)
                        Me.txtMiddle.Text = ""
                        Me.txtLast.Text = ""
                    ElseIf strArry.Length = 2 Then
                        Me.txtFirst.Text = strArry(0)
                        Me.txtMiddle.Text = ""
                        Me.txtLast.Text = strArry(1)
                    ElseIf strArry.Length = 3 Then
                        Me.txtFirst.Text = strArry(0)
                        Me.txtMiddle.Text = strArry(1)
                        Me.txtLast.Text = strArry(2)
                    Else
                        ' Four or more words: the first is the first name, the last is the last
                        ' name, and every word between goes into the middle name. For "Mary Anne
                        ' Lee Smith" the middle name is "Anne Lee".
                        strSplitText = ""
                        For HasTitle = 1 To strArry.Length - 2
                            ' Two spaces in a row produce empty entries from Split, and these are
                            ' skipped so the middle name gets no extra spaces.
                            If strArry(HasTitle) <> "" Then strSplitText = strSplitText + strArry(HasTitle) + " "
                        Next
                        Me.txtFirst.Text = strArry(0)
                        ' Each word added in the loop ends with a space, and Trim removes the
                        ' final one.
                        Me.txtMiddle.Text = strSplitText.Trim
                        Me.txtLast.Text = strArry(strArry.Length - 1)
                    End If
                End If
            Else
                Me.txtFirst.Text = ""
                Me.txtMiddle.Text = ""
                Me.txtLast.Text = ""
                Me.txtTitle.Text = ""
                Me.txtSubSequent.Text = ""
                Me.comCalsification.Text = ""
            End If
            Me.usrCntl2.lblHome_Contacts_Details_Info1.Text = Me.txtAllName.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("7:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the display-name choices from getDisplayName when the full name loses focus, and
    ''' selects the first choice. The box is cleared if there are none. Load also calls this so an
    ''' edited contact shows its choices.
    ''' </summary>
    Private Sub txtAllName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAllName.LostFocus
        Try
            Dim strDisName() As String
            Dim intID As Integer

            Me.comCalsification.Items.Clear()
            strDisName = Me.getDisplayName
            For intID = 0 To strDisName.Length - 1
                Me.comCalsification.Items.Add(strDisName(intID))
            Next

            If Me.comCalsification.Items.Count > 0 Then
                ' Items holds Objects, and the first one is converted to String implicitly for
                ' Text.
                Me.comCalsification.Text = Me.comCalsification.Items(0)
            Else
                Me.comCalsification.Text = ""
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("8:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Company/ Job Title/ Email/ Phone Sycroization"
    ''' <summary>
    ''' Copies the trimmed company into the second usrCntl2 detail label. The job, email and phone
    ''' handlers below fill labels 3, 4 and 5 the same way.
    ''' </summary>
    Private Sub txtCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        Try
            usrCntl2.lblHome_Contacts_Details_Info2.Text = Me.txtCompany.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try
    End Sub
    Private Sub txtJob_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJob.TextChanged
        Try
            usrCntl2.lblHome_Contacts_Details_Info3.Text = Me.txtJob.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try
    End Sub
    Private Sub txtEmailAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAddress.TextChanged
        Try
            Me.usrCntl2.lblHome_Contacts_Details_Info4.Text = Me.txtEmailAddress.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub
    Private Sub txtWorkPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkPhone.TextChanged
        Try
            Me.usrCntl2.lblHome_Contacts_Details_Info5.Text = Me.txtWorkPhone.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("12:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Tool Buttions"
    ''' <summary>
    ''' Saves the contact, then closes the form. When it was opened through the new-entry path, it
    ''' also closes frmNewEntry and clears strEntryCase. It then sets the contact-list flags read by
    ''' the main form.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Try
            SaveContact()
            Me.Close()
            If strEntryCase = "NewContact" Then
                frmNewEntry.Close()
                strEntryCase = ""
            End If
            bolGetAllContact = True
            bolSetSearchContact = False

            'Refresh the original type based on current folder
            frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageTasks
            ' Selecting the tasks page first makes this a real change of page, so the main
            ' window's selection handling runs for the contacts page even if contacts was already
            ' showing.
            frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageContacts
        Catch ex As Exception
            objEx.DoMyExceptionEvent("13:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current contact, empties the fields and runs the General button handler, leaving
    ''' the form open for another entry. It then refreshes the main window's contact list the same
    ''' way as Save and Close.
    ''' </summary>
    Private Sub btnSaveAndNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAndNew.Click
        Try
            SaveContact()
            ClearFields()
            Call btnGeneral_Click(sender, e)
            bolGetAllContact = True
            bolSetSearchContact = False

            'Refresh the original type based on current folder
            frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageTasks
            frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageContacts
        Catch ex As Exception
            objEx.DoMyExceptionEvent("14:" & ex.Message)
        End Try
    End Sub

    Private Sub btnName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnName.Click
        Try
            ' Opens the name dialog modally on its default instance. This form waits until the
            ' dialog closes.
            frmCreateContactsName.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("15:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A contact ID of zero means nothing has been stored yet, so the form just closes. Otherwise
    ''' the user confirms with the message from key 38. On Yes, the record is deleted, the shared
    ''' state is reset, the form closes and the main contact list is refreshed. On No, nothing
    ''' changes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If intContactID = 0 Then
                Me.Close()
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(38, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    OutlookDB.DeleteData(intContactID)
                    'Clear Globel Variables
                    strEditCase = ""
                    intContactID = 0
                    intFolderID = 0
                    intGroupID = 0
                    Me.Close()

                    'Refresh the original type based on current folder
                    frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageTasks
                    frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageContacts
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the three backstage buttons checked. If btnInfo arrives unchecked it is
    ''' forced back to checked, otherwise the other two are unchecked. Every control in tlpMainPage
    ''' after index 0 is then removed and disposed, and a new Info subform is added. The control at
    ''' index 0 always stays.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            If btnInfo.Checked = True Then
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnInfo.Checked = True
            End If
            Dim objInfoUSER As New UserControlInfo_SubForm
            Dim objOldControl As Control
            Dim intId As Integer

            If tlpMainPage.Controls.Count > 1 Then
                For intId = 1 To tlpMainPage.Controls.Count - 1
                    objOldControl = New Control
                    objOldControl = tlpMainPage.Controls(intId)
                    tlpMainPage.Controls.Remove(objOldControl)
                    objOldControl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(objInfoUSER)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("17:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnInfo_Click but loads the print subform. Its print and print-options buttons
    ''' are disabled after it is added.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If btnPrint.Checked = True Then
                btnInfo.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnPrint.Checked = True
            End If
            Dim objInfoUSER As New UserControlPrint_SubForm_En
            Dim objOldControl As Control
            Dim intId As Integer

            If tlpMainPage.Controls.Count > 1 Then
                For intId = 1 To tlpMainPage.Controls.Count - 1
                    objOldControl = New Control
                    objOldControl = tlpMainPage.Controls(intId)
                    tlpMainPage.Controls.Remove(objOldControl)
                    objOldControl.Dispose()
                Next
            End If

            tlpMainPage.Controls.Add(objInfoUSER)
            objInfoUSER.btnUserControlPrint.Enabled = False
            objInfoUSER.btnUserControlPrintOption.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnInfo_Click but loads the instructions subform into tlpMainPage.
    ''' </summary>
    Private Sub btnOfficeAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfficeAccount.Click
        Try
            If btnOfficeAccount.Checked = True Then
                btnInfo.Checked = False
                btnPrint.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If
            Dim objInsUSER As New UserControlInstructions_SubForm_En
            Dim objOldControl As Control
            Dim intId As Integer

            If tlpMainPage.Controls.Count > 1 Then
                For intId = 1 To tlpMainPage.Controls.Count - 1
                    objOldControl = New Control
                    objOldControl = tlpMainPage.Controls(intId)
                    tlpMainPage.Controls.Remove(objOldControl)
                    objOldControl.Dispose()
                Next
            End If

            tlpMainPage.Controls.Add(objInsUSER)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("19:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Get Fields Text"
    ''' <summary>
    ''' Copies the form's fields into the contact object passed in. The Catch reports any failure,
    ''' so the object can be left partly filled.
    ''' </summary>
    Private Sub getFieldsText(ByRef objItem As OutlookContacts)
        Try
            Dim intCount As Integer
            Dim strDefaultEmailAddress As String
            Dim objDefaultEmail As OutlookEmails
            Dim objNormalEmail As OutlookEmails

            With objItem
                .FirstName = Me.txtFirst.Text
                .MiddleName = Me.txtMiddle.Text
                .LastName = Me.txtLast.Text
                .title = Me.txtTitle.Text
                .SubSequent = Me.txtSubSequent.Text
                .NickName = Me.txtNickName.Text

                .Company = Me.txtCompany.Text
                .JobTitle = Me.txtJob.Text

                ' Every list entry is appended to EmailAddress, and the entry whose Index equals
                ' intDefaultEmailIndex is marked as the default.
                For intCount = 0 To Me.lstEmails.Items.Count - 1
                    strDefaultEmailAddress = Me.lstEmails.Items(intCount).Text
                    If Me.lstEmails.Items(intCount).Index = intDefaultEmailIndex Then
                        strDefaultEmailAddress = strDefaultEmailAddress.Replace(" (Default E-Mail)", "")
                        objDefaultEmail = New OutlookEmails(strDefaultEmailAddress, True)
                        .EmailAddress.Add(objDefaultEmail)
                    Else
                        objNormalEmail = New OutlookEmails(strDefaultEmailAddress, False)
                        .EmailAddress.Add(objNormalEmail)
                    End If
                Next
                .notes = Me.rtbNotes.Text

                .HomeStreet = Me.txtAddress.Text
                .HomePhone = Me.txtHomePhone.Text
                .homeFax = Me.txtWorkFax.Text
                .HomeMobile = Me.txtMobile.Text
                .BusinessPhone = Me.txtWorkPhone.Text
                .BusinessWebPage = Me.txtEmailAddress.Text

                .HomeWebPage = Me.txtWebPage.Text
                .ShowWebPageAs = Me.txtShowingAs.Text
                .IM = Me.txtIM.Text
                .Spouse = Me.txtSpouse.Text
                ' A date is copied only when its picker's check box is ticked. Otherwise Birthday
                ' and Anniversary keep whatever value the object already had.
                If Me.dtpBirthDate.Checked = True Then
                    .Birthday = Me.dtpBirthDate.Value
                End If
                If Me.dtpAnniversary.Checked = True Then
                    .Anniversary = Me.dtpAnniversary.Value
                End If

                .Departmant = Me.txtBDept.Text
                .Office = Me.txtBOffice.Text
                .BusinessWebPage = Me.txtBWebPage.Text

                .JobDetail = Me.txtJobDetail.Text
                .ManagerName = Me.txtManager.Text
                .AssistantManagerName = Me.txtAssistantManager.Text
                .TitleDetail = Me.cobTitleDetail.Text
                .SubsequentDetail = Me.cobSubSequentDetail.Text

                ' A contact created through the new-entry path goes to the chosen target folder
                ' and group. Otherwise it keeps the folder and group from the shared edit state.
                If strEntryCase = "NewContact" Then
                    .FolderID = intNewToFolderID
                    .GroupID = intNewToGroupID
                Else
                    .FolderID = intFolderID
                    .GroupID = intGroupID
                End If
            End With
        Catch ex As Exception
            objEx.DoMyExceptionEvent("20:" & ex.Message)
        End Try
    End Sub


#End Region
End Class
