' Supports the editing side of the message composer: it keeps the cut, copy and paste buttons in
' step with the clipboard and the body selection, keeps the format editor and the rich text body
' in sync, places the form on screen, spell-checks the body through a hidden Word instance, and
' fills the composer from a stored message. FillMessage reads TempMessageState, intMessageID and
' strAttachment, which other members of the form must set first. Most handlers catch errors and
' pass the message to objEx with a numeric prefix instead of letting them escape.
Partial Public Class frmCreateMessageSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The clipboard timer and the selection handler switch these buttons on and off.
    ''' </summary>
    Private WithEvents btnPaste As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnCut As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnCopy As ComponentFactory.Krypton.Toolkit.KryptonButton

#Region "EditingMessages"

    ''' <summary>
    ''' This timer only ever disables buttons. Cut and copy are enabled again by
    ''' rtbMessageBody_SelectionChanged.
    ''' </summary>
    Private Sub tmrClipboard_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClipboard.Tick
        Try
            ' All three conditions must hold: no clipboard text, body not focused and nothing
            ' selected.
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
            ' When CopyFormat is set, the document is updated before its selection is read back
            ' into the editor. Reversing the calls would show the editor the old formatting.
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
            ' While a format is being copied, a selection change applies that format instead of
            ' refreshing the editor. Cut and copy are then left as they are.
            If objEditor.CopyFormat = False Then
                ReflectSelectedTextToEditor()
                ' Cut and copy are available exactly when at least one character is selected.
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
            ' This centres the form horizontally. For example, a 1920-pixel screen and a
            ' 1000-pixel form give x = 460. The "/" operator yields a Double, which is rounded
            ' when stored in the Integer.
            Dim x As Integer = (My.Computer.Screen.Bounds.Width - Me.Width) / 2
            Me.Location = New Point(x, 0)
            ' The height leaves room for frmExams plus a 30-pixel margin.
            Me.Height = (My.Computer.Screen.Bounds.Height - frmExams.Height) - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("76:" & ex.Message)
        End Try
    End Sub

    Private Sub btnReviewSpelling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReviewSpelling.Click
        ' A body made only of spaces or line breaks also counts as empty.
        If String.IsNullOrEmpty(rtbMessageBody.Text) Or rtbMessageBody.Text.Trim = "" Then
            MsgBox("لا يوجد محتوى للتدقيق")
            Exit Sub
        End If
        SpellDicWord()
    End Sub

    Public Sub SpellDicWord()
        ' Errors from any Word call are passed over and the next line runs; the completion
        ' message is shown only when no step failed.
        On Error Resume Next
        Dim objAppWord, objDocWord As Object
        objAppWord = CreateObject("Word.Application")
        objAppWord.Visible = False
        objDocWord = objAppWord.Documents.Add
        Dim objRG As Object = objDocWord.Range
        objRG.Text = rtbMessageBody.Text
        objDocWord.Activate()
        ' Word's own spelling dialog runs here, and the user's corrections land in the Word range.
        objDocWord.CheckSpelling()
        Dim arrTrimChars() As Char = {vbCr, vbLf}
        ' The Word range ends with a paragraph mark. Trimming CR and LF from both ends keeps it
        ' from being added to the body.
        rtbMessageBody.Text = objDocWord.Range.Text.Trim(arrTrimChars)
        ' The temporary document is discarded unsaved, and the hidden Word instance is closed.
        objDocWord.Close(SaveChanges:=False)
        objAppWord.Quit()
        If Err.Number <> 0 Then Exit Sub
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            MessageBox.Show(".تم الإنتهاء من التدقيق", "التدقيق الإملائي", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        MessageBox.Show("The spelling check is complete.", "Spell Checker", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub FillMessage()
        'reply or forword
        Dim MessageTbl As DataTable
        Dim arrTotalAttach() As String
        Dim arrSplits() As String
        Dim objNew As ListViewItem
        Dim Attach As String

        If TempMessageState = eMessageState.Update Then

            ' Rows(0) requires the ID to match a stored message.
            MessageTbl = OutlookDB.GetOneMessage(intMessageID)
            If MessageTbl.Rows(0).Item("msgAttachment") IsNot DBNull.Value Then
                strAttachment = MessageTbl.Rows(0).Item("msgAttachment")

                ' The trailing separator is removed before splitting so it does not yield an empty
                ' item. Each path shows only its text after the last backslash. For example,
                ' "C:\a\x.doc;D:\y.pdf;" lists "x.doc" and "y.pdf".
                If strAttachment.EndsWith(";") Then
                    strAttachment = strAttachment.Remove(strAttachment.Length - 1, 1)
                End If

                arrTotalAttach = strAttachment.Split(";")
                For Each Attach In arrTotalAttach
                    arrSplits = Attach.Split("\")
                    objNew = lstViewAttach.Items.Add(arrSplits(arrSplits.Length - 1))
                    objNew.ImageIndex = 0
                Next
                ' The separator is put back so strAttachment keeps its trailing ";".
                strAttachment = strAttachment + ";"

            End If


            txtTo.Text = CheckNullToStr(MessageTbl.Rows(0).Item("msgTo"))
            txtSubject.Text = CheckNullToStr(MessageTbl.Rows(0).Item("msgSubject"))
            If MessageTbl.Rows(0).Item("msgBody") IsNot DBNull.Value Then

                ' Only an edited message restores its recipient and subject. Its body gets a
                ' leading line break.
                rtbMessageBody.Text = CheckNullToStr(vbCrLf & MessageTbl.Rows(0).Item("msgBody"))

            End If


        ElseIf intMessageID <> 0 Then

            MessageTbl = OutlookDB.GetOneMessage(intMessageID)
            If MessageTbl.Rows(0).Item("msgAttachment") IsNot DBNull.Value Then
                strAttachment = MessageTbl.Rows(0).Item("msgAttachment")

                If strAttachment.EndsWith(";") Then
                    strAttachment = strAttachment.Remove(strAttachment.Length - 1, 1)
                End If

                arrTotalAttach = strAttachment.Split(";")
                For Each Attach In arrTotalAttach
                    arrSplits = Attach.Split("\")
                    objNew = lstViewAttach.Items.Add(arrSplits(arrSplits.Length - 1))
                    objNew.ImageIndex = 0
                Next
                strAttachment = strAttachment + ";"

            End If

            If MessageTbl.Rows(0).Item("msgBody") IsNot DBNull.Value Then
                Dim originalStr = vbCr & vbCr & vbCr & " --Original Message --" & vbCrLf

                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    ' The Arabic marker replaces the whole prefix, including the three leading
                    ' carriage returns.
                    originalStr = "-- الرسالة الأصلية  --" & vbCrLf
                End If

                rtbMessageBody.Text = originalStr & MessageTbl.Rows(0).Item("msgBody")

            End If

        End If

    End Sub

#End Region

End Class
