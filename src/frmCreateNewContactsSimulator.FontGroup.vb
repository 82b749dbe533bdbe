' Connects the contact simulator's rich text notes box, rtbNotes, to its ribbon formatting
' controls. The font, size, color and clear handlers write a value into objEditor, set the
' matching is-flag and call ReflectChangesOnDocument to apply the pending format to rtbNotes. The
' alignment, direction and indent handlers set rtbNotes selection properties directly. When the
' selection changes, its format is read back into objEditor, except while CopyFormat is set; then
' the stored format is applied to the new selection instead. The formatting buttons are enabled
' when rtbNotes gets focus and disabled by a timer that checks the header field groups for focus,
' and caught exceptions go to objEx with a numeric prefix that differs for each method.
Partial Public Class frmCreateNewContactsSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "DECLARATION"
    ''' <summary>
    ''' Two-integer point layout in the field order x then y.
    ''' </summary>
    Public Structure PointAPI
        Dim x As Integer
        Dim y As Integer
    End Structure

    ''' <summary>
    ''' Receives the caught exception messages. Each method prefixes the message with its own
    ''' number, so a logged entry shows which handler failed.
    ''' </summary>
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Shared formatting state for rtbNotes: the handlers store pending values and is-flags here,
    ''' and the selection handlers read the current selection back into it. It is built with two
    ''' Nothing arguments.
    ''' </summary>
    Private objEditor As New clsSimFont(Nothing, Nothing)
    ' The contact card previewed beside the fields.
    Private usrCntl2 As New UserControlHomeContactDetailButtons2

#Region "FONT GROUP DECLARATION"
    ''' <summary>
    ''' The cut and copy buttons are enabled only while rtbNotes has a non-empty selection;
    ''' rtbNotes_SelectionChanged keeps them in step.
    ''' </summary>
    Private WithEvents btnTextFormatClipboardCut As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnTextFormatClipboardCopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Enabled and disabled together with the other formatting controls in EnableDisableButtons.
    ''' </summary>
    Private WithEvents galTextFormatStyle As ComponentFactory.Krypton.Ribbon.KryptonGallery
#End Region

#End Region
#Region "FONT GROUP FUNCTION"
#Region "ALIGN AND DIRECTION"
    ''' <summary>
    ''' Centre is applied first. If the click left the button checked, the button is passed to
    ''' CheckAlignButton; if the click unchecked it, the paragraph falls back to left alignment and
    ''' the left button is passed instead.
    ''' </summary>
    Private Sub btnTextFormatAlignCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatAlignCenter.Click
        Try
            rtbNotes.SelectionAlignment = HorizontalAlignment.Center
            If btnTextFormatAlignCenter.Checked = True Then
                Me.CheckAlignButton(sender)
            Else
                rtbNotes.SelectionAlignment = HorizontalAlignment.Left
                Me.CheckAlignButton(btnTextFormatAlignLeft)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("46:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Left alignment is applied whether or not the button ends up checked. CheckAlignButton is
    ''' called only when the button ends up checked.
    ''' </summary>
    Private Sub btnTextFormatAlignLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatAlignLeft.Click
        Try
            rtbNotes.SelectionAlignment = HorizontalAlignment.Left
            If btnTextFormatAlignLeft.Checked = True Then
                Me.CheckAlignButton(sender)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' objEditor owns the indent value, so the new indent is read back from it after the decrease
    ''' rather than computed here.
    ''' </summary>
    Private Sub btnDecreaseIndent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDecreaseIndent.Click
        Try
            objEditor.DecreaseIndent()
            rtbNotes.SelectionIndent = objEditor.Indent
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" + ex.Message)
        End Try
    End Sub

    Private Sub btnIncreaseIndent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIncreaseIndent.Click
        Try
            objEditor.IncreaseIndent()
            rtbNotes.SelectionIndent = objEditor.Indent
        Catch ex As Exception
            objEx.DoMyExceptionEvent("49:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' RTL and LTR work as a pair. When checked, this button right-aligns the selection and
    ''' unchecks LTR. If the click unchecked it, it is checked again, so clicking the active
    ''' direction changes nothing.
    ''' </summary>
    Private Sub btnRtlDirection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRtlDirection.Click
        Try
            If btnRtlDirection.Checked = True Then
                rtbNotes.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("50:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of btnRtlDirection_Click: it left-aligns the selection and unchecks RTL, or re-checks
    ''' itself when clicked while already active.
    ''' </summary>
    Private Sub btnLtrDirection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLtrDirection.Click
        Try
            If btnLtrDirection.Checked = True Then
                rtbNotes.SelectionAlignment = HorizontalAlignment.Left
                btnRtlDirection.Checked = False
            Else
                btnLtrDirection.Checked = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("51:" + ex.Message)
        End Try
    End Sub
#End Region
#Region "BULLETS AND NUMBERING"
    Private Sub btnTextFormatBullets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatBullets.Click

    End Sub
#End Region
#Region "COLORS"
    ''' <summary>
    ''' The flag tells ReflectChangesOnDocument that the highlight colour should be applied; the
    ''' value alone is not enough.
    ''' </summary>
    Private Sub btnTextHighlightColor_SelectedColorChanged(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnTextHighlightColor.SelectedColorChanged
        Try
            objEditor.HighlightColor = btnTextHighlightColor.SelectedColor
            objEditor.isHighlightColor = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The colour is read from the button's SelectedColor, so a plain click re-applies the last
    ''' chosen colour.
    ''' </summary>
    Private Sub btnFontColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFontColor.Click
        Try
            objEditor.FontColor = btnFontColor.SelectedColor
            objEditor.isFontColor = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("54:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Choosing a colour from the drop-down runs the same path as a click, which also supplies the
    ''' error handling.
    ''' </summary>
    Private Sub btnFontColor_SelectedColorChanged(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnFontColor.SelectedColorChanged
        btnFontColor_Click(sender, e)
    End Sub
#End Region
#Region "FONT AND FONT SIZE"
    ''' <summary>
    ''' The typed name is compared, ignoring case, with the installed font families, so "arial"
    ''' matches "Arial". An unknown name is stored only if the user confirms it; if they decline,
    ''' the name stays as it was, but the flag is still set and the document is refreshed.
    ''' </summary>
    Private Sub ddlFont_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles ddlFont.Leave
        Try
            Dim family As System.Drawing.FontFamily
            Dim Found As Boolean = False
            For Each family In System.Drawing.FontFamily.Families
                If family.Name.ToLower = ddlFont.Text.ToLower Then
                    Found = True
                    Exit For
                End If
            Next
            If Not Found Then
                If MessageBox.Show("The font '" & _
                    ddlFont.Text & "' is not available on your system. Do You want to " & _
                    "use it any way?", "Microsoft", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    objEditor.ComplexFontName = ddlFont.Text
                End If
            Else
                objEditor.ComplexFontName = ddlFont.Text
            End If
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("55:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A name picked from the list is applied at once, without the installed-font check that runs
    ''' on Leave.
    ''' </summary>
    Private Sub ddlFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlFont.SelectedIndexChanged
        Try
            objEditor.ComplexFontName = ddlFont.Text
            objEditor.isComplexFontName = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The typed text is compared with numbers through VB's implicit conversion. Non-numeric text
    ''' throws and is caught by the inner Catch, which shows "not a valid number". A value outside
    ''' 1..1638 shows the range message and is not stored. Example: "12" is stored; "2000" gets the
    ''' range message.
    ''' </summary>
    Private Sub ddlFontSize_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles ddlFontSize.Leave
        Try

            Dim bolCheck As Integer
            Try
                ' Reading the current size here means a failure to get it is also reported by the
                ' inner Catch.
                bolCheck = objEditor.ComplexFontSize
                If ddlFontSize.Text > 0 And ddlFontSize.Text < 1639 Then
                    objEditor.ComplexFontSize = ddlFontSize.Text.ToString
                Else
                    MessageBox.Show("The number must be between 1 and 1638", _
                                     "Microsoft", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("This is not a valid number", "Microsoft", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                ' The Finally runs on every path, so the flag is set and the document refreshed
                ' even after a rejected or invalid entry.
                objEditor.isComplexFontSize = True
                ReflectChangesOnDocument()
            End Try

        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The list text is assigned without the range or number checks done on Leave. A conversion
    ''' failure is caught by the outer handler and logged, not shown to the user.
    ''' </summary>
    Private Sub ddlFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlFontSize.SelectedIndexChanged
        Try
            objEditor.ComplexFontSize = ddlFontSize.Text
            objEditor.isComplexFontSize = True
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Raises the stored size by one and re-applies it. No upper limit is checked here, and
    ''' isComplexFontSize is left as it is.
    ''' </summary>
    Private Sub btnGrowFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrowFont.Click
        Try
            objEditor.ComplexFontSize += 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" + ex.Message)
        End Try
    End Sub

    Private Sub btnShrinkFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShrinkFont.Click
        Try
            ' A size of 1 is not shrunk further.
            If objEditor.ComplexFontSize > 1 Then objEditor.ComplexFontSize -= 1
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("60:" + ex.Message)
        End Try
    End Sub
#End Region
#Region "OTHER CONTROLS"
    Private Sub btnTextFormatNumbering_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatNumbering.Click

    End Sub

    ''' <summary>
    ''' The format is reset only when rtbNotes reports a single SelectionFont. A selection mixing
    ''' fonts returns Nothing, and then nothing is changed.
    ''' </summary>
    Private Sub btnClearFormating_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearFormating.Click
        Try
            If Not rtbNotes.SelectionFont Is Nothing Then
                objEditor.DefualtValues()
                ReflectChangesOnDocument()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("62:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The Checked state after the click decides the action: checked adds paragraph marks,
    ''' unchecked removes them.
    ''' </summary>
    Private Sub btnTextFormatParagraphMark_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatParagraphMark.Click
        Try
            If btnTextFormatParagraphMark.Checked = True Then
                Me.AddPargtaphmark()
            Else
                Me.RemovePargtaphmark()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("63:" + ex.Message)
        End Try
    End Sub
#End Region
#Region "OTHER"
    ''' <summary>
    ''' Normally the selection's format is copied into objEditor so the ribbon can reflect it, and
    ''' cut and copy are enabled only when at least one character is selected. While CopyFormat is
    ''' set, the stored format is applied to the newly selected text instead.
    ''' </summary>
    Private Sub rtbNotes_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbNotes.SelectionChanged
        Try
            If objEditor.CopyFormat = False Then
                Me.ReflectSelectedTextToEditor()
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
            objEx.DoMyExceptionEvent("64:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In copy-format mode, the stored format is applied when the mouse capture changes, for
    ''' example when a drag selection ends. The selection is then read back so objEditor matches
    ''' what was applied.
    ''' </summary>
    Private Sub rtbNotes_MouseCaptureChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbNotes.MouseCaptureChanged
        Try
            If objEditor.CopyFormat Then
                ReflectChangesOnDocument()
                ReflectSelectedTextToEditor()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("65:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only enables the buttons. Disabling happens in ObjectFocus, which runs on the timer.
    ''' </summary>
    Private Sub rtbNotes_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rtbNotes.GotFocus
        Try
            EnableDisableButtons(True)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("66:" + ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' True enables and False disables the same set of formatting controls, including the style
    ''' gallery. The two branches must list the same controls, or one control would stay in the
    ''' wrong state.
    ''' </summary>
    Private Sub EnableDisableButtons(ByVal bolEnabeld As Boolean)
        Try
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
                galTextFormatStyle.Enabled = True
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
                galTextFormatStyle.Enabled = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only the direct children of the two header group boxes are checked, and only TextBox,
    ''' ComboBox and DateTimePicker. If any of them has focus, the formatting buttons are disabled;
    ''' finding none does not enable them.
    ''' </summary>
    Private Sub ObjectFocus()
        Try
            For Each ctr In grpFieldsHeaderMessage.Controls
                If TypeOf ctr Is TextBox Or TypeOf ctr Is ComboBox Or TypeOf ctr Is DateTimePicker Then
                    If ctr.Focused = True Then
                        EnableDisableButtons(False)
                    End If
                End If
            Next

            For Each ctr In grpFieldsHeaderMessageDetail.Controls
                If TypeOf ctr Is TextBox Or TypeOf ctr Is ComboBox Or TypeOf ctr Is DateTimePicker Then
                    If ctr.Focused = True Then
                        EnableDisableButtons(False)
                    End If
                End If
            Next
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Focus is checked by polling on each tick, so the buttons may change up to one interval after
    ''' focus moves.
    ''' </summary>
    Private Sub TimerEnabeld_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerEnabeld.Tick
        Try
            ObjectFocus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" + ex.Message)
        End Try
    End Sub
    Private Sub SetSizeOfMe()
        Try
            ' Centres the form horizontally. "/" gives a Double that is rounded to even when
            ' converted to Integer: a 1920 wide screen and a 1001 wide form give 459.5, which
            ' becomes 460.
            Dim X As Integer = (My.Computer.Screen.Bounds.Width - Me.Width) / 2
            Me.Location = New Point(X, 0)
            ' Pins the form to the top and leaves room below it for frmExams plus 30 pixels.
            ' Example: a 1080 high screen and a 200 high frmExams give a height of 850.
            Me.Height = My.Computer.Screen.Bounds.Height - (frmExams.Height) - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" + ex.Message)
        End Try
    End Sub
#End Region
End Class
