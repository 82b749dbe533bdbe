' A search form that looks up contacts by name, e-mail, address, phone and other text, and changes
' its layout to suit the source chosen in cmbLookIn. Choosing "Address Book" shows the address,
' phone and other fields and takes the advanced tab off; the other sources hide those fields and
' put the tab back. Find Now passes the trimmed field values to OutlookDB.FindContact, fills
' lstAddresses with the returned rows and makes the form taller. Properties or a double-click then
' opens frmProperties in edit mode for the selected row, passing the row's data through shared
' variables. A separate criteria list builds text conditions, and intCount decides whether each
' new one is prefixed with "And".
Imports System.Data.OleDb

Public Class frmFind
    ''' <summary>
    ''' Keeps the tbpadvance page between its removal and re-adding, so the same page instance comes
    ''' back.
    ''' </summary>
    Dim objtab As New TabPage
    ''' <summary>
    ''' Starts at 1 and goes up on each add and down on each removal; while it is 1 the next
    ''' criterion gets no "And" prefix.
    ''' </summary>
    Dim intCount As Integer = 1
    Dim strinfo As String
    ''' <summary>
    ''' Copied into intFolderID and intGroupID when the properties dialog is opened.
    ''' </summary>
    Public intCurrentFolder, intCurrentGroupe As Integer
    ''' <summary>
    ''' Column names read for the two phone columns of each result row in FillAddresses.
    ''' </summary>
    Public strcolName2 As String = "cnt_BusinessPhone", strcolName3 As String = "cnt_HomePhon"

    Private Sub SetAddress()
        lblAddress.Visible = True
        txtAddress.Visible = True
        lblPhone.Visible = True
        txtPhone.Visible = True
        lblOther.Visible = True
        txtOther.Visible = True
        picView.Visible = True
        picView.Visible = False

        btnWebSite.Enabled = False
    End Sub
    ''' <summary>
    ''' Hides the fields that only the address book uses; the three internet-service setups call
    ''' this first and then add their picture.
    ''' </summary>
    Private Sub SetActiveDirectory()
        lblAddress.Visible = False
        txtAddress.Visible = False
        lblPhone.Visible = False
        txtPhone.Visible = False
        lblOther.Visible = False
        txtOther.Visible = False
        btnWebSite.Enabled = False
    End Sub

    Private Sub SetBigfoot()
        SetActiveDirectory()
        picView.Visible = True
        ' Images 0, 1 and 2 of imlView belong to Bigfoot, VeriSign and WhoWhere, as set in these
        ' three methods.
        picView.Image = imlView.Images(0)
        btnWebSite.Enabled = True
    End Sub
    Private Sub setVeriSign()
        SetActiveDirectory()
        picView.Visible = True
        picView.Image = imlView.Images(1)
        btnWebSite.Enabled = True
    End Sub
    Private Sub setWhoWhere()
        SetActiveDirectory()
        picView.Visible = True
        picView.Image = imlView.Images(2)
        btnWebSite.Enabled = True
    End Sub
    Private Sub RemoveTab()
        ' The count checks here and in AddTap keep the advanced page from being removed or added
        ' twice when the selection changes more than once.
        If tbcPeople.TabPages.Count > 1 Then
            objtab = tbpadvance
            tbcPeople.TabPages.Remove(objtab)
        End If
    End Sub
    Private Sub AddTap()
        If tbcPeople.TabPages.Count < 2 Then
            objtab = tbpadvance
            tbcPeople.TabPages.Add(objtab)
        End If
    End Sub
    Private Sub cmbLookIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLookIn.SelectedIndexChanged
        If cmbLookIn.SelectedItem = "Address Book" Then
            SetAddress()
            RemoveTab()
        Else
            AddTap()
            Dim intindex = cmbLookIn.SelectedItem
            ' Case values must match the combo text exactly; any other item only re-adds the tab
            ' and leaves the fields as they were.
            Select Case intindex
                Case "Active Directory"
                    SetActiveDirectory()
                Case "Bigfoot Internet Directory Service"
                    SetBigfoot()
                Case "VeriSign Internet Directory Service"
                    setVeriSign()
                Case "WhoWhere Internet Directory Service"
                    setWhoWhere()
            End Select
        End If
    End Sub

    Private Sub txtInfoCriteria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInfoCriteria.TextChanged
        If txtInfoCriteria.Text = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' After one criterion has been added, intCount is 2, so the second and later entries begin
        ' with "And ".
        If intCount > 1 Then
            strinfo = "And " & cmbSubject.SelectedItem & " " & cmbVerbs.SelectedItem & " " & txtInfoCriteria.Text
            lstSearchCriteria.Items.Add(strinfo)
        Else
            strinfo = cmbSubject.SelectedItem & " " & cmbVerbs.SelectedItem & " " & txtInfoCriteria.Text
            lstSearchCriteria.Items.Add(strinfo)
        End If
        intCount = intCount + 1
    End Sub

    Private Sub lstSearchCriteria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSearchCriteria.SelectedIndexChanged
        If lstSearchCriteria.SelectedItem Is Nothing Then
            btnRemove.Enabled = False
        Else
            btnRemove.Enabled = True
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' btnRemove is only enabled while an item is selected, so this removes one item and keeps
        ' intCount in step with the list.
        lstSearchCriteria.Items.Remove(lstSearchCriteria.SelectedItem)
        intCount = intCount - 1
    End Sub

    Private Sub frmFind_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated, so both combos go back to their first item
        ' whenever the form regains focus.
        cmbSubject.SelectedIndex = 0
        cmbVerbs.SelectedIndex = 0
    End Sub
    Private Sub ClearText()
        Dim ctlSearch As Control

        ' Only text boxes placed directly on the first tab page are cleared; controls inside
        ' containers on that page are not reached.
        For Each ctlSearch In tbcPeople.TabPages(0).Controls
            If TypeOf ctlSearch Is TextBox Then
                ctlSearch.Text = ""
            End If
        Next ctlSearch
    End Sub
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        ClearText()
    End Sub

    Private Sub lstSearchCriteria_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSearchCriteria.KeyDown
        If e.KeyCode = Keys.Delete AndAlso lstSearchCriteria.SelectedItem IsNot Nothing Then
            lstSearchCriteria.Items.Remove(lstSearchCriteria.SelectedItem)
            intCount = intCount - 1
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbLookIn.Text = "Address Book"
        lstAddresses.Visible = False
        ' 262 is the collapsed height with the result list hidden; a successful search raises it
        ' to 416.
        Me.Height = 262
    End Sub

    Private Sub btnFindNow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNow.Click
        searchInAddressBook()
    End Sub

    ''' <summary>
    ''' Adds one list item per contact row: the full name, then the default e-mail, the business
    ''' phone, the home phone and the contact id, in sub-items 1 to 4.
    ''' </summary>
    Private Sub FillAddresses(ByVal dtContacts As DataTable)
        For a = 0 To dtContacts.Rows.Count - 1

            Dim objContact As New OutlookContacts
            OutlookDB.GetEmails(dtContacts.Rows(a).Item(0), objContact)
            Dim strname As String = dtContacts.Rows(a).Item("cnt_FirstName") & " " & dtContacts.Rows(a).Item("cnt_middleName") & " " & dtContacts.Rows(a).Item("cnt_LastName") & " "
            lstAddresses.Items.Add(strname)

            Dim index As Integer = lstAddresses.Items.Count - 1
            ' An empty placeholder so that sub-item 1 exists even when the contact has no default
            ' e-mail.
            lstAddresses.Items(index).SubItems.Add("")

            For Each obj As OutlookEmails In objContact.EmailAddress
                If obj.default = True Then
                    lstAddresses.Items(index).SubItems(1).Text = obj.Email
                    Exit For
                End If
            Next
            lstAddresses.Items(index).SubItems.Add("" & dtContacts.Rows(a)(strcolName2))
            lstAddresses.Items(index).SubItems.Add("" & dtContacts.Rows(a)(strcolName3))
            ' The id in sub-item 4 is what properties() reads to open the contact.
            lstAddresses.Items(index).SubItems.Add(dtContacts.Rows(a)("cnt_id"))
            lstAddresses.Items(index).ImageIndex = 0
        Next
    End Sub

    Private Sub searchInAddressBook()
        lstAddresses.Items.Clear()

        Dim sName, sEmail, sAddress, sPhone, sOther As String
        sName = txtName.Text.Trim
        sEmail = txtEmail.Text.Trim
        sAddress = txtAddress.Text.Trim
        sPhone = txtPhone.Text.Trim
        sOther = txtOther.Text.Trim
        ' In VB, an empty string equals Nothing, so this is true when every trimmed field is
        ' blank.
        If sName = Nothing And sEmail = Nothing And sAddress = Nothing And sPhone = Nothing And sOther = Nothing Then
            ' The "###" markers in the looked-up text are replaced by carriage returns to split
            ' the message into lines.
            MessageBox.Show(objGlobalKeys.GetKey(24, EVVENIXLanguage.Nothing).Replace("###", vbCr), "Find People", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim dtContact As DataTable
        dtContact = OutlookDB.FindContact(sName, sEmail, sAddress, sPhone, sOther)

        If dtContact.Rows.Count = 0 Then
            lstAddresses.Items.Clear()
            MessageBox.Show(objGlobalKeys.GetKey(25, EVVENIXLanguage.Nothing).Replace("###", vbCr), "Find People", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            FillAddresses(dtContact)
            lstAddresses.Visible = True
            Me.Height = 416
        End If
    End Sub
    Private Sub advancedSearch()

    End Sub

    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        properties()
    End Sub
    Private Sub properties()
        ' Acts only when exactly one row is selected; no selection or several selections are
        ' ignored.
        If lstAddresses.SelectedItems.Count = 1 Then
            strEditCase = "Edit"
            ' The text of sub-item 4 is converted to the shared contact id that frmProperties
            ' reads.
            intContactID = lstAddresses.Items(lstAddresses.SelectedIndices(0)).SubItems(4).Text
            intFolderID = intCurrentFolder
            intGroupID = intCurrentGroupe
            frmProperties.ShowDialog()
            ' Disposing the default instance after the modal dialog closes makes the next access
            ' create a fresh form.
            frmProperties.Dispose()
            lstAddresses.Focus()
        End If
    End Sub

    Private Sub lstAddresses_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAddresses.DoubleClick
        properties()
    End Sub
End Class
