' Connects two parallel sets of toolbar controls, the main toolbar and a "TextFormat" set, to the
' rich text editor rtbMessageBody, with objEditor holding the current formatting state in between.
' Selection state flows from the editor into objEditor and out to both button sets in
' ReflectSelectedTextToEditor. Button events go the other way: they write into objEditor and call
' ReflectChangesOnDocument, or they set selection properties directly for alignment, direction,
' indent and bullets. ReplaceAll does find and replace through RichTextBox.Find, and the
' paragraph-mark helpers are built on it. Each method catches its own exceptions and passes the
' message to objEx.DoMyExceptionEvent, with a numeric prefix that identifies the method.
Imports System.Windows.Forms.RichTextBoxFinds
Imports System.Text.RegularExpressions

Partial Public Class frmCreateMessageSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Editor Control Properties"

    ''' <summary>
    ''' Reads the formatting at the caret or selection into objEditor. It then copies objEditor's
    ''' values onto both toolbars, so the two sets of controls show the same state.
    ''' </summary>
    Private Sub ReflectSelectedTextToEditor()
        Try


            Dim intFontSize As Integer = 11
            Dim intEndLineNo As Integer
            Dim intStartLineNo As Integer
            Dim intCurrentLineCharIndex As Integer
            Dim regexCriteriaCheck As Match
            ' RichTextBox.SelectionFont is Nothing when the selection mixes fonts. In that case
            ' objEditor keeps the font values it already held, and the toolbars below show those.
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                intFontSize = CInt(rtbMessageBody.SelectionFont.Size)
                ' The font name is taken through clsSimFont.ChosenName rather than straight from
                ' the Font object.
                objEditor.ComplexFontName = clsSimFont.ChosenName(rtbMessageBody.SelectionFont)
                objEditor.ComplexFontSize = CInt(rtbMessageBody.SelectionFont.Size)
                objEditor.ComplexBold = rtbMessageBody.SelectionFont.Bold
                objEditor.ComplexItalic = rtbMessageBody.SelectionFont.Italic
                objEditor.ComplexUnderLine = rtbMessageBody.SelectionFont.Underline
                objEditor.StrikeThrough = rtbMessageBody.SelectionFont.Strikeout
                ' Only an offset of exactly -10 counts as subscript and only exactly 3 as
                ' superscript; any other offset, including 0, clears both flags.
                objEditor.SubScript = IIf(rtbMessageBody.SelectionCharOffset = -10, True, False)
                objEditor.SupperScript = IIf(rtbMessageBody.SelectionCharOffset = 3, True, False)
                ' Colors come from the selection, so the color pickers set further down follow the
                ' text under the caret.
                objEditor.FontColor = rtbMessageBody.SelectionColor
                objEditor.HighlightColor = rtbMessageBody.SelectionBackColor
            End If


            ' The four case-change flags are cleared on every refresh, whatever the selection
            ' contains.
            objEditor.Lower = False
            objEditor.Upper = False
            objEditor.Toogle = False
            objEditor.CapitalizeEachWord = False

            ' Each objEditor value goes to the main toolbar control and to its TextFormat twin,
            ' keeping the two sets in step.
            ddlFont.Text = objEditor.ComplexFontName.ToString()
            ddlTextFormatFont.Text = objEditor.ComplexFontName.ToString()

            ddlFontSize.Text = objEditor.ComplexFontSize.ToString()
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize.ToString()

            btnBold.Checked = objEditor.ComplexBold
            btnTextFormatBold.Checked = objEditor.ComplexBold

            btnItalic.Checked = objEditor.ComplexItalic
            btnTextFormatItalic.Checked = objEditor.ComplexItalic

            btnUnderLine.Checked = objEditor.ComplexUnderLine
            btnTextFormatUnderLine.Checked = objEditor.ComplexUnderLine

            ' Both font color pickers take the selection's color even when it is Color.Empty.
            btnFontColor.SelectedColor = objEditor.FontColor
            btnTextFormatFontColor.SelectedColor = objEditor.FontColor

            ' When the selection's back color equals RGB(255, 220, 0), the two highlight pickers
            ' keep their current color instead of taking it.
            If objEditor.HighlightColor <> ColorTranslator.FromOle(RGB(255, 220, 0)) Then


                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
                btnTextFormatTextHighlightColor.SelectedColor = objEditor.HighlightColor

            End If

            ' Left alignment also checks LTR, and right alignment also checks RTL, on both
            ' toolbars. Centered text sets only the align buttons and leaves the direction buttons
            ' as they were. Any other value changes neither group.
            If rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left Then

                btnLtrDirection.Checked = True
                btnRtlDirection.Checked = False
                btnAlignLeft.Checked = True
                btnAlignRight.Checked = False
                btnAlignCenter.Checked = False

                btnTextFormatLtrDirection.Checked = True
                btnTextFormatRtlDirection.Checked = False
                btnTextFormatAlignLeft.Checked = True
                btnTextFormatAlignRight.Checked = False
                btnTextFormatAlignCenter.Checked = False

            ElseIf rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right Then

                btnRtlDirection.Checked = True
                btnLtrDirection.Checked = False
                btnAlignRight.Checked = True
                btnAlignCenter.Checked = False
                btnAlignLeft.Checked = False

                btnTextFormatRtlDirection.Checked = True
                btnTextFormatLtrDirection.Checked = False
                btnTextFormatAlignRight.Checked = True
                btnTextFormatAlignCenter.Checked = False
                btnTextFormatAlignLeft.Checked = False

            ElseIf rtbMessageBody.SelectionAlignment = HorizontalAlignment.Center Then

                btnAlignCenter.Checked = True
                btnAlignLeft.Checked = False
                btnAlignRight.Checked = False

                btnTextFormatAlignCenter.Checked = True
                btnTextFormatAlignLeft.Checked = False
                btnTextFormatAlignRight.Checked = False

            End If

            ''For bullets and numbering 
            If rtbMessageBody.SelectionBullet = True Then
                ' Only the main bullets button is updated; the TextFormat bullets control is left
                ' alone.
                btnBullets.Checked = True
            Else
                btnBullets.Checked = False
            End If

            ''''This code is used for the numbering
            intCurrentLineCharIndex = rtbMessageBody.GetFirstCharIndexOfCurrentLine()
            ' The caret's line is cut out of Text, from its first character up to the first
            ' character of the next line; intEndLineNo holds a character index, not a line number.
            ' Example: in "ab" & vbLf & "cd" with the caret on the first line, the start is 0 and
            ' the next line starts at 3, so Substring(0, 3) takes "ab" plus the break.
            intStartLineNo = rtbMessageBody.GetLineFromCharIndex(intCurrentLineCharIndex)
            intEndLineNo = rtbMessageBody.GetFirstCharIndexFromLine(intStartLineNo + 1)
            ' GetFirstCharIndexFromLine returns -1 when there is no next line, so on the last line
            ' the slice runs to the end of Text.
            If intEndLineNo < 0 Then
                ' Regex.Match searches the whole line, not just its start. The first alternative
                ' is a digit 1-9, any one character, then a space: "3. Milk" matches "3. ". In
                ' "12. Milk" the first alternative fails at position 0, but the second alternative
                ' matches all of "12. Milk" from there.
                regexCriteriaCheck = Regex.Match(rtbMessageBody.Text.Substring(intCurrentLineCharIndex), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            Else
                regexCriteriaCheck = Regex.Match(rtbMessageBody.Text.Substring(intCurrentLineCharIndex, intEndLineNo - intCurrentLineCharIndex), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            End If
            ' A match of either alternative checks btnNumbering; only the main numbering button is
            ' set here.
            If (regexCriteriaCheck.Length > 0) Then
                btnNumbering.Checked = True
            Else
                btnNumbering.Checked = False
            End If

            ' Focus returns to the editor only after every toolbar control has been set.
            rtbMessageBody.Focus()

        Catch ex As Exception
            ' If a step fails partway, the controls set before it keep their new values and the
            ' rest stay as they were.
            objEx.DoMyExceptionEvent("7:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' btn must be a KryptonCheckButton, or the cast throws and is logged with "8:". The align
    ''' buttons of both toolbars are cleared first, so toggling leaves btn as the only one checked.
    ''' </summary>
    Private Sub CheckAlignButton(ByVal btn As Object)
        Try

            btnAlignLeft.Checked = False
            btnAlignRight.Checked = False
            btnAlignCenter.Checked = False
            btnTextFormatAlignLeft.Checked = False
            btnTextFormatAlignRight.Checked = False
            btnTextFormatAlignCenter.Checked = False

            ' When btn is one of the six buttons, it was just cleared, so Not turns it back on. A
            ' button outside the six is simply inverted from its own state.
            CType(btn, ComponentFactory.Krypton.Toolkit.KryptonCheckButton).Checked = Not CType(btn, ComponentFactory.Krypton.Toolkit.KryptonCheckButton).Checked

        Catch ex As Exception
            objEx.DoMyExceptionEvent("8:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "Editor Control Events"

    ''' <summary>
    ''' With ReplaceAll False, only the first match in the text is replaced. With True, matches are
    ''' replaced one at a time until a search selects nothing. MatchCase and WholeWord map directly
    ''' onto RichTextBoxFinds flags.
    ''' </summary>
    Public Sub ReplaceAll(ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceAll As Boolean, _
                                    ByVal MatchCase As Boolean, ByVal WholeWord As Boolean, Optional ByVal bolShowMessage As Boolean = True)

        Dim blnAskOnce As Boolean = True ''ask once for "Replace All"
        Dim I As Integer
        Try
            ' Clearing the selection length first means SelectionLength is nonzero after Find only
            ' when Find has selected a match.
            rtbMessageBody.SelectionLength = 0

            '''''Replace current selection
            If Not ReplaceAll Then
                ' These Find overloads search the whole text, so the match taken is the first one
                ' in the document, not the next one after the caret.
                If MatchCase Then
                    If WholeWord Then
                        rtbMessageBody.Find(FindText, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                    Else
                        rtbMessageBody.Find(FindText, RichTextBoxFinds.MatchCase)
                    End If
                Else
                    If WholeWord Then
                        rtbMessageBody.Find(FindText, RichTextBoxFinds.WholeWord)
                    Else
                        rtbMessageBody.Find(FindText)
                    End If
                End If

                ''' Replace current selection
                If rtbMessageBody.SelectionLength <> 0 Then
                    ' Assigning SelectedText replaces the matched text with ReplaceText in place.
                    rtbMessageBody.SelectedText = ReplaceText
                Else
                    Exit Sub ''''nothing is selected
                End If
            ElseIf ReplaceAll = blnAskOnce Then

                ' The upper bound is read once, when the loop starts, from the original length, so
                ' there are at most TextLength + 1 passes. Each pass searches from the start
                ' again. If ReplaceText contains FindText, later passes keep finding the inserted
                ' text until the bound runs out.
                For I = 0 To rtbMessageBody.TextLength
                    If MatchCase Then
                        If WholeWord Then
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                        Else
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.MatchCase)
                        End If
                    Else
                        If WholeWord Then
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.WholeWord)
                        Else
                            ' Errors from this plain Find are dropped. The selection then stays
                            ' empty, and the check below ends the loop.
                            Try
                                rtbMessageBody.Find(FindText)
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                    ' After SelectedText is assigned, the selection is empty again, so a pass
                    ' whose Find matches nothing leaves here.
                    If rtbMessageBody.SelectionLength <> 0 Then
                        rtbMessageBody.SelectedText = ReplaceText
                    Else
                        Exit For
                    End If
                Next
                Exit Sub
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Errors from either mode are logged with the "9:" prefix; replacements already made
            ' stay in the text.
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Marks each carriage return with character 182. A direct swap of vbCr for character 182 plus
    ''' vbCr would let every restarted search find the vbCr just inserted. So each vbCr first
    ''' becomes character 182 plus "~", and a second pass turns each "~" back into vbCr. Any "~"
    ''' already in the text also becomes vbCr.
    ''' </summary>
    Private Sub AddPargtaphmark()

        Try
            ReplaceAll(vbCr, Convert.ToChar(182).ToString + "~", True, False, False, False)
            ReplaceAll("~", vbCr, True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every character 182 from the text, which undoes AddPargtaphmark's marks and leaves
    ''' the carriage returns in place.
    ''' </summary>
    Private Sub RemovePargtaphmark()
        Try
            ReplaceAll(Convert.ToChar(182).ToString, "", True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The button's Checked value becomes objEditor.ComplexBold, and ReflectChangesOnDocument then
    ''' runs. The TextFormat bold button is not updated here.
    ''' </summary>
    Private Sub btnBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBold.Click
        Try

            objEditor.ComplexBold = btnBold.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("12:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as btnBold_Click, reading this toolbar's button; the main bold button is left as
    ''' it is.
    ''' </summary>
    Private Sub btnTextFormatBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatBold.Click
        Try

            objEditor.ComplexBold = btnTextFormatBold.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("13:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Italic follows the bold path, through objEditor.ComplexItalic and then
    ''' ReflectChangesOnDocument.
    ''' </summary>
    Private Sub btnItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItalic.Click
        Try

            objEditor.ComplexItalic = btnItalic.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("14:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatItalic.Click

        Try

            objEditor.ComplexItalic = btnTextFormatItalic.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("15:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Underline follows the same path as bold and italic, through objEditor.ComplexUnderLine.
    ''' </summary>
    Private Sub btnUnderLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnderLine.Click
        Try

            objEditor.ComplexUnderLine = btnUnderLine.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatUnderLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatUnderLine.Click
        Try

            objEditor.ComplexUnderLine = btnTextFormatUnderLine.Checked
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("17:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Alignment is applied to the selection at once. If the button is now checked,
    ''' CheckAlignButton clears all six align buttons and turns this one back on. If it is
    ''' unchecked, the text stays left-aligned and no buttons change.
    ''' </summary>
    Private Sub btnAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlignLeft.Click
        Try

            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
            If btnAlignLeft.Checked Then
                CheckAlignButton(sender)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnAlignLeft_Click, for the TextFormat toolbar's left button.
    ''' </summary>
    Private Sub btnTextFormatAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatAlignLeft.Click
        Try

            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
            If btnTextFormatAlignLeft.Checked Then
                CheckAlignButton(sender)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("19:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking center falls back to left alignment. Example: clicking a checked center button
    ''' clears it, the selection is set to Left, and CheckAlignButton leaves only btnAlignLeft
    ''' checked; the TextFormat left button stays cleared.
    ''' </summary>
    Private Sub btnAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlignCenter.Click
        Try

            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Center
            If btnAlignCenter.Checked Then
                CheckAlignButton(sender)
            Else
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnAlignLeft)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("20:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like btnAlignCenter_Click; its fallback also checks the main btnAlignLeft, not the
    ''' TextFormat one.
    ''' </summary>
    Private Sub btnTextFormatAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatAlignCenter.Click
        Try

            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Center
            If btnTextFormatAlignCenter.Checked Then
                CheckAlignButton(sender)
            Else
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnAlignLeft)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("21:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Right alignment works like center. When checked, it sets Right and makes this button the
    ''' only checked align button; when unchecked, it falls back to Left.
    ''' </summary>
    Private Sub btnAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlignRight.Click
        Try

            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right

            If btnAlignRight.Checked Then
                CheckAlignButton(sender)
            Else
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnAlignLeft)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("22:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' TextFormat twin of btnAlignRight_Click, with the same fallback to btnAlignLeft.
    ''' </summary>
    Private Sub btnTextFormatAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatAlignRight.Click

        Try
            rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right
            If btnTextFormatAlignRight.Checked Then
                CheckAlignButton(sender)
            Else
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                CheckAlignButton(btnAlignLeft)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' objEditor.DecreaseIndent changes objEditor.Indent, and that value is then written to the
    ''' selection's indent.
    ''' </summary>
    Private Sub btnDecreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecreaseIndent.Click
        Try
            objEditor.DecreaseIndent()
            rtbMessageBody.SelectionIndent = objEditor.Indent

        Catch ex As Exception
            objEx.DoMyExceptionEvent("24:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the main handler, so both toolbars share one indent path, and its errors are logged
    ''' with the "24:" prefix.
    ''' </summary>
    Private Sub btnTextFormatDecreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatDecreaseIndent.Click
        Try

            btnDecreaseIndent_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("25:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the decrease handler: objEditor.IncreaseIndent runs first, then
    ''' objEditor.Indent becomes the selection's indent.
    ''' </summary>
    Private Sub btnIncreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncreaseIndent.Click
        Try

            objEditor.IncreaseIndent()
            rtbMessageBody.SelectionIndent = objEditor.Indent

        Catch ex As Exception
            objEx.DoMyExceptionEvent("26:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatIncreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatIncreaseIndent.Click
        Try

            btnIncreaseIndent_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("27:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The direction buttons work as a pair that cannot both be off. Checking RTL right-aligns the
    ''' selection and clears LTR on both toolbars. Unchecking RTL turns both RTL buttons straight
    ''' back on. The align buttons are not touched here.
    ''' </summary>
    Private Sub btnRtlDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRtlDirection.Click
        Try

            If btnRtlDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
                btnTextFormatLtrDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
                btnTextFormatRtlDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("28:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as btnRtlDirection_Click, driven by the TextFormat RTL button.
    ''' </summary>
    Private Sub btnTextFormatRtlDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatRtlDirection.Click
        Try

            If btnTextFormatRtlDirection.Checked Then

                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
                btnTextFormatLtrDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
                btnTextFormatRtlDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("29:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the RTL handler: when checked, it left-aligns the selection and clears both RTL
    ''' buttons; when unchecked, it re-checks both LTR buttons.
    ''' </summary>
    Private Sub btnLtrDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLtrDirection.Click
        Try

            If btnLtrDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                btnRtlDirection.Checked = False
                btnTextFormatRtlDirection.Checked = False
            Else
                btnLtrDirection.Checked = True
                btnTextFormatLtrDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("30:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatLtrDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatLtrDirection.Click
        Try

            If btnTextFormatLtrDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                btnRtlDirection.Checked = False
                btnTextFormatRtlDirection.Checked = False
            Else
                btnLtrDirection.Checked = True
                btnTextFormatLtrDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("31:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checking bullets turns bulleting on for the selection and clears btnNumbering; unchecking
    ''' turns bulleting off. ReflectSelectedTextToEditor then rereads the whole toolbar state, which
    ''' checks btnNumbering again if the line still matches the numbering pattern.
    ''' </summary>
    Private Sub btnBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBullets.Click
        Try

            ''''Reflect Numbering
            If btnBullets.Checked Then
                rtbMessageBody.SelectionBullet = True
                btnNumbering.Checked = False
            Else
                rtbMessageBody.SelectionBullet = False
            End If
            ReflectSelectedTextToEditor()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("32:" & ex.Message)
        End Try
    End Sub
    Private Sub btnTextFormatBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatBullets.Click
        Try

            ' This drop button has no checked state, so it turns the main btnBullets state over
            ' before the shared bullet handler reads it.
            btnBullets.Checked = Not btnBullets.Checked
            btnBullets_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("33:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cut puts the selection on the clipboard, so the paste buttons on both toolbars are enabled.
    ''' </summary>
    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        Try
            ''''cut
            rtbMessageBody.Cut()
            btnPaste.Enabled = True
            btnTextFormatClipboardPaste.Enabled = True

        Catch ex As Exception
            objEx.DoMyExceptionEvent("34:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The TextFormat cut shares the main handler and its paste-enabling.
    ''' </summary>
    Private Sub btnTextFormatClipboardCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatClipboardCut.Click
        Try

            btnCut_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("35:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Copy enables both paste buttons, the same way Cut does.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            ''''Copy
            rtbMessageBody.Copy()
            btnPaste.Enabled = True
            btnTextFormatClipboardPaste.Enabled = True

        Catch ex As Exception
            objEx.DoMyExceptionEvent("36:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatClipboardCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatClipboardCopy.Click

        Try

            btnCopy_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("37:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Paste inserts the clipboard contents at the caret, replacing any selection; the paste
    ''' buttons' enabled state is not changed.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Try

            ''''Paste
            rtbMessageBody.Paste()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try

    End Sub

    Private Sub btnTextFormatClipboardPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatClipboardPaste.Click
        Try

            btnPaste_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("39:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The picked color is stored in objEditor with isHighlightColor set, and then
    ''' ReflectChangesOnDocument runs.
    ''' </summary>
    Private Sub btnTextHighlightColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnTextHighlightColor.SelectedColorChanged
        Try

            ''''Color Pop-up
            objEditor.HighlightColor = btnTextHighlightColor.SelectedColor
            objEditor.isHighlightColor = True

            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)
        End Try
    End Sub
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
    ''' The picked font color is stored with isFontColor set. DefaultColor is never assigned, so it
    ''' equals Color.Empty, and strmsgTextColor changes only for a real color. Color.Name gives a
    ''' known name, such as "Red" for Color.Red, or a hex ARGB string for other colors.
    ''' </summary>
    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontColor.Click
        Try

            ''''Color Pop-up
            objEditor.FontColor = btnFontColor.SelectedColor
            objEditor.isFontColor = True

            Dim DefaultColor As System.Drawing.Color
            If objEditor.FontColor <> DefaultColor Then
                strmsgTextColor = objEditor.FontColor.Name
            End If
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A color change runs the same steps as a click, so both events update objEditor and
    ''' strmsgTextColor.
    ''' </summary>
    Private Sub btnFontColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnFontColor.SelectedColorChanged
        Try

            btnFontColor_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' TextFormat copy of btnFontColor_Click, reading this toolbar's picker and writing the same
    ''' strmsgTextColor.
    ''' </summary>
    Private Sub btnTextFormatFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatFontColor.Click
        Try


            objEditor.FontColor = btnTextFormatFontColor.SelectedColor
            objEditor.isFontColor = True
            Dim DefaultColor As System.Drawing.Color
            If objEditor.FontColor <> DefaultColor Then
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

#End Region

End Class
