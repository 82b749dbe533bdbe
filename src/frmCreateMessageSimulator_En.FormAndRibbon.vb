Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmCreateMessageSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'TO HANDEL THE EXCEPTIONS
    Dim objEx As UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Holds pending formatting. Each handler sets a value and its is* flag before calling
    ''' ReflectChangesOnDocument.
    ''' </summary>
    Private objEditor As clsSimFont
    Dim strmsgTextColor As String

    ''' <summary>
    ''' The state is set to New until the designer has run, and only then replaced by the caller's
    ''' value. An Update message is filled and shown from here, before Load runs.
    ''' </summary>
    Public Sub New(MessageState As eMessageState)
        objEx = New UnhandledExceptionRegister.cls_Exception()
        TempMessageState = eMessageState.[New]
        objEditor = New clsSimFont(Nothing, Nothing)
        strmsgTextColor = "Black"
        InitializeComponent()
        TempMessageState = MessageState
        If TempMessageState = eMessageState.Update Then
            FillMessage()
            Me.Show()
        End If
    End Sub

    Private Sub frmCreateMessageSimulator_En_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only Update messages ask before closing. New and other messages close without a prompt
        ' or a save.
        If TempMessageState = eMessageState.Update Then
            Dim result As MsgBoxResult = MsgBox("Do you want to save?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm")
            If result = MsgBoxResult.Yes Then
                ' Body and subject are saved as plain text, so formatting in the rich text box is
                ' not stored; only strmsgTextColor goes with them.
                Dim strBody, strSubject As String
                Dim strTo As String = txtTo.Text
                ' The shared folder ID is changed to 8 before the update, so anything reading
                ' mdlVariables.intFolderID afterwards sees 8 as well.
                mdlVariables.intFolderID = 8
                strBody = rtbMessageBody.Text
                strSubject = txtSubject.Text
                OutlookDB.UpdateMessage(mdlVariables.intMessageID, strTo, strAttachment, mdlVariables.intFolderID, strBody, strSubject, False, strmsgTextColor)
            ElseIf result = MsgBoxResult.No Then
                ' On No, the close is cancelled and the form is disposed directly, leaving the
                ' stored message unchanged.
                e.Cancel = True
                Dispose()
                Return
            End If
        End If
    End Sub

    Private Sub frmCreateMessageSimulator_En_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mdlVariables.intFollowUp = 1
            tabCtrlMainMenu.SelectedIndex = 1
            SetSizeOfMe()
            ' Paste starts disabled when the clipboard holds no text; tmrClipboard is declared
            ' alongside for clipboard checks.
            If My.Computer.Clipboard.GetText() = "" Then
                btnPaste.Enabled = False
                btnTextFormatClipboardPaste.Enabled = False
            End If
            ' Update messages were already filled in the constructor, so only states other than
            ' New and Update are filled here, which avoids loading twice.
            If TempMessageState = eMessageState.[New] Then
                rtbMessageBody.Text = ""
            ElseIf TempMessageState <> eMessageState.Update Then
                FillMessage()
            End If
            ' The header height is set after the fields are filled, so it holds at 100 whatever
            ' the filled content does.
            grpFieldsHeaderMessage.Height = 100
        Catch ex As Exception
            ' The number before the message tells which handler failed: 1 for Load up to 5 for the
            ' instructions panel.
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub tabCtrlMainMenu_Selected(sender As Object, e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            Dim navigator As ComponentFactory.Krypton.Docking.KryptonDockableNavigator = CType(sender, ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            ' The File tab stretches the navigator to the form height less 40 to show the
            ' backstage panels. Every other tab shrinks it back to the 116-pixel ribbon.
            If navigator.SelectedPage.Name = "tabFile" Then
                navigator.Height = Me.Height - 40
                ' Opening File clears the other menu buttons and always starts on the Info panel.
                btnClose.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                btnInfo_Click(sender, e)
            Else
                navigator.Height = 116
            End If
            navigator.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Dim ucInfo As UserControlInfo_SubForm
        Dim ctrl As Control
        Dim i As Integer
        Try
            ' If the button ends up unchecked, it is forced back on, so the active panel's button
            ' is never left unchecked. Otherwise the other two panel buttons are cleared.
            If btnInfo.Checked Then
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnInfo.Checked = True
            End If
            ucInfo = New UserControlInfo_SubForm()
            ' The control at index 0 of tlpMainPage is kept. Everything after it is removed before
            ' the new panel is added, so only one panel shows at a time.
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucInfo)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim ucPrint As UserControlPrint_SubForm_En
        Dim ctrl As Control
        Dim i As Integer
        Try
            If btnPrint.Checked Then
                btnInfo.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnPrint.Checked = True
            End If
            ' A new Print panel is built on each click, so the disabled state below has to be set
            ' again each time.
            ucPrint = New UserControlPrint_SubForm_En()
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucPrint)
            ' Both print actions are disabled once the panel is added, so this window never offers
            ' printing.
            ucPrint.btnUserControlPrint.Enabled = False
            ucPrint.btnUserControlPrintOption.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    Private Sub btnOfficeAccount_Click(sender As Object, e As EventArgs) Handles btnOfficeAccount.Click
        Dim ucInstructions As UserControlInstructions_SubForm_En
        Dim ctrl As Control
        Dim i As Integer
        Try
            If btnOfficeAccount.Checked Then
                btnInfo.Checked = False
                btnPrint.Checked = False
            Else
                ' Same rule as the Info and Print buttons: clicking the active button keeps it
                ' checked, and checking it clears the other two.
                btnOfficeAccount.Checked = True
            End If
            ucInstructions = New UserControlInstructions_SubForm_En()
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucInstructions)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes objEditor's formatting to both toolbar sets. When the selection has a single
    ''' font, it also applies that formatting to the selected text. Called after a toolbar
    ''' button has updated objEditor.
    ''' </summary>
    Private Sub ReflectChangesOnDocument()
        Dim newFontStyle As FontStyle
        Try
            ddlFont.Text = objEditor.ComplexFontName
            ddlTextFormatFont.Text = objEditor.ComplexFontName
            ddlFontSize.Text = objEditor.ComplexFontSize
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize
            btnBold.Checked = objEditor.ComplexBold
            btnTextFormatBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnTextFormatItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine
            btnTextFormatUnderLine.Checked = objEditor.ComplexUnderLine
            btnFontColor.SelectedColor = objEditor.FontColor
            btnTextFormatFontColor.SelectedColor = objEditor.FontColor
            btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
            btnTextFormatTextHighlightColor.SelectedColor = objEditor.HighlightColor
            ' RichTextBox returns Nothing for SelectionFont when the selection mixes fonts. In
            ' that case only the toolbars are updated and the text keeps its formatting.
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                If objEditor.ComplexBold = True Then
                    ' Plain assignment works only because Bold is tested first, while
                    ' newFontStyle is still Regular (0). The later flags must keep combining
                    ' with Or.
                    newFontStyle = FontStyle.Bold
                End If
                If objEditor.ComplexItalic = True Then
                    newFontStyle = newFontStyle Or FontStyle.Italic
                End If
                If objEditor.StrikeThrough = True Then
                    newFontStyle = newFontStyle Or FontStyle.Strikeout
                End If
                If objEditor.ComplexUnderLine = True Then
                    newFontStyle = newFontStyle Or FontStyle.Underline
                End If

                If objEditor.SubScript = True Then
                    ' Subscript is tested first, so it wins when both flags are set.
                    ' ReflectSelectedTextToEditor compares against these same values, -10 and
                    ' 3.
                    Me.rtbMessageBody.SelectionCharOffset = -10
                ElseIf objEditor.SupperScript = True Then
                    Me.rtbMessageBody.SelectionCharOffset = 3
                Else
                    Me.rtbMessageBody.SelectionCharOffset = 0
                End If


                ' Colours are written only when their flag is set. Refreshing the colour
                ' buttons alone therefore does not recolour the text.
                If objEditor.isFontColor = True Then
                    Me.rtbMessageBody.SelectionColor = objEditor.FontColor
                End If

                If objEditor.isHighlightColor = True Then
                    Me.rtbMessageBody.SelectionBackColor = objEditor.HighlightColor
                End If

                ' Only one case change applies per call, checked in this order: lower, upper,
                ' capitalize, toggle.
                If objEditor.Lower = True Then
                    rtbMessageBody.SelectedText = objEditor.ToLower(rtbMessageBody.SelectedText)
                ElseIf objEditor.Upper = True Then
                    rtbMessageBody.SelectedText = objEditor.ToUpper(rtbMessageBody.SelectedText)
                ElseIf objEditor.CapitalizeEachWord = True Then
                    rtbMessageBody.SelectedText = objEditor.ToCapitalize(rtbMessageBody.SelectedText)
                ElseIf objEditor.Toogle = True Then
                    rtbMessageBody.SelectedText = objEditor.ToToogle(rtbMessageBody.SelectedText)
                End If

                objEditor.SetSelectionFont(rtbMessageBody, newFontStyle)

                ' Runs last, so every editor value above has been used before it is called.
                Me.objEditor.FunctionVariablesDefaultValues()
            End If
            ' Focus returns to the editor so typing can continue after a toolbar click.
            rtbMessageBody.Focus()
        Catch ex As Exception
            ' Each method reports errors with its own numeric prefix, so the number identifies
            ' which method failed. Errors are reported, not rethrown.
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFont_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFont.Leave
        Dim blnFound As Boolean
        Try
            blnFound = False

            ' The match is case-insensitive against the installed families, so "arial" matches
            ' "Arial".
            For Each FontFamily As FontFamily In FontFamily.Families
                If (FontFamily.Name.ToLower = ddlFont.Text.ToLower()) Then
                    blnFound = True
                    Exit For
                End If
            Next
            ' If the user answers No, the name is not stored, but the flag is still set, so the
            ' current font name is applied again.
            If blnFound = False Then

                Dim ms As DialogResult = MessageBox.Show("The font '" & ddlFont.Text & "' is not available on your system. Do You want to use it any way?", "Microsoft", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
                If ms = Windows.Forms.DialogResult.Yes Then
                    objEditor.ComplexFontName = ddlFont.Text
                End If
            End If
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("46:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFont.SelectedIndexChanged
        Try
            objEditor.ComplexFontName = ddlFont.Text
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlTextFormatFont_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFont.Leave
        Dim blnFound As Boolean
        Try
            blnFound = False

            For Each FontFamily As FontFamily In FontFamily.Families
                If (FontFamily.Name.ToLower = ddlTextFormatFont.Text.ToLower()) Then
                    blnFound = True
                    Exit For
                End If
            Next

            If blnFound = False Then

                Dim ms As DialogResult = MessageBox.Show("The font '" & ddlTextFormatFont.Text & "' is not available on your system. Do You want to use it any way?", "Microsoft", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
                If ms = Windows.Forms.DialogResult.Yes Then
                    objEditor.ComplexFontName = ddlTextFormatFont.Text
                End If
            End If
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlTextFormatFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFont.SelectedIndexChanged
        Try
            objEditor.ComplexFontName = ddlTextFormatFont.Text
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("49:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFontSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFontSize.Leave
        Try
            Try
                Dim LastNum As Integer = objEditor.ComplexFontSize

                ' The text is compared to numbers by late conversion, so non-numeric input throws
                ' and lands in the "not a valid number" message. Only sizes from 1 to 1638 are
                ' applied.
                If ddlFontSize.Text > 0 And ddlFontSize.Text < 1639 Then

                    objEditor.ComplexFontSize = CInt(ddlFontSize.Text)
                Else
                    MessageBox.Show("The number must be between 1 and 1638", "Microsoft", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            Catch ex As Exception
                MessageBox.Show("This is not a valid number", "Microsoft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                ' This runs even when the input was rejected, so the previous size is applied
                ' again and the document stays consistent.
                objEditor.isComplexFontSize = True
                ReflectChangesOnDocument()
            End Try
        Catch ex As Exception
            objEx.DoMyExceptionEvent("50:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFontSize.SelectedIndexChanged
        Try
            objEditor.ComplexFontSize = CInt(ddlFontSize.Text)
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("51:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlTextFormatFontSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFontSize.Leave
        Try
            Try
                Dim LastNum As Integer = objEditor.ComplexFontSize

                If ddlTextFormatFontSize.Text > 0 And ddlTextFormatFontSize.Text < 1639 Then

                    objEditor.ComplexFontSize = CInt(ddlTextFormatFontSize.Text)
                Else
                    MessageBox.Show("The number must be between 1 and 1638", "Microsoft", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            Catch ex As Exception
                MessageBox.Show("This is not a valid number", "Microsoft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                objEditor.isComplexFontSize = True
                ReflectChangesOnDocument()
            End Try
        Catch ex As Exception
            objEx.DoMyExceptionEvent("52:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlTextFormatFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFontSize.SelectedIndexChanged
        Try
            objEditor.ComplexFontSize = CInt(ddlTextFormatFontSize.Text)
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" & ex.Message)
        End Try
    End Sub

    Private Sub btnSymbolsHorizontalLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSymbolsHorizontalLine.Click
        Try
            Dim bmp As New Bitmap(My.Resources.HorizontalLine)
            ' The line is put on the clipboard and pasted as a bitmap, which replaces whatever the
            ' clipboard held.
            Clipboard.SetDataObject(bmp)
            Dim format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            rtbMessageBody.Paste(format)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("54:" & ex.Message)
        End Try
    End Sub

    Private Sub btnPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicture.Click
        Try
            Dim fileBrowse As New OpenFileDialog
            fileBrowse.AddExtension = True
            fileBrowse.Filter = "Image Files(*.bmp,*.jpg,*.gif,*.png)|*.bmp;*.jpg;*.gif;*.png"
            If fileBrowse.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The file's image is copied and released at once, so the file is not kept
                ' locked; the copy stays with the clipboard for later pastes.
                Dim imgFile As Image = Image.FromFile(fileBrowse.FileName)
                Dim img As Image = New Bitmap(imgFile)
                imgFile.Dispose()
                ' The picture reaches the body through the clipboard, overwriting its previous
                ' contents.
                Clipboard.SetImage(img)
                rtbMessageBody.Paste()
            End If
            fileBrowse.Dispose()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("55:" & ex.Message)
        End Try
    End Sub

    Private Sub btnAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click
        Try
            frmAddressBook.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" & ex.Message)
        End Try
    End Sub

    Private Sub btnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEmail.Click
        Try
            Dim strTo, strSubject, strBody As String
            Dim intImportance As Integer
            strTo = txtTo.Text
            ' The importance sent is always 6.
            intImportance = 6
            ' Only the plain text of the body is sent. Of the formatting, only the colour name in
            ' strmsgTextColor travels with the message.
            strBody = rtbMessageBody.Text
            strSubject = txtSubject.Text
            Select Case TempMessageState
                Case eMessageState.New
                    ' A new message goes through ForwardMsg with -1 in place of a source message
                    ' id.
                    OutlookDB.ForwardMsg(-1, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                    ' The message list is refreshed only when the folder with tag 6 is the one
                    ' shown.
                    If frmOutLookMainSimulator_En.treeViewMailFolders.SelectedNode IsNot Nothing Then
                        If frmOutLookMainSimulator_En.treeViewMailFolders.SelectedNode.Tag = 6 Then
                            frmOutLookMainSimulator_En.FillMessages(6, 0)
                        End If
                    End If
                Case eMessageState.Reply
                    ' Reply, forward and update pass the id of the message being answered or
                    ' edited.
                    OutlookDB.ReplayMsg(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                Case eMessageState.Forwared
                    OutlookDB.ForwardMsg(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                Case eMessageState.Update
                    OutlookDB.UpdateMessage(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                    ' An update disposes the form and returns, skipping the toolbar rebuild and
                    ' Close.
                    Me.Dispose()
                    Exit Sub
            End Select
            frmOutLookMainSimulator_En.CreateToolsCalendarEmailsButtons()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try
    End Sub

    Private Sub btnEmbedAttachFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmbedAttachFile.Click
        Try
            Dim oIco As Icon
            Dim sSrc As String
            Dim aTmp() As String
            Dim lvwItems As ListViewItem

            Dim fileBrowse As New OpenFileDialog
            fileBrowse.Title = "This Dialog is to open specifc file"

            fileBrowse.Filter = "All files|*.*"

            Dim fileResult As DialogResult = fileBrowse.ShowDialog()
            If fileResult = Windows.Forms.DialogResult.OK Then
                ' The path with the Windows separators the program's own paths use (Mono's dialog gives "/").
                Dim strFile As String = fileBrowse.FileName.Replace("/", "\")
                strAttachment = strAttachment & strFile & ";"

                ' The list shows the part after the last "\" only, and the icon cache is keyed by
                ' that name. A second file with the same name reuses the first icon.
                aTmp = strFile.Split("\")
                sSrc = aTmp(aTmp.Length - 1)

                lvwItems = lstViewAttach.Items.Add(sSrc)
                lvwItems.ImageIndex = 0

                oIco = Shell32.GetIcon(sSrc)
                If Not imgListIcons.Images.ContainsKey(sSrc) Then
                    imgListIcons.Images.Add(sSrc, oIco)
                End If

            End If
            If lstViewAttach.Items.Count = 0 Then
                lblAttachments.Visible = False
                lstViewAttach.Visible = False
                ' The header collapses to 100 when there are no attachments and grows to show the
                ' attachment row otherwise.
                grpFieldsHeaderMessage.Height = 100
            Else
                lblAttachments.Visible = True
                lstViewAttach.Visible = True
                grpFieldsHeaderMessage.Height = 127
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" & ex.Message)
        End Try
    End Sub

    Private Sub btnAttache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttache.Click
        Try
            btnEmbedAttachFile_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTo.Click
        Try
            ' The shared recipient values are cleared before the dialog, so a cancelled or empty
            ' pick appends nothing.
            strMessageTo = Nothing
            strMessageCC = Nothing
            strMessageBCC = Nothing
            FrmTo.ShowDialog()
            Dim arr() As String
            ' Picked entries are appended to whatever is already typed, each followed by ";". For
            ' example, "a;b" adds "a;b;".
            If strMessageTo <> Nothing Then
                arr = strMessageTo.Split(";")
                For Each str As String In arr
                    txtTo.Text &= str & ";"
                Next
            End If
            If strMessageCC <> Nothing Then
                Dim arrCC() As String
                arrCC = strMessageCC.Split(";")
                For Each str As String In arrCC
                    txtCc.Text &= str & ";"
                Next
            End If

            FrmTo.Dispose()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("60:" & ex.Message)
        End Try
    End Sub

    Private Sub btnCc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCc.Click
        Try
            ' Cc opens the same dialog as To; the dialog fills both To and Cc.
            btnTo_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("61:" & ex.Message)
        End Try
    End Sub

    Private Sub lstViewAttach_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstViewAttach.KeyDown
        Try
            If e.KeyData = Keys.Delete Then
                Dim List As ListViewItem
                For Each List In lstViewAttach.SelectedItems
                    ' Remove the full paths of the deleted attachment.
                    Dim strRemaining As String = ""
                    ' Of the stored paths ending in "\" plus the item's file name, only the one at
                    ' the item's position among same-named items is dropped.
                    ' Empty pieces are skipped, and each kept path still ends with ";".
                    Dim intSkip As Integer = 1
                    For intIdx As Integer = 0 To List.Index - 1
                        If lstViewAttach.Items(intIdx).Text = List.Text Then intSkip += 1
                    Next
                    Dim intSeen As Integer = 0
                    For Each strPath As String In strAttachment.Split(";"c)
                        If strPath <> "" AndAlso strPath.EndsWith("\" & List.Text) Then
                            intSeen += 1
                            If intSeen = intSkip Then Continue For
                        End If
                        If strPath <> "" Then
                            strRemaining &= strPath & ";"
                        End If
                    Next
                    strAttachment = strRemaining
                    lstViewAttach.Items.Remove(List)
                Next

                If lstViewAttach.Items.Count = 0 Then
                    lblAttachments.Visible = False
                    lstViewAttach.Visible = False
                    grpFieldsHeaderMessage.Height = 100
                Else
                    lblAttachments.Visible = True
                    lstViewAttach.Visible = True
                    grpFieldsHeaderMessage.Height = 125
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("62:" & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("63:" & ex.Message)
        End Try
    End Sub

    Private Sub btnGrowFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrowFont.Click
        Try
            ' The size moves by one point with no range check, unlike the Leave handlers.
            objEditor.ComplexFontSize += 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("64:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatGrowFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatGrowFont.Click
        Try
            btnGrowFont_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("65:" & ex.Message)
        End Try
    End Sub

    Private Sub btnShrinkFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShrinkFont.Click
        Try
            ' A size of 1 is not shrunk further.
            If objEditor.ComplexFontSize > 1 Then objEditor.ComplexFontSize -= 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("66:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatShrinkFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatShrinkFont.Click
        Try
            btnShrinkFont_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("67:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumbering.Click
        Try


            If btnNumbering.Checked Then
                ' Numbering and bullets are kept exclusive, both in the box and on the Bullets
                ' button.
                rtbMessageBody.SelectionBullet = False
                btnBullets.Checked = False
                ' The selection becomes an RTF block in the chosen font, indented on both sides,
                ' with "1." before the first line and "\par N. " before each later one. For
                ' example, the lines "a", "b" and "c" become "1.\ a\par 2. b\par 3. c\par }". The
                ' block replaces the selection through SelectedRtf.
                Dim strRTFNumbering As String = "{\rtf1\ansi\deff0\deftab720{\fonttbl{\f0\fswiss MS Sans Serif;}{\f1\froman\fcharset2 Symbol;}" & _
                                                "{\f2\fnil\fprq2\fcharset2 Wingdings;}{\f3\froman\fprq2 " & _
                                                 clsSimFont.EscapeRtf(ddlFont.Text) & ";}}" & vbCrLf & _
                                                "{\colortbl\red0\green0\blue0;}" & vbCrLf & _
                                                "\deflang1033\pard\ltrpar\li1500\ri1500\plain\f3\fs24 1.\ "
                ' CrLf is folded to Lf first, so either line ending splits into exactly one piece
                ' per line.
                Dim strSelectedText As String = clsSimFont.EscapeRtf(rtbMessageBody.SelectedText).Replace(vbCrLf, vbLf)
                Dim strSelections() As String = Split(strSelectedText, vbLf)


                ' Split always returns at least one element, so an empty selection still yields a
                ' single "1." line.
                Dim strFinal As String = strRTFNumbering & strSelections(0)


                For PL As Integer = 1 To strSelections.Length - 1
                    strFinal &= ("\par @%@. ").Replace("@%@", (PL + 1).ToString) & strSelections(PL)
                Next

                strFinal = strFinal.Substring(0, strFinal.Length)

                strFinal &= "\par }"

                rtbMessageBody.SelectedRtf = strFinal
                rtbMessageBody.Focus()
            Else

                If rtbMessageBody.SelectedText.Length > 0 Then
                    ' Removing numbering strips every one- or two-digit prefix such as "3. " or
                    ' "12. " at the start of each line of the selection. The text is written back as plain text.
                    rtbMessageBody.SelectedText = System.Text.RegularExpressions.Regex.Replace(rtbMessageBody.SelectedText, "(?m)^(?:[1-9]|[1-9][0-9])\. ", "")
                End If
            End If
            ReflectSelectedTextToEditor()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatNumbering.Click
        Try
            btnNumbering_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" & ex.Message)
        End Try
    End Sub

    Private Sub btnClearFormating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFormating.Click
        Try
            ' SelectionFont is Nothing when the selection mixes fonts; in that case nothing is
            ' cleared.
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                objEditor.DefualtValues()
                ReflectChangesOnDocument()

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatParagraphMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatParagraphMark.Click
        Try
            ' The button state decides the action: checked adds paragraph marks, unchecked removes
            ' them.
            If btnTextFormatParagraphMark.Checked = True Then
                AddPargtaphmark()
            Else
                RemovePargtaphmark()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" & ex.Message)
        End Try
    End Sub

    Private Sub cmsHomeTagsFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsHomeTagsFollowUp.Click
        Try
            ' Items are tested by position 0 to 5 and 9; any other item changes nothing.
            If cmsHomeTagsFollowUp.Items(0).Selected = True Then

                intFollowUp = eFollowUp.Today

                ' For a new message only the follow-up choice is stored; an existing message also
                ' has its status updated in the main window.
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(1).Selected = True Then
                intFollowUp = eFollowUp.Tomorrow
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpTomorow, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(2).Selected = True Then
                intFollowUp = eFollowUp.ThisWeek
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpThisweek, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(3).Selected = True Then
                intFollowUp = eFollowUp.NextWeek
                If TempMessageState <> eMessageState.New Then
                    ' This Week and Next Week pass the same status code, 8.
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpThisweek, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(4).Selected = True Then
                intFollowUp = eFollowUp.NoDate
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(5).Selected = True Then
                intFollowUp = eFollowUp.Custom
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(9).Selected = True Then
                intFollowUp = eFollowUp.Assigned
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator_En.FollowUpStatus(eImageType.ImgHomeTagsFollowUpClear, 0)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("72:" & ex.Message)
        End Try
    End Sub

    Private Sub tmrClipboard_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClipboard.Tick
        Try
            ' This only ever disables buttons. Cut and Copy are enabled again in
            ' rtbMessageBody_SelectionChanged.
            If My.Computer.Clipboard.GetText() = "" And Not rtbMessageBody.Focused And rtbMessageBody.SelectedText = "" Then
                btnPaste.Enabled = False
                btnTextFormatClipboardPaste.Enabled = False

                btnCopy.Enabled = False
                btnTextFormatClipboardCopy.Enabled = False

                btnCut.Enabled = False
                btnTextFormatClipboardCut.Enabled = False

            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("73:" & ex.Message)
        End Try
    End Sub

    Private Sub rtbMessageBody_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMessageBody.MouseCaptureChanged


        Try
            If objEditor.CopyFormat = True Then
                ReflectChangesOnDocument()
                ReflectSelectedTextToEditor()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("74:" & ex.Message)
        End Try

    End Sub

    Private Sub rtbMessageBody_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMessageBody.SelectionChanged
        Try
            ' While CopyFormat is on, a selection change only applies formatting to the document
            ' and leaves the Cut and Copy states unchanged.
            If objEditor.CopyFormat = False Then
                ReflectSelectedTextToEditor()
                If rtbMessageBody.SelectionLength > 0 Then


                    btnCut.Enabled = True
                    btnCopy.Enabled = True
                Else
                    btnCut.Enabled = False
                    btnCopy.Enabled = False
                End If
            Else
                ReflectChangesOnDocument()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("75:" & ex.Message)
        End Try
    End Sub

    Private Sub SetSizeOfMe()
        Try
            ' This centres the form horizontally. With a screen width of 1366 and a form width of
            ' 800, x is 283.
            Dim x As Integer = (My.Computer.Screen.Bounds.Width - Me.Width) / 2
            Me.Location = New Point(x, 0)
            ' The height leaves room for frmExams plus a 30-pixel margin.
            Me.Height = (My.Computer.Screen.Bounds.Height - frmExams.Height) - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("76:" & ex.Message)
        End Try
    End Sub

    Private Sub btnReviewSpelling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReviewSpelling.Click
        If String.IsNullOrEmpty(rtbMessageBody.Text) Or rtbMessageBody.Text.Trim = "" Then
            MsgBox("There is no content to check.")
            Exit Sub
        End If
        SpellDicWord()
    End Sub

End Class
