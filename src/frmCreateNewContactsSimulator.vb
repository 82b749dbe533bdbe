' Drives the contact editor form, which fills its fields from a stored contact when opened for
' editing and saves, deletes or closes it on request. Its shared variables strEditCase,
' intContactID, intFolderID and intGroupID decide the editing case and are cleared whenever the
' form closes. Typing in the full-name box splits the words into first, middle and last names.
' Typing in the company, job, e-mail and phone boxes copies the text into the preview control
' usrCntl2. Every handler catches its own exceptions and passes them to objEx with a numbered
' prefix, so a logged message points back to the handler that raised it.
Partial Public Class frmCreateNewContactsSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' WithEvents makes these controls available to Handles clauses, so their events can be bound
    ''' to handlers in this class.
    ''' </summary>
    Friend WithEvents lblJobDetail As System.Windows.Forms.Label
    Friend WithEvents lblBOffice As System.Windows.Forms.Label
    Friend WithEvents txtJobDetail As System.Windows.Forms.TextBox
    Friend WithEvents rtbNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents TimerEnabeld As System.Windows.Forms.Timer

    Private Sub CreateNewContactsSimulator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The header message group is shown filling the form and its detail group is hidden,
            ' so the form always opens in the same layout.
            grpFieldsHeaderMessage.Visible = True
            grpFieldsHeaderMessageDetail.Visible = False
            grpFieldsHeaderMessage.Dock = DockStyle.Fill
            dtpBirthDate.Text = ""
            dtpAnniversary.Text = ""
            tabCtrlMainMenu.SelectedIndex = 1


            SetSizeOfMe()
            ' In the edit case the contact is loaded by intContactID into a fresh object and
            ' copied into the fields. The display-name handler then runs by hand so the
            ' display-name combo is filled without the name box ever having had focus.
            If strEditCase = "Edit" Then
                Dim objContact As New OutlookContacts
                OutlookDB.GetContact(intContactID, objContact)
                SetFieldsText(objContact)
                txtAllName_LostFocus(sender, e)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
    Private Sub frmCreateNewContactsSimulator_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing the shared editing state means the form opens for a new contact next time
            ' unless the caller sets these values again.
            strEditCase = ""
            intContactID = Nothing
            intFolderID = Nothing
            intGroupID = Nothing
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' The same shared editing state is reset here as in the FormClosed handler.
            Me.Close()
            strEditCase = ""
            intContactID = Nothing
            intFolderID = Nothing
            intGroupID = Nothing
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try

    End Sub
    Private Sub tabCtrlMainMenu_Selected(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            ' The sender is cast to the dockable navigator so its height and selected page can be
            ' read through the base types.
            Dim tabControll As ComponentFactory.Krypton.Docking.KryptonDockableNavigator = CType(sender, ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            If CType(tabControll, ComponentFactory.Krypton.Navigator.KryptonNavigator).SelectedPage.Name = "tabFile" Then
                ' Selecting the file page stretches the navigator to the form height less 40 and
                ' unchecks all three side buttons. Calling btnInfo_Click then finds btnInfo
                ' unchecked, checks it and shows the info sub-form by default.
                CType(tabControll, Control).Height = Me.Height - 40
                btnClose.Checked = False
                btnPrint.Checked = False
                btnHelp.Checked = False
                btnInfo_Click(sender, e)
            Else
                ' Any other page shrinks the navigator back to a 116-pixel strip and docks the
                ' usrCntl2 preview into PanelContactInfo.
                CType(tabControll, Control).Height = 116

                usrCntl2.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                usrCntl2.Dock = DockStyle.Fill
                Me.PanelContactInfo.Controls.Add(usrCntl2)
            End If
            CType(tabControll, Control).Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns on every text-formatting control while the message body has focus. Paste is enabled
    ''' only when the clipboard holds non-empty text.
    ''' </summary>
    Private Sub rtbMessageBody_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            btnTextFormatAlignCenter.Enabled = True
            btnTextFormatAlignJustify.Enabled = True
            btnTextFormatAlignLeft.Enabled = True
            btnTextFormatAlignRight.Enabled = True
            btnTextFormatBullets.Enabled = True
            btnTextFormatButtomBorder.Enabled = True
            btnTextFormatClipboardCopy.Enabled = True
            btnTextFormatClipboardCut.Enabled = True
            btnTextFormatClipboardFormat.Enabled = True
            If My.Computer.Clipboard.GetText() <> "" Then
                btnTextFormatClipboardPaste.Enabled = True
            End If
            btnTextFormatEdit.Enabled = True
            btnTextFormatMultiLevelList.Enabled = True
            btnTextFormatNumbering.Enabled = True
            btnTextFormatParagraphMark.Enabled = True
            btnTextFormatPargraphSpace.Enabled = True
            btnTextFormatShading.Enabled = True
            btnTextFormatSort.Enabled = True
            btnTextFormatSubscript.Enabled = True
            btnTextFormatSuperscript.Enabled = True
            btnDecreaseIndent.Enabled = True
            btnIncreaseIndent.Enabled = True
            btnRtlDirection.Enabled = True
            btnLtrDirection.Enabled = True
            btnTextHighlightColor.Enabled = True
            btnReplace.Enabled = True
            btnSelect.Enabled = True
            galTextFormatStyle.Enabled = True
            btnFontColor.Enabled = True
            btnBold.Enabled = True
            btnItalic.Enabled = True
            btnUnderLine.Enabled = True
            btnStrikethrough.Enabled = True
            ddlFont.Enabled = True
            ddlFontSize.Enabled = True
            btnGrowFont.Enabled = True
            btnShrinkFont.Enabled = True
            btnChangeChar.Enabled = True
            btnClearFormating.Enabled = True
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the formatting controls back off when the body loses focus. Paste is disabled only
    ''' when the clipboard text is empty, so paste stays enabled while the clipboard holds text.
    ''' </summary>
    Private Sub rtbMessageBody_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            btnTextFormatAlignCenter.Enabled = False
            btnTextFormatAlignJustify.Enabled = False
            btnTextFormatAlignLeft.Enabled = False
            btnTextFormatAlignRight.Enabled = False
            btnTextFormatBullets.Enabled = False
            btnTextFormatButtomBorder.Enabled = False
            btnTextFormatClipboardCopy.Enabled = False
            btnTextFormatClipboardCut.Enabled = False
            btnTextFormatClipboardFormat.Enabled = False
            If My.Computer.Clipboard.GetText() = "" Then
                btnTextFormatClipboardPaste.Enabled = False
            End If
            btnTextFormatEdit.Enabled = False
            btnTextFormatMultiLevelList.Enabled = False
            btnTextFormatNumbering.Enabled = False
            btnTextFormatParagraphMark.Enabled = False
            btnTextFormatPargraphSpace.Enabled = False
            btnTextFormatShading.Enabled = False
            btnTextFormatSort.Enabled = False
            btnTextFormatSubscript.Enabled = False
            btnTextFormatSuperscript.Enabled = False
            btnDecreaseIndent.Enabled = False
            btnIncreaseIndent.Enabled = False
            btnRtlDirection.Enabled = False
            btnLtrDirection.Enabled = False
            btnTextHighlightColor.Enabled = False
            btnReplace.Enabled = False
            btnSelect.Enabled = False
            galTextFormatStyle.Enabled = False
            btnFontColor.Enabled = False
            btnBold.Enabled = False
            btnItalic.Enabled = False
            btnUnderLine.Enabled = False
            btnStrikethrough.Enabled = False
            ddlFont.Enabled = False
            ddlFontSize.Enabled = False
            btnGrowFont.Enabled = False
            btnShrinkFont.Enabled = False
            btnChangeChar.Enabled = False
            btnClearFormating.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub
    Private Sub txtAllName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAllName.TextChanged
        Try
            ' A non-empty name is split on single spaces, and the title and suffix words are taken
            ' off before the rest is sorted into first, middle and last names.
            If txtAllName.Text.Trim.Length > 0 Then
                Dim strValue As String
                Dim strNames As String()
                Dim strMiddleNames As String
                Dim intCount As Integer
                strValue = txtAllName.Text.Trim
                ' Because the split uses single spaces, two spaces in a row give an empty word.
                ' For example, "Ann  Lee" gives three parts: first "Ann", an empty middle and last
                ' "Lee".
                strNames = strValue.Split(" "c)
                ' text change funciton call because the txtlast.text and the txt.firstname have set with these code,
                'and it will appear when the lostfouced happen
                If txtTitle.Text.Trim.Length > 0 Then
                    ' When a title is entered, the first word is removed. For example, "Dr John
                    ' Smith" with title "Dr" leaves "John" and "Smith".
                    strNames = RemoveElementFromArray(strNames, strNames(0), GetType(String))

                End If
                ' When a suffix is entered, the last word is removed, and the length check keeps
                ' the index valid. For example, "John Smith Jr" with suffix "Jr" leaves "John" and
                ' "Smith".
                If txtSubSequent.Text.Trim.Length > 0 AndAlso strNames.Length > 0 Then
                    strNames = RemoveElementFromArray(strNames, strNames(strNames.Length - 1), GetType(String))
                End If

                If strNames.Length > 0 Then
                    If strNames.Length = 1 Then
                        ' Only the first name is set here, and the middle and last boxes are
                        ' emptied.
                        txtFirst.Text = strNames(0)
                        txtMiddle.Text = ""
                        txtLast.Text = ""
                    ElseIf strNames.Length = 2 Then
                        ' The middle name box is emptied for two words.
                        txtFirst.Text = strNames(0)
                        txtMiddle.Text = ""
                        txtLast.Text = strNames(1)
                    ElseIf strNames.Length = 3 Then
                        txtFirst.Text = strNames(0)
                        txtMiddle.Text = strNames(1)
                        txtLast.Text = strNames(2)
                    Else
                        ' With four or more words, every word between the first and last goes into
                        ' the middle name, so "Ann Marie Jo Lee" gives first
                        ' "Ann", middle "Marie Jo" and last "Lee".
                        strMiddleNames = ""
                        For intCount = 1 To strNames.Length - 2

                            ' Empty words from repeated spaces are skipped here, so they never add
                            ' extra spaces inside the middle name.
                            If strNames(intCount) <> "" Then strMiddleNames = strMiddleNames & strNames(intCount) & " "

                        Next

                        txtFirst.Text = strNames(0)
                        txtMiddle.Text = strMiddleNames.Trim
                        txtLast.Text = strNames(strNames.Length - 1)
                    End If
                End If
            Else
                ' Clearing the full name also clears the split name parts, the title, the suffix
                ' and the display-name text, so no old values are left behind.
                txtFirst.Text = ""
                txtMiddle.Text = ""
                txtLast.Text = ""
                txtTitle.Text = ""
                txtSubSequent.Text = ""

                comCalsification.Text = ""
            End If
            ' The trimmed full name is mirrored into the preview's first label on every change,
            ' including when the box is empty.
            usrCntl2.lblHome_Contacts_Details_Info1.Text = txtAllName.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("7:" & ex.Message)
        End Try
    End Sub
    Private Sub txtAllName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAllName.LostFocus
        Try
            ' The display-name choices are rebuilt from scratch each time, so old entries never
            ' pile up. The first choice becomes the current text, or the text is emptied when
            ' getDisplayName returns nothing.
            comCalsification.Items.Clear()
            Dim strDisplayName As String() = getDisplayName()
            Dim intCount As Integer
            For intCount = 0 To strDisplayName.Length - 1
                comCalsification.Items.Add(strDisplayName(intCount))
            Next
            If comCalsification.Items.Count > 0 Then
                comCalsification.Text = CStr(comCalsification.Items(0))
            Else
                comCalsification.Text = ""
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("8:" & ex.Message)
        End Try
    End Sub
    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        Try
            ' Mirrors the trimmed company into the preview's second label as the user types.
            usrCntl2.lblHome_Contacts_Details_Info2.Text = txtCompany.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try
    End Sub
    Private Sub txtJob_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJob.TextChanged
        Try
            ' Mirrors the trimmed job title into the preview's third label.
            usrCntl2.lblHome_Contacts_Details_Info3.Text = txtJob.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try
    End Sub
    Private Sub txtEmailAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailAddress.TextChanged

        Try
            ' Mirrors the trimmed e-mail address into the preview's fourth label.
            usrCntl2.lblHome_Contacts_Details_Info4.Text = txtEmailAddress.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub
    Private Sub txtWorkPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkPhone.TextChanged
        Try
            ' Mirrors the trimmed work phone into the preview's fifth label.
            usrCntl2.lblHome_Contacts_Details_Info5.Text = txtWorkPhone.Text.Trim
        Catch ex As Exception
            objEx.DoMyExceptionEvent("12:" & ex.Message)
        End Try
    End Sub
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Try
            SaveContact()
            Me.Close()
            ' These flags are set before the main form's page changes, so the contacts page
            ' reloads the full list instead of search results.
            bolGetAllContact = True
            bolSetSearchContact = False
            ' Moving to the tasks page first means the contacts page is selected anew, not left as
            ' it was, so its selection logic runs again.
            frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageTasks
            frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageContacts
        Catch ex As Exception
            objEx.DoMyExceptionEvent("13:" & ex.Message)
        End Try

    End Sub
    Private Sub btnSaveAndNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndNew.Click
        Try
            SaveContact()

            ' After saving, the fields are cleared and the general page is shown, so the same open
            ' form can take the next contact.
            ClearFields()
            btnGeneral_Click(sender, e)

            bolGetAllContact = True
            bolSetSearchContact = False
            ' The same tasks-then-contacts page switch makes the main form reload its contact
            ' list.
            frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageTasks
            frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageContacts
        Catch ex As Exception
            objEx.DoMyExceptionEvent("14:" & ex.Message)
        End Try

    End Sub
    Private Sub btnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnName.Click
        Try
            frmCreateContactsName.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("15:" & ex.Message)
        End Try

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' A contact ID still at its default value means the contact was never stored, so there
            ' is nothing to delete and the form just closes.
            If intContactID = Nothing Then
                Me.Close()
                Return
            End If
            ' Deleting happens only after the user confirms with Yes in a message box, whose text
            ' comes from language key 38.
            If EVVENIXMessage.Show(objGlobalKeys.GetKey(38, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False) = System.Windows.Forms.DialogResult.Yes Then
                OutlookDB.DeleteData(intContactID)
                ' The shared state is cleared before closing, so the FormClosed handler and later
                ' openings start in the new-contact case.
                strEditCase = ""
                intContactID = Nothing
                intFolderID = Nothing
                intGroupID = Nothing
                Me.Close()


                ' Switching pages makes the main form reload its contacts, so the deleted contact
                ' no longer shows.
                frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageTasks
                frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageContacts
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try

    End Sub
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            ' Clicking an already checked Info button unchecks Print and Help. When Info was
            ' unchecked, it only checks itself.
            If btnInfo.Checked = True Then
                btnPrint.Checked = False
                btnHelp.Checked = False
            Else
                btnInfo.Checked = True
            End If
            Dim UserControl As New UserControlInfo_SubForm()
            ' Children of the main page panel from index 1 onward are removed and disposed before
            ' the new sub-form is added. The child at index 0 is never touched by this loop.
            If tlpMainPage.Controls.Count > 1 Then
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    Dim objRemoveControl As New Control
                    objRemoveControl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(objRemoveControl)
                    objRemoveControl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UserControl)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("17:" & ex.Message)
        End Try

    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The check handling follows the same pattern as Info: a checked button unchecks the
            ' others, while an unchecked one only checks itself.
            If btnPrint.Checked = True Then
                btnInfo.Checked = False

                btnHelp.Checked = False
            Else
                btnPrint.Checked = True

            End If
            Dim UserControl As New UserControlPrint_SubForm()
            If tlpMainPage.Controls.Count > 1 Then
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    Dim objRemoveControl As New Control
                    objRemoveControl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(objRemoveControl)
                    objRemoveControl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UserControl)
            ' The print sub-form's print and print-option buttons are disabled right after it is
            ' added, so it shows only.
            UserControl.btnUserControlPrint.Enabled = False
            UserControl.btnUserControlPrintOption.Enabled = False

        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" & ex.Message)
        End Try

    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Help uses the same check handling and panel swap as Info and Print, and loads the
            ' instructions sub-form.
            If btnHelp.Checked = True Then
                btnInfo.Checked = False
                btnPrint.Checked = False
            Else
                btnHelp.Checked = True
            End If
            Dim UserControl As New UserControlInstructions_SubForm()
            If tlpMainPage.Controls.Count > 1 Then
                For i As Integer = 1 To tlpMainPage.Controls.Count - 1
                    Dim objRemoveControl As New Control
                    objRemoveControl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(objRemoveControl)
                    objRemoveControl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(UserControl)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("19:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Copies every field's value into the given contact object. E-mails are appended to the
    ''' object's existing EmailAddress list, so the caller should pass an object whose list does not
    ''' already hold these entries.
    ''' </summary>
    Private Sub getFieldsText(ByRef objItem As OutlookContacts)
        Try
            With objItem
                .FirstName = txtFirst.Text
                .MiddleName = txtMiddle.Text
                .LastName = txtLast.Text
                .title = txtTitle.Text
                .SubSequent = txtSubSequent.Text

                .NickName = txtNickName.Text

                .Company = txtCompany.Text
                .JobTitle = txtJob.Text
                Dim intCount As Integer
                For intCount = 0 To lstEmails.Items.Count - 1
                    Dim strEmail As String = lstEmails.Items(intCount).Text
                    If lstEmails.Items(intCount).Index = intDefaultEmailIndex Then
                        strEmail = strEmail.Replace(" (Default E-Mail)", "")
                        Dim objOutLookEmails As New OutlookEmails(strEmail, True)
                        .EmailAddress.Add(objOutLookEmails)
                    Else
                        Dim objOutLookEmails As New OutlookEmails(strEmail, False)
                        .EmailAddress.Add(objOutLookEmails)
                    End If
                Next

                .notes = rtbNotes.Text

                .HomeStreet = txtAddress.Text
                .HomePhone = txtHomePhone.Text
                .homeFax = txtWorkFax.Text
                .HomeMobile = txtMobile.Text
                .BusinessPhone = txtWorkPhone.Text
                .BusinessWebPage = txtEmailAddress.Text
                .HomeWebPage = txtWebPage.Text
                .ShowWebPageAs = txtShowingAs.Text
                .IM = txtIM.Text
                .Spouse = txtSpouse.Text
                ' A date is copied only when its picker is checked. Otherwise the object's
                ' Birthday or Anniversary keeps whatever value it already held.
                If dtpBirthDate.Checked = True Then
                    .Birthday = dtpBirthDate.Value
                End If
                If dtpAnniversary.Checked = True Then
                    .Anniversary = dtpAnniversary.Value
                End If
                .Departmant = txtBDept.Text
                .Office = txtBOffice.Text
                .BusinessWebPage = txtBWebPage.Text
                .JobDetail = txtJobDetail.Text
                .ManagerName = txtManager.Text
                .AssistantManagerName = txtAssistantManager.Text
                .TitleDetail = cobTitleDetail.Text
                .SubsequentDetail = cobSubSequentDetail.Text

                ' Folder and group come from the shared state set for this editing session, not
                ' from any field on the form.
                .FolderID = intFolderID
                .GroupID = intGroupID
            End With

        Catch ex As Exception
            objEx.DoMyExceptionEvent("20:" & ex.Message)
        End Try

    End Sub
End Class
