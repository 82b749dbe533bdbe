' Builds a mail rule from the message currently selected in the main simulator window. On load it
' reads the message id from the selected list item's Tag, looks up that message and its sender
' contact, then fills the sender label, the subject box and the recipient combo from the full
' contact list. Checkbox changes re-evaluate whether OK may be pressed, and the combo selection
' maps back to a contact id by row index. OK passes every choice to OutlookDB.NewRule, shows a
' confirmation and closes the form. Errors go to the exception register with a numeric prefix that
' tells the handlers apart.
Imports TAGIAGC
Imports FenlaNia.OutlookDB
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.SqlServerCe
Imports TAGICITMSG

Public Class frmCreateRule
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' Stays 0 when no single message is selected or the message lookup returns no rows, and that 0
    ''' is then passed to NewRule as the sender contact.
    ''' </summary>
    Dim intContactID As Integer = 0
    Dim strMessageSubject As String
    Dim DTOneContact As DataTable
    Dim DTAllContact As DataTable
    ''' <summary>
    ''' -1 means no recipient contact is chosen; cmbSentTo_SelectedIndexChanged keeps it in step
    ''' with the combo.
    ''' </summary>
    Dim intSentToContact As Integer = -1


    Private Sub frmCreateRule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The Arabic and English main windows are separate forms, so the selected message is
            ' read from whichever one matches the candidate language; both branches otherwise run
            ' the same steps.
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                If frmOutLookMainSimulator.lstViewMessages.SelectedItems.Count = 1 Then
                    Dim intMessageID As Integer = frmOutLookMainSimulator.lstViewMessages.SelectedItems(0).Tag

                    ' A Tag of 0 ends loading early, leaving the sender label, subject and
                    ' recipient list unfilled.
                    If intMessageID = 0 Then
                        Exit Sub
                    End If

                    Dim DTOneMessage As DataTable = OutlookDB.GetOneMessage(intMessageID)

                    If DTOneMessage.Rows.Count > 0 Then

                        intContactID = CheckNull(DTOneMessage.Rows(0).Item("msgFromContact_ID"))
                        strMessageSubject = DTOneMessage.Rows(0).Item("msgSubject")
                        DTOneContact = OutlookDB.GetContactByID(intContactID)
                        FillData()
                    End If
                End If
            Else
                If frmOutLookMainSimulator_En.lstViewMessages.SelectedItems.Count = 1 Then
                    Dim intMessageID As Integer = frmOutLookMainSimulator_En.lstViewMessages.SelectedItems(0).Tag
                    If intMessageID = 0 Then
                        Exit Sub
                    End If

                    Dim DTOneMessage As DataTable = OutlookDB.GetOneMessage(intMessageID)
                    If DTOneMessage.Rows.Count > 0 Then

                        intContactID = CheckNull(DTOneMessage.Rows(0).Item("msgFromContact_ID"))
                        strMessageSubject = DTOneMessage.Rows(0).Item("msgSubject")
                        DTOneContact = OutlookDB.GetContactByID(intContactID)
                        FillData()
                    End If
                End If

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub


    Public Sub FillData()
        Dim i As Integer

        Try
            ' The sender name and subject are filled only when exactly one contact row comes back;
            ' zero or several rows show a placeholder name and leave the subject empty. The name
            ' parts are joined with single spaces, so an empty middle name gives a double space.
            If (DTOneContact.Rows.Count = 1) Then
                chkbSenderEmail.Text = DTOneContact.Rows(0).Item("cnt_FirstName") & " " & DTOneContact.Rows(0).Item("cnt_middleName") & " " & DTOneContact.Rows(0).Item("cnt_LastName")
                txtSubjectEmail.Text = strMessageSubject
            Else
                chkbSenderEmail.Text = "Sample User"
            End If


            ' Combo items are added in the same order as the DTAllContact rows, which lets the
            ' selection handler use SelectedIndex directly as a row index; sorting or filtering
            ' the combo would break that mapping.
            DTAllContact = OutlookDB.GetAllContacts

            For i = 0 To DTAllContact.Rows.Count - 1
                cmbSentTo.Items.Add(DTAllContact.Rows(i).Item("cnt_FirstName") & " " & DTAllContact.Rows(i).Item("cnt_middleName") & " " & DTAllContact.Rows(i).Item("cnt_LastName"))
            Next
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the folder list modally; this handler reads nothing back from it.
    ''' </summary>
    Private Sub btnSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFolder.Click
        frmListOutlookFolders.ShowDialog()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try

            ' The checkbox states choose which conditions and actions are active; unchecked
            ' conditions still pass their values, for example -1 for the recipient.
            OutlookDB.NewRule(chkbSenderEmail.Checked, intContactID, chkbSubject.Checked, txtSubjectEmail.Text, chkbSentTo.Checked, intSentToContact, chkbAlertWindows.Checked, chkbPlaySound.Checked, chkbMoveItemFolder.Checked, intMessageFolder)
            ' The confirmation text comes from a language key with "@@@" replaced by the sender
            ' label, which reads "Sample User" when no single contact was found.
            TAGICITMessage.Show(objGlobalKeys.GetKey("key_rule_creation", TAGICITLanguage.[Nothing]).Replace("@@@", chkbSenderEmail.Text), MessageBoxButtons.OK, MessageBoxIcon.Information, FormStartPosition.CenterScreen, False)
            Me.Close()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try

    End Sub

    Private Sub cmbSentTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSentTo.SelectedIndexChanged
        Try

            ' SelectedIndex is -1 when nothing is selected, which resets the sentinel.
            If cmbSentTo.SelectedIndex >= 0 Then
                intSentToContact = DTAllContact.Rows(cmbSentTo.SelectedIndex).Item("cnt_id")
            Else
                intSentToContact = -1

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each checkbox handler only re-evaluates the OK button.
    ''' </summary>
    Private Sub chkbSenderEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbSenderEmail.CheckedChanged
        btnOkEnabeld()
    End Sub

    Private Sub chkbSubject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbSubject.CheckedChanged
        btnOkEnabeld()
    End Sub

    Private Sub chkbSentTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbSentTo.CheckedChanged
        btnOkEnabeld()
    End Sub

    Private Sub chkbAlertWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbAlertWindows.CheckedChanged
        btnOkEnabeld()
    End Sub
    Private Sub chkbPlaySound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbPlaySound.CheckedChanged
        btnOkEnabeld()
    End Sub

    Private Sub chkbMoveItemFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbMoveItemFolder.CheckedChanged
        btnOkEnabeld()
    End Sub


    ''' <summary>
    ''' OK is enabled only when at least one condition (sender, subject, recipient) and at least one
    ''' action (alert, sound, move) are checked; subject plus play sound enables it, subject alone
    ''' does not. Any error disables it.
    ''' </summary>
    Public Sub btnOkEnabeld()
        Try
            If (chkbSenderEmail.Checked Or chkbSubject.Checked Or chkbSentTo.Checked) And (chkbAlertWindows.Checked Or chkbPlaySound.Checked Or chkbMoveItemFolder.Checked) Then
                btnOk.Enabled = True
            Else
                btnOk.Enabled = False
            End If
        Catch ex As Exception
            btnOk.Enabled = False
        End Try

    End Sub
End Class
