''' <summary>
''' Lets the user pick message recipients from a contact folder and hands the result back through
''' shared module variables. Loading a folder fills lstContact with one row per contact: the full
''' name, the default email in the second column, and the contact id in Tag. The To, Cc and Bcc
''' buttons copy selected rows into three recipient lists, where Tag holds the email instead. OK
''' joins each list into semicolon-separated strings in strMessageTo, strMessageCC and
''' strMessageBCC, plus contact ids in strMessageToID, and Cancel blanks them all. Adding or editing
''' a contact through other dialogs reloads the current folder afterwards.
''' </summary>
Public Class FrmTo

#Region "INITIALIZE SCREEN"

    Private Sub FrmTo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtContacts As DataTable, odb As OutlookDB

        dtContacts = OutlookDB.getFolders()
        cmbContentIdentity.DataSource = dtContacts
        cmbContentIdentity.ValueMember = "fld_id"
        cmbContentIdentity.DisplayMember = "fld_name"
        ' Selects the second folder row, so the folder table needs at least two rows; that row's
        ' fld_id drives the first contact load below.
        cmbContentIdentity.SelectedIndex = 1
        odb = New OutlookDB
        dtContacts = OutlookDB.GetByFolder(cmbContentIdentity.SelectedValue)
        LoadContacts(dtContacts)
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Dim frmFindObj As New frmFind

        frmFindObj.Show()
    End Sub

    Private Sub btnCancle_Click(sender As Object, e As EventArgs) Handles btnCancle.Click
        'Used since this variable is being used when
        'saving events so lets make sure its empty when
        'this form is being cancled.
        strMessageTo = ""
        strMessageCC = ""
        strMessageBCC = ""
        strMessageToID = ""
        Me.Close()
    End Sub

#End Region

#Region "LISTVIEW ITEM BUTTONS"

    Private Sub btnTo_Click(sender As Object, e As EventArgs) Handles btnTo.Click
        For Each item As ListViewItem In lstContact.SelectedItems
            Dim itm As ListViewItem = lstMessageRecipientsTo.Items.Add(item.Text.Trim)
            ' The columns swap here: the recipient's Tag becomes the default email and its second
            ' column becomes the contact id, which btnOk_Click reads back into strMessageToID.
            itm.Tag = item.SubItems(1).Text.Trim
            itm.SubItems.Add(item.Tag)
            itm.ImageIndex = 0
        Next
    End Sub

    Private Sub btnCc_Click(sender As Object, e As EventArgs) Handles btnCc.Click
        For Each item As ListViewItem In lstContact.SelectedItems
            Dim itm As ListViewItem = lstMessageRecipientsCc.Items.Add(item.Text.Trim)
            ' Cc and Bcc items get no second column, so only To recipients carry a contact id.
            itm.Tag = item.SubItems(1).Text.Trim
            itm.ImageIndex = 0
        Next
    End Sub

    Private Sub btnBcc_Click(sender As Object, e As EventArgs) Handles btnBcc.Click
        For Each item As ListViewItem In lstContact.SelectedItems
            Dim itm As ListViewItem = lstMessageRecipientsBcc.Items.Add(item.Text.Trim)
            itm.Tag = item.SubItems(1).Text.Trim
            itm.ImageIndex = 0
        Next
    End Sub

    Private Sub LoadContacts(ByVal dtContacts As DataTable)
        'Used to fill out the listview lstContact with
        'all contact names.
        lstContact.Items.Clear()
        Dim contactid As Integer
        For Each drow As DataRow In dtContacts.Rows
            contactid = drow.Item("cnt_id")
            ' The middle name is joined even when it is empty, which gives two spaces, e.g. "Ann
            ' Lee".
            Dim cntName As String = drow.Item("cnt_FirstName") & " " & drow.Item("cnt_middleName") & " " & drow.Item("cnt_LastName")
            Dim itm As ListViewItem = lstContact.Items.Add(cntName)
            Dim objContModCntDetails As New OutlookContacts
            OutlookDB.GetContact(contactid, objContModCntDetails)
            Dim strDefaultEmailAddress As String = ""
            ' If several addresses are flagged default, the last one wins; if none is, the email
            ' column stays empty.
            For Each email As OutlookEmails In objContModCntDetails.EmailAddress
                If email.default = True Then
                    strDefaultEmailAddress = email.Email
                End If
            Next
            itm.SubItems.Add(strDefaultEmailAddress)
            itm.Tag = contactid
            itm.ImageIndex = 0
        Next
    End Sub

    Private Sub cmbContentIdentity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbContentIdentity.SelectedIndexChanged
        Try
            Dim dtContacts As DataTable, odb As New OutlookDB

            ' This handler runs whenever the selection changes. Any error while loading is caught
            ' and dropped, so lstContact may be left cleared or only partly filled.
            dtContacts = OutlookDB.GetByFolder(cmbContentIdentity.SelectedValue)
            LoadContacts(dtContacts)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        For Each itm As ListViewItem In lstMessageRecipientsTo.Items
            ' Appends to whatever the shared strings already hold. E.g. recipients a@x and b@y
            ' give "a@x;b@y" once the trailing semicolon is cut, while strMessageToID keeps its
            ' trailing one, such as "4;7;".
            strMessageTo = strMessageTo & itm.Tag & ";"
            strMessageToID = strMessageToID & itm.SubItems(1).Text & ";"
        Next
        ' In VB, comparing a string to Nothing also matches an empty string, so an empty To list
        ' skips the trim.
        If Not strMessageTo = Nothing Then
            If strMessageTo.EndsWith(";") Then strMessageTo = strMessageTo.Remove((strMessageTo.Length - 1), 1)
        End If

        For Each itm As ListViewItem In lstMessageRecipientsBcc.Items
            strMessageBCC = strMessageBCC & itm.Tag & ";"
        Next
        If strMessageBCC IsNot Nothing Then
            If strMessageBCC.EndsWith(";") Then strMessageBCC = strMessageBCC.Remove((strMessageBCC.Length - 1), 1)
        End If

        For Each itm As ListViewItem In lstMessageRecipientsCc.Items
            strMessageCC = strMessageCC & itm.Tag & ";"
        Next
        If strMessageCC IsNot Nothing Then
            If strMessageCC.EndsWith(";") Then strMessageCC = strMessageCC.Remove((strMessageCC.Length - 1), 1)
        End If
        Me.Close()
    End Sub

#End Region

#Region "MESSAGE RECIEPIENT LISTBOX ITEMS"

    Private Sub lstMessageRecipientsTo_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMessageRecipientsTo.KeyDown
        If e.KeyData = Keys.Delete Then
            ' Delete removes the selected recipients from this list only.
            For Each itm As ListViewItem In lstMessageRecipientsTo.SelectedItems
                lstMessageRecipientsTo.Items.Remove(itm)
            Next
        End If
    End Sub

    Private Sub lstMessageRecipientsCc_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMessageRecipientsCc.KeyDown
        If e.KeyData = Keys.Delete Then
            For Each itm As ListViewItem In lstMessageRecipientsCc.SelectedItems
                lstMessageRecipientsCc.Items.Remove(itm)
            Next
        End If
    End Sub

    Private Sub lstMessageRecipientsBcc_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMessageRecipientsBcc.KeyDown
        If e.KeyData = Keys.Delete Then
            For Each itm As ListViewItem In lstMessageRecipientsBcc.SelectedItems
                lstMessageRecipientsBcc.Items.Remove(itm)
            Next
        End If
    End Sub

#End Region

#Region "FIND CONTACTS"

    Private Sub lstContact_DoubleClick(sender As Object, e As EventArgs) Handles lstContact.DoubleClick
        ' Double-clicking a contact adds the current selection to To, the same as the To button.
        btnTo_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItemNewEntry_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemNewEntry.Click
        ' The shared folder and group ids tell the new-entry dialog where to file the contact. The
        ' reload after the modal dialog closes shows the new entry.
        intFolderID = 2
        intGroupID = 0
        frmNewEntry.ShowDialog()

        Dim dtContacts As DataTable, odb As New OutlookDB

        dtContacts = OutlookDB.GetByFolder(cmbContentIdentity.SelectedValue)
        LoadContacts(dtContacts)
    End Sub

    Private Sub cmnuItemPropertiesContact_Click(sender As Object, e As EventArgs) Handles cmnuItemPropertiesContact.Click
        If lstContact.SelectedItems.Count = 1 Then
            strEditCase = "Edit"
            ' Tag holds the contact id set in LoadContacts; strEditCase and intContactID pass it
            ' to the properties dialog.
            intContactID = lstContact.Items(lstContact.SelectedIndices(0)).Tag
            intFolderID = 0
            intGroupID = 0
            frmProperties.ShowDialog()
            ' Disposing the default form instance makes the next ShowDialog build a fresh one.
            frmProperties.Dispose()

            Dim dtContacts As DataTable, odb As New OutlookDB

            dtContacts = OutlookDB.GetByFolder(cmbContentIdentity.SelectedValue)
            ' Reloads the current folder so edits made in the dialog appear, then returns focus to
            ' the list.
            LoadContacts(dtContacts)
            lstContact.Focus()
        End If
    End Sub

    Private Sub btnAdvancedFind_Click(sender As Object, e As EventArgs) Handles btnAdvancedFind.Click
        Dim frmFindObj As New frmFind
        ' Opens the find form modelessly, so this form stays usable while it is open.
        frmFindObj.Show()
    End Sub

#End Region


End Class
