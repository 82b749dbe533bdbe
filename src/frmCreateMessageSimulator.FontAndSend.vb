' Handles the formatting, attachment, recipient and send controls of the message-composing form.
' Most formatting handlers write a value and its matching is-flag into the shared objEditor and
' then call ReflectChangesOnDocument, and the paired Home and Text Format controls run the same
' logic. Attachments are held twice, as a semicolon-terminated path string in strAttachment and as
' file-name items in lstViewAttach, and deleting one relies on both being in the same order.
' Sending reads the To, subject and body text plus strAttachment and strmsgTextColor and passes
' them to the OutlookDB call that TempMessageState selects. Each non-empty handler catches its own
' exceptions and reports them through objEx with a distinct numeric prefix.
Imports TAGITCommonDB

Partial Public Class frmCreateMessageSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'TO HANDEL THE EXCEPTIONS
    Dim objEx As UnhandledExceptionRegister.cls_Exception

    ''' <summary>
    ''' Full attachment paths, each followed by ";", e.g. "C:\a\x.txt;D:\y.doc;". Paths are appended
    ''' in the order items enter lstViewAttach, and btnSendEmail_Click sends the string unchanged.
    ''' </summary>
    Dim strAttachment As String

    ' a variable to get the message state
    Dim TempMessageState As eMessageState
    ''' <summary>
    ''' Holds the pending formatting: a value plus an is-flag per property, which
    ''' ReflectChangesOnDocument then applies.
    ''' </summary>
    Private objEditor As clsSimFont
    ''' <summary>
    ''' Colour name sent with the message; it stays unset until a font colour is picked.
    ''' </summary>
    Dim strmsgTextColor As String

    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents grpFieldsHeaderMessage As System.Windows.Forms.GroupBox
    Friend WithEvents txtCc As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblAttachments As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lstViewAttach As System.Windows.Forms.ListView
    Friend WithEvents rtbMessageBody As System.Windows.Forms.RichTextBox
    Private WithEvents ddlFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ddlFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents btnBullets As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnNumbering As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnFontColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton

    ''' <summary>
    ''' Picking a highlight colour applies it at once, because the value and its flag are set before
    ''' the document is refreshed.
    ''' </summary>
    Private Sub btnTextFormatTextHighlightColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnTextFormatTextHighlightColor.SelectedColorChanged
        Try
            objEditor.HighlightColor = btnTextFormatTextHighlightColor.SelectedColor
            objEditor.isHighlightColor = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("41:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs for a click and, through the SelectedColorChanged handler, for a new pick from the
    ''' colour menu. Color.Empty compares equal to Nothing, so an empty colour is applied to the
    ''' editor but does not overwrite the recorded name.
    ''' </summary>
    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontColor.Click
        Try
            objEditor.FontColor = btnFontColor.SelectedColor
            objEditor.isFontColor = True

            If objEditor.FontColor <> Nothing Then

                ' Both the Home and the Text Format colour handlers record the name sent with the
                ' message.
                strmsgTextColor = objEditor.FontColor.Name
            End If
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Delegates to the click handler, so a colour picked from the menu takes effect without a
    ''' second click.
    ''' </summary>
    Private Sub btnFontColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnFontColor.SelectedColorChanged
        Try
            btnFontColor_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatFontColor.Click
        Try
            objEditor.FontColor = btnTextFormatFontColor.SelectedColor
            objEditor.isFontColor = True
            If objEditor.FontColor <> Nothing Then
                strmsgTextColor = objEditor.FontColor.Name
            End If
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("44:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatFontColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnTextFormatFontColor.SelectedColorChanged
        Try
            btnTextFormatFontColor_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("45:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the font box after the user types a name. The typed name is compared
    ''' case-insensitively against every installed family; e.g. "arial" matches "Arial".
    ''' </summary>
    Private Sub ddlFont_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFont.Leave
        Dim blnFound As Boolean
        Try
            blnFound = False

            For Each FontFamily As FontFamily In FontFamily.Families
                If (FontFamily.Name.ToLower = ddlFont.Text.ToLower()) Then
                    blnFound = True
                    Exit For
                End If
            Next
            ' Only an unlisted name accepted with Yes is written to ComplexFontName here; a listed
            ' name is not written by this handler, and after No the previous name stays. The flag
            ' is raised and the document refreshed in every case.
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
    ''' <summary>
    ''' Picking from the list stores the name without the installed-font check that the Leave
    ''' handler makes.
    ''' </summary>
    Private Sub ddlFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFont.SelectedIndexChanged
        Try
            objEditor.ComplexFontName = ddlFont.Text
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same check and prompt as ddlFont_Leave, for the Text Format font box.
    ''' </summary>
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
    ''' <summary>
    ''' The outer Try reports errors through objEx; the inner one turns bad input into a user
    ''' message.
    ''' </summary>
    Private Sub ddlFontSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFontSize.Leave
        Try
            Try
                Dim LastNum As Integer = objEditor.ComplexFontSize

                ' The text is converted to a number for both comparisons, so text that is not
                ' numeric throws and reaches the "not a valid number" message. Only 1 to 1638 is
                ' stored; e.g. "0" or "2000" shows the range warning and keeps the previous size.
                If ddlFontSize.Text > 0 And ddlFontSize.Text < 1639 Then

                    objEditor.ComplexFontSize = CInt(ddlFontSize.Text.ToString)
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
            objEx.DoMyExceptionEvent("50:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' CInt gives no range check here; non-numeric text raises an exception that goes to objEx
    ''' instead of a user message.
    ''' </summary>
    Private Sub ddlFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFontSize.SelectedIndexChanged
        Try
            objEditor.ComplexFontSize = CInt(ddlFontSize.Text)
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("51:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same validation as ddlFontSize_Leave, for the Text Format size box.
    ''' </summary>
    Private Sub ddlTextFormatFontSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFontSize.Leave
        Try
            Try
                Dim LastNum As Integer = objEditor.ComplexFontSize

                If ddlTextFormatFontSize.Text > 0 And ddlTextFormatFontSize.Text < 1639 Then

                    objEditor.ComplexFontSize = CInt(ddlTextFormatFontSize.Text.ToString)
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
    ''' <summary>
    ''' Same as ddlFontSize_SelectedIndexChanged, for the Text Format size box.
    ''' </summary>
    Private Sub ddlTextFormatFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTextFormatFontSize.SelectedIndexChanged
        Try
            objEditor.ComplexFontSize = CInt(ddlTextFormatFontSize.Text)
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The line image goes through the clipboard, replacing whatever the user had copied, and is
    ''' pasted as a Bitmap at the caret or over the selection.
    ''' </summary>
    Private Sub btnSymbolsHorizontalLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSymbolsHorizontalLine.Click
        Try
            Dim bmp As New Bitmap(My.Resources.HorizontalLine)
            Clipboard.SetDataObject(bmp)
            Dim format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            rtbMessageBody.Paste(format)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("54:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The chosen picture also goes through the clipboard, replacing its prior content, before
    ''' being pasted into the body.
    ''' </summary>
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
    ''' <summary>
    ''' Only the plain text of the body is sent, so the rich formatting is dropped except for the
    ''' colour name in strmsgTextColor. The importance passed is always 6.
    ''' </summary>
    Private Sub btnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEmail.Click
        Try
            Dim strTo, strSubject, strBody As String
            Dim intImportance As Integer
            strTo = txtTo.Text
            intImportance = 6
            strBody = rtbMessageBody.Text
            strSubject = txtSubject.Text
            Select Case TempMessageState
                ' A new message uses ForwardMsg with -1 as the message ID. The main form's message
                ' list is reloaded only when the selected folder node has Tag 6.
                Case eMessageState.New
                    OutlookDB.ForwardMsg(-1, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                    If frmOutLookMainSimulator.treeViewMailFolders.SelectedNode IsNot Nothing Then
                        If frmOutLookMainSimulator.treeViewMailFolders.SelectedNode.Tag = 6 Then
                            frmOutLookMainSimulator.FillMessages(6, 0)
                        End If
                    End If
                ' Reply, forward and update all use intMessageID, the ID of the message this form
                ' was opened for.
                Case eMessageState.Reply
                    OutlookDB.ReplayMsg(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                Case eMessageState.Forwared
                    OutlookDB.ForwardMsg(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                ' After an update the form is disposed and the method returns, so the main form's
                ' buttons are not rebuilt and Close is not called.
                Case eMessageState.Update
                    OutlookDB.UpdateMessage(intMessageID, strTo, strAttachment, intImportance, strBody, strSubject, False, strmsgTextColor)
                    Me.Dispose()
                    Exit Sub
            End Select
            ' Reached after New, Reply, Forwared, or any state no Case matches.
            frmOutLookMainSimulator.CreateToolsCalendarEmailsButtons()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The path is appended to strAttachment and the bare file name becomes the list item, so both
    ''' records grow in step.
    ''' </summary>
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

                ' The part after the last "\" is the file name shown in the list; e.g.
                ' "C:\docs\plan.txt" gives "plan.txt".
                aTmp = strFile.Split("\")
                sSrc = aTmp(aTmp.Length - 1)

                lvwItems = lstViewAttach.Items.Add(sSrc)
                ' The image key is the file name, so every attachment with the same name shares
                ' one icon entry in imgListIcons.
                lvwItems.ImageKey = sSrc

                oIco = Shell32.GetIcon(sSrc)
                ' An icon is added once per file name; a repeated name reuses the stored icon.
                If Not imgListIcons.Images.ContainsKey(sSrc) Then
                    imgListIcons.Images.Add(sSrc, oIco)
                End If

            End If
            ' Also runs when the dialog is cancelled, so the header height always follows the item
            ' count: 100 with no attachments, 127 otherwise.
            If lstViewAttach.Items.Count = 0 Then
                lblAttachments.Visible = False
                lstViewAttach.Visible = False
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
    ''' <summary>
    ''' The attach button runs the same flow as the embed button.
    ''' </summary>
    Private Sub btnAttache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttache.Click
        Try
            btnEmbedAttachFile_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The shared To, CC and BCC values are cleared first so that only what FrmTo sets during this
    ''' modal session is read back.
    ''' </summary>
    Private Sub btnTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTo.Click
        Try
            strMessageTo = Nothing
            strMessageCC = Nothing
            strMessageBCC = Nothing
            FrmTo.ShowDialog()
            Dim arr() As String
            ' Each piece is appended with ";" after any existing text, so the box is extended
            ' rather than replaced. e.g. "a;b" adds "a;b;", and a value already ending in ";"
            ' gives an empty piece and a doubled ";". BCC is cleared but not read here.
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
    ''' <summary>
    ''' The Cc button opens the same dialog, which fills both To and Cc.
    ''' </summary>
    Private Sub btnCc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCc.Click
        Try
            btnTo_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("61:" & ex.Message)
        End Try
    End Sub
    Private Sub lstViewAttach_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstViewAttach.ItemChecked
    End Sub
    ''' <summary>
    ''' Delete removes each selected attachment from both the list and strAttachment.
    ''' </summary>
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

                ' Header height is 100 with no attachments and 125 otherwise.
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
    ''' <summary>
    ''' Adds one point per click; no upper bound is checked here, unlike the 1 to 1638 range applied
    ''' to typed sizes.
    ''' </summary>
    Private Sub btnGrowFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrowFont.Click
        Try
            objEditor.ComplexFontSize += 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("64:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The Text Format grow button shares the Home button's logic.
    ''' </summary>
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
    ''' <summary>
    ''' The Text Format shrink button shares the Home button's logic.
    ''' </summary>
    Private Sub btnTextFormatShrinkFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatShrinkFont.Click
        Try
            btnShrinkFont_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("67:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The checked state of btnNumbering chooses the action: checked inserts a numbered list over
    ''' the selection, unchecked strips number prefixes.
    ''' </summary>
    Private Sub btnNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumbering.Click
        Try


            If btnNumbering.Checked Then
                ' Numbering and bullets are kept exclusive, so turning numbering on clears the
                ' bullet state and its button.
                rtbMessageBody.SelectionBullet = False
                btnBullets.Checked = False
                ' RTF header for the list: font f3 is the name in ddlFont, escaped for RTF, and
                ' the paragraph is indented 1500 twips on both sides at size 24 half-points, i.e.
                ' 12 pt. The first line is numbered "1." here.
                Dim strRTFNumbering As String = "{\rtf1\ansi\deff0\deftab720{\fonttbl{\f0\fswiss MS Sans Serif;}{\f1\froman\fcharset2 Symbol;}" & _
                                                "{\f2\fnil\fprq2\fcharset2 Wingdings;}{\f3\froman\fprq2 " & _
                                                 clsSimFont.EscapeRtf(ddlFont.Text) & ";}}" & vbCrLf & _
                                                "{\colortbl\red0\green0\blue0;}" & vbCrLf & _
                                                "\deflang1033\pard\ltrpar\li1500\ri1500\plain\f3\fs24 1.\ "
                ' The selected text is escaped for RTF, and CRLF is turned into LF so that both
                ' line endings split the same way.
                Dim strSelectedText As String = clsSimFont.EscapeRtf(rtbMessageBody.SelectedText).Replace(vbCrLf, vbLf)
                Dim strSelections() As String = Split(strSelectedText, vbLf)


                ' Worked example: a selection "a", "b", "c" on three lines gives "1.\ a\par 2.
                ' b\par 3. c\par }" after the header. An empty selection still gives one empty
                ' item numbered 1.
                Dim strFinal As String = strRTFNumbering & strSelections(0)


                For PL As Integer = 1 To strSelections.Length - 1
                    strFinal &= ("\par @%@. ").Replace("@%@", (PL + 1).ToString) & strSelections(PL)
                Next

                strFinal = strFinal.Substring(0, strFinal.Length)

                strFinal &= "\par }"

                ' Setting SelectedRtf replaces the selection with the numbered block.
                rtbMessageBody.SelectedRtf = strFinal
                rtbMessageBody.Focus()
            Else

                If rtbMessageBody.SelectedText.Length > 0 Then
                    ' Removing numbering strips every one- or two-digit prefix such as "3. " or
                    ' "12. " at the start of each line of the selection. The text is written back as plain text.
                    Dim newcontent As String = System.Text.RegularExpressions.Regex.Replace(rtbMessageBody.SelectedText, "(?m)^(?:[1-9]|[1-9][0-9])\. ", "")
                    rtbMessageBody.SelectedText = newcontent
                End If
            End If
            ' Called after either branch, after the body has changed.
            ReflectSelectedTextToEditor()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The Text Format numbering button reads btnNumbering's checked state through the shared
    ''' handler.
    ''' </summary>
    Private Sub btnTextFormatNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatNumbering.Click
        Try
            btnNumbering_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' SelectionFont is Nothing when the selection mixes fonts, so clearing does nothing for such a
    ''' selection.
    ''' </summary>
    Private Sub btnClearFormating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFormating.Click
        Try
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                ' Resets the editor's pending formatting, which ReflectChangesOnDocument then
                ' applies to the selection.
                objEditor.DefualtValues()
                ReflectChangesOnDocument()

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The toggle state decides the action: checked shows paragraph marks, unchecked removes them.
    ''' </summary>
    Private Sub btnTextFormatParagraphMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatParagraphMark.Click
        Try
            If btnTextFormatParagraphMark.Checked = True Then
                AddPargtaphmark()
            Else
                RemovePargtaphmark()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Items are tested in order and the first selected one wins. Items 6 to 8 are never tested, so
    ''' clicking them sets no follow-up.
    ''' </summary>
    Private Sub cmsHomeTagsFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsHomeTagsFollowUp.Click
        Try
            If cmsHomeTagsFollowUp.Items(0).Selected = True Then

                ' intFollowUp is set for every state, but the main form is updated only when the
                ' message already exists, i.e. the state is not New.
                intFollowUp = eFollowUp.Today

                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(6, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(1).Selected = True Then
                intFollowUp = eFollowUp.Tomorrow
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(7, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(2).Selected = True Then
                intFollowUp = eFollowUp.ThisWeek
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(8, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(3).Selected = True Then
                intFollowUp = eFollowUp.NextWeek
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(8, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(4).Selected = True Then
                intFollowUp = eFollowUp.NoDate
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(6, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(5).Selected = True Then
                intFollowUp = eFollowUp.Custom
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(6, 0)
                End If

            ElseIf cmsHomeTagsFollowUp.Items(9).Selected = True Then
                intFollowUp = eFollowUp.Assigned
                If TempMessageState <> eMessageState.New Then
                    frmOutLookMainSimulator.FollowUpStatus(3, 0)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("72:" & ex.Message)
        End Try
    End Sub

End Class
