''' <summary>
''' Asks for a folder name, which the caller reads from strFolderName after the form closes; an
''' empty value means cancelled. OK closes the form only when the name is not blank and bolflag is
''' True. Otherwise it shows a keyed message with "###" turned into line breaks.
''' </summary>
Public Class frmNewOutlookFolder
    Public strFolderName As String = ""
    ''' <summary>
    ''' Must be True for OK to accept a name; otherwise message 28 is shown and the form stays open.
    ''' </summary>
    Public bolflag As Boolean
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.txtFolderName.Text.Trim = "" Then
            MessageBox.Show(objGlobalKeys.GetKey(27, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Outlook Express", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If bolflag = False Then
                MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Outlook Express", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Stored trimmed, before Close, so the caller can read it afterwards.
            strFolderName = Me.txtFolderName.Text.Trim
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so that a cancel reads as empty even if a name was stored earlier.
        strFolderName = ""
        Me.Close()
    End Sub
End Class
