' Keeps the message body rich text box and two parallel sets of formatting controls, a main
' toolbar and a Text Format tab, in step through a shared editor state object, objEditor. Clicks
' on bold, italic, underline or highlight write into objEditor, and then ReflectChangesOnDocument
' pushes that state to every paired control and onto the current selection.
' ReflectSelectedTextToEditor runs the other way: it reads the selection's font, colours,
' alignment, bullets and numbering back into objEditor and the controls. Alignment, direction,
' indent, bullet and clipboard buttons act on the text box directly, and most Text Format handlers
' hand off to their main-toolbar twin. ReplaceAll drives find and replace through the selection,
' and the paragraph mark helpers are built on it. Every handler catches its own exceptions and
' reports them through objEx with a distinct numeric prefix.
Imports System.Data.SqlServerCe
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Navigator
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports AgcaUIObjectRtb
Imports AgcaWordProcessingTextEditor

Partial Public Class frmCreateMessageSimulator
    Inherits KryptonForm

#Region "Text Format Tab"
#Region "Clipboard Section"
#Region "Function"
    ''' <summary>
    ''' Applies objEditor's current state in two steps. First it mirrors font name, size, bold,
    ''' italic, underline and both colours onto the paired main and Text Format controls. Then, only
    ''' when the selection has a single font, it writes style, offset, colours and case changes onto
    ''' the selected text. Handlers set one objEditor field before calling this, so every other
    ''' field must already hold the wanted value, usually loaded by ReflectSelectedTextToEditor.
    ''' </summary>
    Private Sub ReflectChangesOnDocument()
        ' Starts as zero, which is FontStyle.Regular, and each flag below ORs in one more style.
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
            ' RichTextBox.SelectionFont is Nothing when the selection mixes fonts; in that case
            ' only the controls are updated and the text is left as it is.
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                If objEditor.ComplexBold = True Then
                    ' Assigned rather than ORed because this is the first flag tested and
                    ' newFontStyle is still Regular. Example: with bold and underline set, the
                    ' value becomes Bold, then Bold Or Underline.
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

                ' Subscript wins if both flags are set. The -10 and 3 offsets are the same values
                ' ReflectSelectedTextToEditor compares against to read the flags back, so the two
                ' places must change together.
                If objEditor.SubScript = True Then
                    Me.rtbMessageBody.SelectionCharOffset = -10
                ElseIf objEditor.SupperScript = True Then
                    Me.rtbMessageBody.SelectionCharOffset = 3
                Else
                    Me.rtbMessageBody.SelectionCharOffset = 0
                End If


                ' Colours are pushed onto the text only when their is-flag is set, so a plain bold
                ' click does not repaint the selection with the toolbar colour.
                If objEditor.isFontColor = True Then
                    Me.rtbMessageBody.SelectionColor = objEditor.FontColor
                End If

                If objEditor.isHighlightColor = True Then
                    Me.rtbMessageBody.SelectionBackColor = objEditor.HighlightColor
                End If

                ' At most one case change is applied per call, in this order of priority;
                ' assigning SelectedText replaces the selection with the converted string.
                If objEditor.Lower = True Then
                    rtbMessageBody.SelectedText = objEditor.ToLower(rtbMessageBody.SelectedText)
                ElseIf objEditor.Upper = True Then
                    rtbMessageBody.SelectedText = objEditor.ToUpper(rtbMessageBody.SelectedText)
                ElseIf objEditor.CapitalizeEachWord = True Then
                    rtbMessageBody.SelectedText = objEditor.ToCapitalize(rtbMessageBody.SelectedText)
                ElseIf objEditor.Toogle = True Then
                    rtbMessageBody.SelectedText = objEditor.ToToogle(rtbMessageBody.SelectedText)
                End If

                ' Runs after the case change so the font style lands on the replaced text.
                objEditor.SetSelectionFont(rtbMessageBody, newFontStyle)

                ' Runs last, after every objEditor flag above has been read and applied.
                Me.objEditor.FunctionVariablesDefaultValues()
            End If
            ' Returns keyboard focus to the text box after a toolbar click.
            rtbMessageBody.Focus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selection's formatting into objEditor and then mirrors it on both control sets,
    ''' the reverse of ReflectChangesOnDocument. Beyond font state, it also derives the alignment,
    ''' direction, bullet and numbering buttons from the line that holds the caret.
    ''' </summary>
    Private Sub ReflectSelectedTextToEditor()
        Dim currentLineNumber As Integer
        Dim nextLinenumber As Integer
        Dim currentFontSize As Integer = 11
        Try

            ' With a mixed-font selection, the previous objEditor font values are kept and shown
            ' on the controls.
            If rtbMessageBody.SelectionFont IsNot Nothing Then
                currentFontSize = rtbMessageBody.SelectionFont.Size

                objEditor.ComplexFontName = clsSimFont.ChosenName(rtbMessageBody.SelectionFont)
                objEditor.ComplexFontSize = rtbMessageBody.SelectionFont.Size
                objEditor.ComplexBold = rtbMessageBody.SelectionFont.Bold
                objEditor.ComplexItalic = rtbMessageBody.SelectionFont.Italic
                objEditor.ComplexUnderLine = rtbMessageBody.SelectionFont.Underline
                objEditor.StrikeThrough = rtbMessageBody.SelectionFont.Strikeout
                ' An offset of -10 or 3 matches what ReflectChangesOnDocument writes; any other
                ' offset reads as neither. The 1 or 0 result becomes True or False on assignment.
                objEditor.SubScript = If(Me.rtbMessageBody.SelectionCharOffset = -10, 1, 0)
                objEditor.SupperScript = If(Me.rtbMessageBody.SelectionCharOffset = 3, 1, 0)
                objEditor.FontColor = rtbMessageBody.SelectionColor
                objEditor.HighlightColor = rtbMessageBody.SelectionBackColor

            End If

            ' Case-change flags are cleared so that a later ReflectChangesOnDocument call does not
            ' rewrite the newly selected text.
            objEditor.Lower = False
            objEditor.Upper = False
            objEditor.Toogle = False
            objEditor.CapitalizeEachWord = False

            ddlFont.Text = objEditor.ComplexFontName.ToString
            ddlTextFormatFont.Text = objEditor.ComplexFontName.ToString
            ddlFontSize.Text = objEditor.ComplexFontSize.ToString
            ddlTextFormatFontSize.Text = objEditor.ComplexFontSize.ToString
            btnBold.Checked = objEditor.ComplexBold
            btnTextFormatBold.Checked = objEditor.ComplexBold
            btnItalic.Checked = objEditor.ComplexItalic
            btnTextFormatItalic.Checked = objEditor.ComplexItalic
            btnUnderLine.Checked = objEditor.ComplexUnderLine
            btnTextFormatUnderLine.Checked = objEditor.ComplexUnderLine
            btnFontColor.SelectedColor = objEditor.FontColor
            btnTextFormatFontColor.SelectedColor = objEditor.FontColor
            ' The highlight buttons are left as they are when the selection's back colour equals
            ' this one RGB value, so that colour is never copied onto them.
            If Not objEditor.HighlightColor = (ColorTranslator.FromOle(RGB(255, 220, 0))) Then
                btnTextHighlightColor.SelectedColor = objEditor.HighlightColor
                btnTextFormatTextHighlightColor.SelectedColor = objEditor.HighlightColor
            End If

            ' Left alignment also checks left-to-right direction, and right alignment checks
            ' right-to-left. Centre leaves the direction buttons as they were.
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

            ' Only the main bullet button is synced; the Text Format bullet button has no checked
            ' state.
            If rtbMessageBody.SelectionBullet = True Then
                btnBullets.Checked = True
            Else
                btnBullets.Checked = False
            End If

            Dim selectStart As Integer = rtbMessageBody.GetFirstCharIndexOfCurrentLine()
            currentLineNumber = rtbMessageBody.GetLineFromCharIndex(selectStart)
            nextLinenumber = rtbMessageBody.GetFirstCharIndexFromLine(currentLineNumber + 1)

            ' The unescaped dot matches any character. The first pattern accepts one digit from 1
            ' to 9, any character and a space, such as "3. "; the second needs two digits, any
            ' character, a space and a word. The match may sit anywhere in the line, not only at
            ' its start.
            Dim m As Match
            If nextLinenumber < 0 Then
                m = Regex.Match(rtbMessageBody.Text.Substring(selectStart), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            Else
                m = Regex.Match(rtbMessageBody.Text.Substring(selectStart, nextLinenumber - selectStart), "[1-9]. |[1-9][0-9]. ([A-Za-z0-9\-]+)")
            End If


            ' A successful match checks the numbering button; no match unchecks it.
            If m.Length > 0 Then
                btnNumbering.Checked = True
            Else
                btnNumbering.Checked = False
            End If

            rtbMessageBody.Focus()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("7:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the alignment buttons on both toolbars, then flips the given one. The flip
    ''' reads the already-cleared state, so the given button always ends
    ''' up checked. A sender that is not a KryptonCheckButton fails the cast and is reported as
    ''' "8:".
    ''' </summary>
    Private Sub CheckAlignButton(ByVal btn As Object)
        Try
            btnAlignLeft.Checked = False
            btnAlignRight.Checked = False
            btnAlignCenter.Checked = False
            btnTextFormatAlignLeft.Checked = False
            btnTextFormatAlignRight.Checked = False
            btnTextFormatAlignCenter.Checked = False
            CType(btn, KryptonCheckButton).Checked = Not CType(btn,
                KryptonCheckButton).Checked

        Catch ex As Exception
            objEx.DoMyExceptionEvent("8:" & ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Performs either one find-and-replace step or a full replace. Find selects the text it finds,
    ''' so the code tells a hit from a miss by the selection length rather than by Find's return
    ''' value. That is why SelectionLength is set to zero before each search.
    ''' </summary>
    Public Sub ReplaceAll(ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceAll As Boolean,
                          ByVal MatchCase As Boolean, ByVal WholeWord As Boolean,
                          Optional ByVal bolShowMessage As Boolean = True)
        Try
            ' Single step: replaces the first match that Find selects, if there is one.
            If ReplaceAll = False Then
                'If Search next button is clicked
                rtbMessageBody.SelectionLength = 0
                If MatchCase Then
                    If WholeWord Then
                        rtbMessageBody.Find(FindText, RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord)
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
                'Replacing Text based on Selection
                If Not rtbMessageBody.SelectionLength = 0 Then
                    rtbMessageBody.SelectedText = ReplaceText
                End If

            ElseIf ReplaceAll = True Then
                ' These Find overloads search from the start of the text each time, so every pass
                ' replaces the first remaining match. The upper bound is read once when the loop
                ' starts, which caps the passes at the original length plus one. A miss leaves the
                ' selection empty and ends the loop early. Example: "a-b-c" with "-" to "+"
                ' replaces twice and stops on the third search.
                For index As Integer = 0 To rtbMessageBody.TextLength
                    rtbMessageBody.SelectionLength = 0

                    If MatchCase Then
                        If WholeWord Then
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord)
                        Else
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.MatchCase)
                        End If
                    Else
                        If WholeWord Then
                            rtbMessageBody.Find(FindText, RichTextBoxFinds.WholeWord)
                        Else
                            ' An exception from this one Find call is swallowed; the selection
                            ' stays empty, so the loop stops.
                            Try
                                rtbMessageBody.Find(FindText)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    'Replacing Text based on Selection
                    If rtbMessageBody.SelectionLength = 0 Then
                        Exit For
                    Else
                        rtbMessageBody.SelectedText = ReplaceText
                    End If
                Next

                Return
            Else

                Return

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Places character 182 before every Chr(13). It goes through a temporary "~" because each
    ''' replace pass restarts the search at the start of the text, so inserting character 182 plus
    ''' Chr(13) directly would find the inserted Chr(13) again. Example: "a", Chr(13), "b" becomes
    ''' "a", 182, "~", "b" and then "a", 182, Chr(13), "b". The second pass turns every "~" in the
    ''' text into Chr(13), including any that were there before.
    ''' </summary>
    Private Sub AddPargtaphmark()
        Try
            Me.ReplaceAll(Chr(13), Convert.ToChar(182).ToString & "~", True, False, False, False)
            Me.ReplaceAll("~", Chr(13), True, False, False, False)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every character 182; the Chr(13) characters they sat before stay in place.
    ''' </summary>
    Private Sub RemovePargtaphmark()
        Try
            Me.ReplaceAll(Convert.ToChar(182).ToString, "", True, False, False, False)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try
    End Sub

#Region "Font Section"
    ''' <summary>
    ''' Copies the button's checked state into objEditor, and ReflectChangesOnDocument then applies
    ''' it and syncs the Text Format twin. The other bold, italic and underline handlers below
    ''' follow the same pattern, each with its own field.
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
    ''' Driven by the Text Format button; after the call, both bold buttons show the same state.
    ''' </summary>
    Private Sub btnTextFormatBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatBold.Click
        Try
            objEditor.ComplexBold = btnTextFormatBold.Checked
            ReflectChangesOnDocument()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("13:" & ex.Message)
        End Try
    End Sub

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
#End Region

#Region "Paragraph Section"
    ''' <summary>
    ''' Alignment is applied first, and then the button group is reset so that only the clicked
    ''' button stays checked. When the click leaves the button unchecked, the text stays left
    ''' aligned and no alignment button is checked.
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
    ''' Unchecking centre falls back to left alignment and checks the main-toolbar left button, not
    ''' the sender.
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
    ''' The fallback checks the main-toolbar left button, so the Text Format left button stays
    ''' cleared.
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
    ''' Same fallback as centre: an unchecked right button returns the paragraph to left alignment.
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
    ''' objEditor keeps a single indent value that DecreaseIndent adjusts. That value, not the
    ''' paragraph's current indent, is written to the selection, so a click on a differently
    ''' indented paragraph starts from objEditor's last value.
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
    ''' Hands off to the main handler; its own catch reports with its prefix, so this outer catch
    ''' seldom fires.
    ''' </summary>
    Private Sub btnTextFormatDecreaseIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatDecreaseIndent.Click
        Try
            btnDecreaseIndent_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("25:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' As with decrease, the new indent comes from objEditor's running value, not from the
    ''' selection.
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
    ''' Checking RTL right-aligns the selection and clears the LTR button. A click that would
    ''' uncheck RTL instead forces both RTL buttons back on, so a direction is left only by choosing
    ''' the other one. Alignment buttons are not touched here.
    ''' </summary>
    Private Sub btnRtlDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRtlDirection.Click
        Try
            If btnRtlDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
                btnTextFormatRtlDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
                btnTextFormatRtlDirection.Checked = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("28:" & ex.Message)
        End Try
    End Sub

    Private Sub btnTextFormatRtlDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatRtlDirection.Click
        Try
            If btnTextFormatRtlDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Right
                btnLtrDirection.Checked = False
                btnTextFormatRtlDirection.Checked = False
            Else
                btnRtlDirection.Checked = True
                btnTextFormatRtlDirection.Checked = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("29:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the RTL handler: checking LTR left-aligns the selection and clears the main RTL
    ''' button, and an uncheck is undone on both LTR buttons.
    ''' </summary>
    Private Sub btnLtrDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLtrDirection.Click
        Try
            If btnLtrDirection.Checked Then
                rtbMessageBody.SelectionAlignment = HorizontalAlignment.Left
                btnRtlDirection.Checked = False
                btnTextFormatLtrDirection.Checked = False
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
                btnTextFormatLtrDirection.Checked = False
            Else
                btnLtrDirection.Checked = True
                btnTextFormatLtrDirection.Checked = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("31:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Bullets and numbering are kept exclusive on the buttons. After the change,
    ''' ReflectSelectedTextToEditor re-reads the line, which recomputes both buttons from the text.
    ''' </summary>
    Private Sub btnBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBullets.Click
        Try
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
#End Region

    ''' <summary>
    ''' Cut and copy enable both paste buttons after placing the selection on the clipboard.
    ''' </summary>
    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        Try
            rtbMessageBody.Cut()
            btnPaste.Enabled = True
            btnTextFormatClipboardPaste.Enabled = True

        Catch ex As Exception
            objEx.DoMyExceptionEvent("34:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hands off to the main cut handler, so both paste buttons are enabled the same way.
    ''' </summary>
    Private Sub btnTextFormatClipboardCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFormatClipboardCut.Click
        Try
            btnCut_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("35:" & ex.Message)
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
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
    ''' The rich text box's Paste inserts the clipboard contents at the caret, replacing any
    ''' selection.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Try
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
#End Region
#End Region

#Region "Control Panel Area"
    ''' <summary>
    ''' Setting isHighlightColor lets ReflectChangesOnDocument write the colour onto the selection
    ''' as back colour; without the flag, only the buttons would change. Only the main highlight
    ''' button is handled here.
    ''' </summary>
    Private Sub btnTextHighlightColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ColorEventArgs) Handles btnTextHighlightColor.SelectedColorChanged
        Try
            objEditor.HighlightColor = btnTextHighlightColor.SelectedColor
            objEditor.isHighlightColor = True
            ReflectChangesOnDocument()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)
        End Try
    End Sub
#End Region
End Class
