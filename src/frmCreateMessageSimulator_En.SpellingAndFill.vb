' Adds two routines to the message-composing form: one spell-checks the body in a hidden Word
' instance and writes the result back, the other fills the form from a stored message fetched by
' intMessageID. TempMessageState picks how FillMessage uses that message: in Update mode it loads
' recipient, subject and body for editing, otherwise it quotes the body under an "original
' message" header. Both modes list attachment file names and keep the full path list in
' strAttachment.
Imports System.Data.SqlServerCe
Partial Public Class frmCreateMessageSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Semicolon-separated full attachment paths, which FillMessage leaves ending in ";".
    ''' </summary>
    Private strAttachment As String
    Private TempMessageState As eMessageState
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lstViewAttach As System.Windows.Forms.ListView
    Friend WithEvents rtbMessageBody As System.Windows.Forms.RichTextBox

    Public Sub SpellDicWord()
        ' Any failing step, such as Word not being installed, is skipped silently, and the
        ' completion message is then left out.
        On Error Resume Next
        Dim delimeter(1) As Char
        Dim wrdDoc As Object
        ' Word is late-bound through COM, so every member call below is resolved only at run time.
        Dim wrdApp As Object = CreateObject("Word.Application")
        Dim tempBody As String
        wrdApp.Visible = False
        wrdDoc = wrdApp.Documents.Add
        Dim rng As Object = wrdDoc.Range
        rng.Text = rtbMessageBody.Text
        wrdDoc.Activate()
        ' Shows Word's spelling dialog and waits until the user finishes.
        wrdDoc.CheckSpelling()
        ' CR and LF are trimmed from both ends because Word's range text ends with a paragraph
        ' mark that the original body did not have.
        delimeter(0) = vbCr
        delimeter(1) = vbLf
        tempBody = rtbMessageBody.Text
        rtbMessageBody.Text = wrdDoc.Range.Text.Trim(delimeter)
        wrdDoc.Close(SaveChanges:=False)
        wrdApp.Quit()
        ' Err.Number keeps the last error raised by any step above, so one failure anywhere
        ' suppresses the completion message.
        If Err.Number <> 0 Then Exit Sub

        If objGlobalCandidate.CAN_Language = AgcaFile2.Language.Arabic Then
            MessageBox.Show(".تم الإنتهاء من التدقيق", "التدقيق الإملائي", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The spelling check is complete.", "Spell Checker", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Public Sub FillMessage()

        If TempMessageState = eMessageState.Update Then

            Dim MsgDetails As DataTable = OutlookDB.GetOneMessage(intMessageID)
            Dim arrAttachment() As String, arrAttachrecord() As String
            ' A null attachment column leaves strAttachment and the list view unchanged.
            If Not (MsgDetails.Rows(0)("msgAttachment") Is DBNull.Value) Then
                strAttachment = MsgDetails.Rows(0)("msgAttachment")
                ' Dropping the trailing ";" keeps Split from adding an empty entry, e.g.
                ' "C:\a\x.txt;D:\y.doc;" gives two items.
                If strAttachment.EndsWith(";") Then
                    strAttachment = strAttachment.Remove(strAttachment.Length - 1, 1)
                End If
                arrAttachment = strAttachment.Split(";")

                For Each strArray As String In arrAttachment
                    ' Only the part after the last backslash is listed, so the example shows
                    ' "x.txt" and "y.doc", and a path without a backslash is shown whole.
                    arrAttachrecord = strArray.Split("\")
                    Dim lstitem As ListViewItem = lstViewAttach.Items.Add(arrAttachrecord(arrAttachrecord.Length - 1))
                    lstitem.ImageIndex = 0
                Next
                ' Restores the trailing ";" so strAttachment keeps the stored format.
                strAttachment = strAttachment & ";"
            End If

            ' Recipient and subject are filled whether or not the body is null.
            txtTo.Text = CheckNullToStr(MsgDetails.Rows(0)("msgTo"))
            txtSubject.Text = CheckNullToStr(MsgDetails.Rows(0)("msgSubject"))
            If Not (MsgDetails.Rows(0)("msgBody") Is DBNull.Value) Then
                rtbMessageBody.Text = CheckNullToStr(vbCrLf & MsgDetails.Rows(0)("msgBody"))

            End If
        Else
            ' An ID of 0 means there is no referenced message, and the form stays empty.
            If intMessageID <> 0 Then
                Dim refDetails As DataTable = OutlookDB.GetOneMessage(intMessageID)
                Dim whatreplystring As String
                Dim arrAttachment() As String, arrAttachrecord() As String
                If Not (refDetails.Rows(0)("msgAttachment") Is DBNull.Value) Then
                    strAttachment = refDetails.Rows(0)("msgAttachment")

                    If strAttachment.EndsWith(";") Then
                        strAttachment = strAttachment.Remove(strAttachment.Length - 1, 1)
                    End If

                    arrAttachment = strAttachment.Split(";")

                    For Each strArray As String In arrAttachment
                        arrAttachrecord = strArray.Split("\")
                        Dim lstitem As ListViewItem = lstViewAttach.Items.Add(arrAttachrecord(arrAttachrecord.Length - 1))
                        lstitem.ImageIndex = 0
                    Next
                    strAttachment = strAttachment & ";"
                End If
                If Not (refDetails.Rows(0)("msgBody") Is DBNull.Value) Then
                    ' The English header has three blank lines before it, but the Arabic header
                    ' replaces the whole string and has none.
                    whatreplystring = vbCr & vbCr & vbCr & " --Original Message --" & vbCrLf
                    If objGlobalCandidate.CAN_Language = AgcaFile2.Language.Arabic Then
                        whatreplystring = "-- الرسالة الأصلية  --" & vbCrLf
                    End If
                    ' In this branch only the body is filled, and recipient and subject are left
                    ' as they were.
                    rtbMessageBody.Text = whatreplystring & refDetails.Rows(0)("msgBody")
                End If
            End If
        End If
    End Sub

End Class
