' Formatting toolbar logic for the notes RichTextBox rtbNotes. Alignment and indent handlers write
' straight to rtbNotes. Most other handlers store a value in the shared clsSimFont instance
' objEditor, raise the matching is-flag and then call ReflectChangesOnDocument. Selection changes
' go the other way, through ReflectSelectedTextToEditor, except while objEditor.CopyFormat is set,
' when ReflectChangesOnDocument is called instead. A timer polls the header group boxes and
' disables the whole toolbar while one of their input fields has focus, and focusing rtbNotes
' enables it again.
Imports AgcaFile2


Partial Public Class frmCreateNewContactsSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Each handler's outer Catch passes ex.Message here with its own numeric prefix, such as "57:"
    ''' for the font-size Leave handler, so a logged message identifies the handler that failed.
    ''' </summary>
    Dim objEx As UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Shared formatting state read and written by the toolbar handlers. The usual sequence is to
    ''' set a value such as FontColor, set its is-flag such as isFontColor, and then call
    ''' ReflectChangesOnDocument.
    ''' </summary>
    Dim objEditor As clsSimFont

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them. The cut and copy buttons
    ''' are switched on and off by rtbNotes_SelectionChanged.
    ''' </summary>
    Private WithEvents btnTextFormatClipboardCut As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnTextFormatClipboardCopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents galConTextFormatStyle As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Private WithEvents ddlFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ddlFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents btnGrowFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnShrinkFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnChangeChar As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnClearFormating As ComponentFactory.Krypton.Toolkit.KryptonButton

    ''' <summary>
    '''     Choosing Center Alignment.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTextFormatAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTextFormatAlignCenter.Click
        ' Center is applied before the Checked test. If the click has just unchecked the button,
        ' the selection falls back to Left and CheckAlignButton is given the Left button, so an
        ' alignment button still matches the text.
        Try
            rtbNotes.SelectionAlignment = HorizontalAlignment.Center

            If btnTextFormatAlignCenter.Checked = True Then
                CheckAlignButton(sender)
            Else
                rtbNotes.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnTextFormatAlignLeft)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("46:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Choosing Left Alignment.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTextFormatAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTextFormatAlignLeft.Click
        Try

            ' Left is applied on every click, but CheckAlignButton runs only when the click left
            ' the button checked. Unchecking Left does not fall back to another button the way the
            ' Center handler does.
            rtbNotes.SelectionAlignment = HorizontalAlignment.Left
            If btnTextFormatAlignLeft.Checked = True Then CheckAlignButton(sender)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Decrese Ident
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDecreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnDecreaseIndent.Click
        Try
            ' The new indent comes from objEditor's own Indent after stepping, not from
            ' rtbNotes.SelectionIndent, so the result is only as current as objEditor.Indent.
            objEditor.DecreaseIndent()
            rtbNotes.SelectionIndent = objEditor.Indent
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Increase ident
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnIncreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnIncreaseIndent.Click
        Try
            ' Mirror of btnDecreaseIndent_Click: objEditor steps its Indent first, and that value
            ' is then copied to the selection.
            objEditor.IncreaseIndent()
            rtbNotes.SelectionIndent = objEditor.Indent
        Catch ex As Exception
            objEx.DoMyExceptionEvent("49:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     RTL Direction Settings
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRtlDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnRtlDirection.Click
        Try
            ' The RTL and LTR buttons act as a pair. Checking one unchecks the other, and a click
            ' that would uncheck the active one checks it again, so once either has been clicked
            ' one of them stays checked. Direction is expressed only as right alignment;
            ' RightToLeft is not changed.
            If btnRtlDirection.Checked = True Then
                rtbNotes.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("50:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     LTR Settings
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnLtrDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnLtrDirection.Click
        Try
            ' Counterpart of btnRtlDirection_Click, with LTR expressed as left alignment.
            If btnLtrDirection.Checked = True Then
                rtbNotes.SelectionAlignment = HorizontalAlignment.Left
                btnRtlDirection.Checked = False
            Else
                btnLtrDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("51:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTextFormatBullets.Click
    End Sub

    ''' <summary>
    '''     Selection of color changed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTextHighlightColor_SelectedColorChanged(ByVal sender As System.Object, _
                                                           ByVal e _
                                                               As ComponentFactory.Krypton.Toolkit.ColorEventArgs) _
        Handles btnTextHighlightColor.SelectedColorChanged
        Try
            ' The color and its isHighlightColor flag must be stored before
            ' ReflectChangesOnDocument runs, because that call takes no arguments and objEditor
            ' must already hold the new value.
            objEditor.HighlightColor = btnTextHighlightColor.SelectedColor
            objEditor.isHighlightColor = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Choosing Font Color
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnFontColor.Click
        Try
            ' Same set-value, set-flag, reflect order as the highlight color. Both a click and a
            ' color picked from the drop-down end up here.
            objEditor.FontColor = btnFontColor.SelectedColor
            objEditor.isFontColor = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("54:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Changing Font Color.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFontColor_SelectedColorChanged(ByVal sender As System.Object, _
                                                  ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) _
        Handles btnFontColor.SelectedColorChanged
        ' Picking a color goes through the click handler, so both paths store the same
        ' SelectedColor and report errors under code 54.
        btnFontColor_Click(sender, e)
    End Sub

    ''' <summary>
    '''     Check if this font is realy supported by system
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ddlFont_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFont.Leave
        Try
            Dim strFoundItem As Boolean = False
            ' Case-insensitive match against the families installed on the system, so typing
            ' "arial" matches an installed "Arial". The loop stops at the first match.
            For Each strfont As FontFamily In FontFamily.Families

                If strfont.Name.ToLower = ddlFont.Text.ToLower Then
                    strFoundItem = True
                    Exit For
                End If
            Next

            ' For a name that is not installed, "Yes" stores it anyway. On "No", the earlier
            ' ComplexFontName stays, but isComplexFontName is still set and
            ' ReflectChangesOnDocument still runs.
            If strFoundItem = False Then
                If MessageBox.Show("The font '" & ddlFont.Text & _
                                   "' is not available on your system. Do You want to use it any way?", _
                                   "Microsoft", MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
                    Windows.Forms.DialogResult.Yes Then
                    objEditor.ComplexFontName = ddlFont.Text
                End If
            Else
                objEditor.ComplexFontName = ddlFont.Text
            End If
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("55:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFont.SelectedIndexChanged
        Try
            ' Picking from the list skips the installed-font check that the Leave handler
            ' performs.
            objEditor.ComplexFontName = ddlFont.Text
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Setting New font size
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ddlFontSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFontSize.Leave
        Try
            ' The inner Try separates bad input from other failures. A non-numeric entry lands in
            ' the inner Catch and shows a message instead of going to objEx.
            Try
                Dim strFontSize As Integer = objEditor.ComplexFontSize
                ' The text is converted to a number for each comparison, so "abc" throws here.
                ' Accepted range is 1 to 1638: "12" passes, "2000" is refused with a message, and
                ' "12.7" passes and CInt rounds it to 13.
                If ddlFontSize.Text > 0 And ddlFontSize.Text < 1639 Then
                    objEditor.ComplexFontSize = CInt(ddlFontSize.Text.ToString)
                Else
                    MessageBox.Show("The number must be between 1 and 1638", "Microsoft", MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("This is not a valid number", "Microsoft", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                ' The Finally runs for valid, out-of-range and invalid input alike. The flag is
                ' set and ReflectChangesOnDocument is called every time, with ComplexFontSize
                ' changed only when the value was accepted.
                objEditor.isComplexFontSize = True
                ReflectChangesOnDocument()
            End Try
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try
    End Sub

    Private Sub ddlFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFontSize.SelectedIndexChanged
        Try
            ' There is no range check here, unlike the Leave handler. A non-integer entry makes
            ' CInt throw, and the error goes to objEx under code 58.
            objEditor.ComplexFontSize = CInt(ddlFontSize.Text)
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Increasing font size
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGrowFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrowFont.Click
        Try
            ' Steps the stored size up by one point. Unlike the combo-box handlers, it does not
            ' set isComplexFontSize before calling ReflectChangesOnDocument.
            objEditor.ComplexFontSize = objEditor.ComplexFontSize + 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Decreasing font size
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnShrinkFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShrinkFont.Click
        Try
            ' Same stepping as btnGrowFont_Click, except that a size of 1 is not shrunk further.
            If objEditor.ComplexFontSize > 1 Then objEditor.ComplexFontSize = objEditor.ComplexFontSize - 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("60:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTextFormatNumbering.Click
    End Sub

    ''' <summary>
    '''     Clear all formating from selected text
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClearFormating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFormating.Click
        Try
            ' RichTextBox.SelectionFont is Nothing when the selection spans more than one font, so
            ' a mixed-font selection is left as it is. Otherwise objEditor is reset through
            ' DefualtValues and ReflectChangesOnDocument is called.
            If Not rtbNotes.SelectionFont Is Nothing Then
                objEditor.DefualtValues()
                ReflectChangesOnDocument()
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("62:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Showing \ Hiding Paragrapth Mark
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTextFormatParagraphMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTextFormatParagraphMark.Click

        Try
            ' Checked already holds the state after the click, so checking the button adds the
            ' marks and unchecking it removes them.
            If btnTextFormatParagraphMark.Checked = True Then
                AddPargtaphmark()
            Else
                RemovePargtaphmark()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("63:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Select Changed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rtbNotes_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles rtbNotes.SelectionChanged
        Try
            ' There are two modes. Normally the selection's formatting is read into objEditor and
            ' Cut/Copy follow the selection length. While CopyFormat is set,
            ' ReflectChangesOnDocument is called instead and the Cut/Copy buttons keep their
            ' current state.
            If objEditor.CopyFormat = False Then
                ReflectSelectedTextToEditor()
                ' Cut and Copy are enabled only when at least one character is selected; a bare
                ' caret disables them.
                If rtbNotes.SelectionLength > 0 Then
                    btnTextFormatClipboardCut.Enabled = True
                    btnTextFormatClipboardCopy.Enabled = True
                Else
                    btnTextFormatClipboardCut.Enabled = False
                    btnTextFormatClipboardCopy.Enabled = False
                End If
            Else
                ReflectChangesOnDocument()
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("64:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Copy Format
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rtbNotes_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rtbNotes.MouseCaptureChanged
        Try
            ' In copy-format mode, each change of mouse capture on rtbNotes first calls
            ' ReflectChangesOnDocument and then reads the selection back into objEditor, in that
            ' order.
            If objEditor.CopyFormat = True Then
                ReflectChangesOnDocument()
                ReflectSelectedTextToEditor()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("65:" & ex.Message)
        End Try
    End Sub

    Private Sub rtbNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbNotes.GotFocus
        Try
            ' Entering rtbNotes turns the toolbar back on after ObjectFocus may have disabled it.
            EnableDisableButtons(True)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("66:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Enable \ Disable Buttons
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnableDisableButtons(ByVal bolEnabeld As Boolean)
        Try
            ' Both branches list the same controls, so a control added to one branch must be added
            ' to the other to keep the enable and disable states in step.
            If bolEnabeld = True Then
                btnBold.Enabled = True
                btnFontColor.Enabled = True
                btnItalic.Enabled = True
                btnUnderLine.Enabled = True
                btnGrowFont.Enabled = True
                btnShrinkFont.Enabled = True
                ddlFont.Enabled = True
                ddlFontSize.Enabled = True
                btnTextFormatBullets.Enabled = True
                btnTextFormatNumbering.Enabled = True
                btnTextFormatMultiLevelList.Enabled = True
                btnTextFormatParagraphMark.Enabled = True
                btnTextFormatPargraphSpace.Enabled = True
                btnTextFormatShading.Enabled = True
                btnTextFormatButtomBorder.Enabled = True
                btnTextFormatSort.Enabled = True
                btnTextFormatSubscript.Enabled = True
                btnTextFormatSuperscript.Enabled = True
                btnTextHighlightColor.Enabled = True
                btnDecreaseIndent.Enabled = True
                btnIncreaseIndent.Enabled = True
                btnRtlDirection.Enabled = True
                btnLtrDirection.Enabled = True
                btnTextFormatAlignRight.Enabled = True
                btnTextFormatAlignCenter.Enabled = True
                btnTextFormatAlignLeft.Enabled = True
                btnTextFormatAlignJustify.Enabled = True
                btnStrikethrough.Enabled = True
                btnClearFormating.Enabled = True
                btnChangeChar.Enabled = True
                btnTextFormatEdit.Enabled = True
                btnReplace.Enabled = True
                galConTextFormatStyle.Enabled = True
            Else
                btnBold.Enabled = False
                btnFontColor.Enabled = False
                btnItalic.Enabled = False
                btnUnderLine.Enabled = False
                btnGrowFont.Enabled = False
                btnShrinkFont.Enabled = False
                ddlFont.Enabled = False
                ddlFontSize.Enabled = False
                btnTextFormatBullets.Enabled = False
                btnTextFormatNumbering.Enabled = False
                btnTextFormatMultiLevelList.Enabled = False
                btnTextFormatParagraphMark.Enabled = False
                btnTextFormatPargraphSpace.Enabled = False
                btnTextFormatShading.Enabled = False
                btnTextFormatButtomBorder.Enabled = False
                btnTextFormatSort.Enabled = False
                btnTextFormatSubscript.Enabled = False
                btnTextFormatSuperscript.Enabled = False
                btnTextHighlightColor.Enabled = False
                btnDecreaseIndent.Enabled = False
                btnIncreaseIndent.Enabled = False
                btnRtlDirection.Enabled = False
                btnLtrDirection.Enabled = False
                btnTextFormatAlignRight.Enabled = False
                btnTextFormatAlignCenter.Enabled = False
                btnTextFormatAlignLeft.Enabled = False
                btnTextFormatAlignJustify.Enabled = False
                btnStrikethrough.Enabled = False
                btnClearFormating.Enabled = False
                btnChangeChar.Enabled = False
                btnTextFormatEdit.Enabled = False
                btnReplace.Enabled = False
                galConTextFormatStyle.Enabled = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" & ex.Message)
        End Try
    End Sub

    Private Sub ObjectFocus()
        Try
            ' Only direct children of the two group boxes are examined, and only those of type
            ' TextBox, ComboBox or DateTimePicker (or derived from them). Focused is read
            ' late-bound on Object. Nothing here re-enables the toolbar; rtbNotes_GotFocus does
            ' that.
            For Each obj As Object In grpFieldsHeaderMessage.Controls
                If TypeOf obj Is TextBox Or TypeOf obj Is ComboBox Or TypeOf obj Is DateTimePicker Then
                    If obj.Focused = True Then EnableDisableButtons(False)
                End If
            Next

            For Each obj As Object In grpFieldsHeaderMessageDetail.Controls
                If TypeOf obj Is TextBox Or TypeOf obj Is ComboBox Or TypeOf obj Is DateTimePicker Then
                    If obj.Focused = True Then EnableDisableButtons(False)
                End If
            Next
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs ObjectFocus on every tick, so the toolbar is disabled within one timer interval of
    ''' focus moving to a header field.
    ''' </summary>
    Private Sub TimerEnabeld_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TimerEnabeld.Tick
        Try
            ObjectFocus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''     Setting Size of me....
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetSizeOfMe()
        Try
            Dim ScreenWidth As Integer
            ' Centers the form horizontally with its top at y = 0. For a 1920-pixel screen and a
            ' 1001-pixel form, (1920 - 1001) / 2 = 459.5, and CInt rounds half to even, giving
            ' 460.
            ScreenWidth = CInt((My.Computer.Screen.Bounds.Width - Me.Width) / 2)
            Me.Location = New System.Drawing.Point(ScreenWidth, 0)
            ' Height leaves room for frmExams plus 30 pixels. For example, a 1080-pixel screen
            ' with frmExams 200 pixels high gives 1080 - 200 - 30 = 850.
            Me.Height = My.Computer.Screen.Bounds.Height - (frmExams.Height) - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" & ex.Message)
        End Try
    End Sub
End Class
