Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Ribbon

Partial Public Class frmCreateNewContactGroupSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Private WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents tabContactGroup As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents btnOfficeAccount As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnContactLargeSmall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents lstViewMembers As System.Windows.Forms.ListView
    Friend WithEvents tlpMembers As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnRemoveMember As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnUpdateNow As ComponentFactory.Krypton.Toolkit.KryptonButton

    Dim GroupID As Integer
    Dim GroupFolderID As Integer
    Public intParentNode As Integer
    Dim strNameDispaly As String
    Dim objEx As UnhandledExceptionRegister.cls_Exception
    Dim bolRemoveContact As Boolean
    Dim arrRemovedContact() As Integer
#Region "Form Designer Resize and Move"
    Private Sub frmCreateNewContactGroupSimulator_En_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '1. Whenever the form opens, display the form contents in the appropriate manner
        tabCtrlMainMenu.SelectedPage = tabContactGroup
        ' This is the only value ever assigned, so the FirstLast branches are the ones that run.
        strNameDispaly = "FirstLast"
        ' Zero means the caller set no parent. Folder 2 is then used for a new group and for the
        ' folder of its members.
        If intParentNode = 0 Then
            intParentNode = 2
        End If

        '2. Does the form open for a saved contact or as a new contact 
        '   strEntryCase variable determines whether its a new contact or saved contact
        If strEntryCase = "EditContactGroup" Then
            GetGroupDetails()
        Else
            txtGroupName.Text = ""
            lstViewMembers.Items.Clear()
        End If
        ' The buttons stay disabled only when the loaded list is empty. They are enabled again by
        ' the selection handler.
        If lstViewMembers.Items.Count = 0 Then
            btnUpdateNow.Enabled = False
            btnRemoveMember.Enabled = False
            btnContactLargeSmall.Enabled = False
        End If
    End Sub
    Private Sub frmCreateNewContactGroupSimulator_En_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            '1. reset all key variables to "" or 0 value to disable overriding reading pane contents with 
            '   shortcut keys after message window is closed
            strEntryCase = ""
            ' These shared values drive other forms. Resetting them stops a later shortcut key
            ' from acting on this group.
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try


    End Sub

#End Region


#Region "Form Menu Navigation"
    Private Sub tabCtrlMainMenu_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        'allow the contents of the tab to be shown
        Try
            Dim CurrentRibbon As ComponentFactory.Krypton.Docking.KryptonDockableNavigator = DirectCast(sender, ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            ' 4.1 When FILE ribbon tab is selected.
            If CurrentRibbon.SelectedPage.Name = "tabFile" Then
                ' The File tab takes the form height less 40 pixels so its panels fill the window.
                ' Other tabs fall back to 116 pixels.
                CurrentRibbon.Height = Me.Height - 40
                btnClose.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                ' Opening File clears the other panel buttons and always shows the Info panel
                ' first.
                btnInfo_Click(sender, e)
            Else
                CurrentRibbon.Height = 116
            End If
            CurrentRibbon.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try


    End Sub
#Region "FILE tab Option Buttons"
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            Dim SubForm As UserControlInfo_SubForm
            Dim TC As Control
            If btnInfo.Checked Then
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                ' A check button unchecks itself when clicked while checked. Setting it back keeps
                ' the shown panel's button checked.
                btnInfo.Checked = True
            End If
            'set the dock property of the tablelayoutcontainer to Fill
            'this allows the contents of the userforms to be visible and automatically resize when resizing the inner form
            tlpMainPage.Dock = DockStyle.Fill
            'display info screen(s) on the main tlp. The sub forms dock to fill will fill the table layout panel
            '1. change the status of btnInfo to be checked as opposed to normal
            '2. Create a new instance of specific user control and instantiate it to SubForm
            '3. Check if there is any containing control other than the save in the tablelaypanel
            '   3.1 there are other subforms existing apart from the instance above Save
            '   3.2 Remove all the unwanted subform instances
            '4. Add the instance subform to the tablelayoutpanel
            '5. Set the docking property of the contained instance and add it to the tablelayoutpanel.dockproperty = Fill 
            '   will stretch to fill the whole tlppanel
            SubForm = New UserControlInfo_SubForm()
            ' The control at index 0 stays in the panel. Only controls after it are removed before
            ' the new panel is added.
            If tlpMainPage.Controls.Count > 1 Then
                For arrcount As Integer = 1 To tlpMainPage.Controls.Count - 1
                    TC = New Control
                    TC = tlpMainPage.Controls.Item(arrcount)
                    tlpMainPage.Controls.Remove(TC)
                    TC.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(SubForm)
            SubForm.Dock = DockStyle.Fill
            Exit Sub 'exit sub after docking the panel
        Catch ex As Exception
            objEx.DoMyExceptionEvent("10:" & ex.Message)
        End Try


    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim SubForm As UserControlPrint_SubForm_En
            Dim TC As Control
            If btnPrint.Checked Then
                btnInfo.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnPrint.Checked = True
            End If
            'display info screen(s) on the main tlp. The sub forms dock to fill will fill the table layout panel
            '1. change the status of btnClose to be checked as opposed to normal
            '2. Create a new instance of specific user control and instantiate it to SubForm
            '3. Check if there is any containing control other than the save in the tablelaypanel
            '   3.1 there are other subforms existing apart from the instance above Save
            '   3.2 Remove all the unwanted subform instances
            '4. Add the instance subform to the tablelayoutpanel
            '5. Set the docking property of the contained instance and add it to the tablelayoutpanel.dockproperty = Fill 
            '   will stretch to fill the whole tlppanel
            '6. the desktop page setup control will be disabled for now
            SubForm = New UserControlPrint_SubForm_En
            If tlpMainPage.Controls.Count > 1 Then
                For arrcount As Integer = 1 To tlpMainPage.Controls.Count - 1
                    TC = New Control
                    TC = tlpMainPage.Controls.Item(arrcount)
                    tlpMainPage.Controls.Remove(TC)
                    TC.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(SubForm)
            ' Printing is not offered here, so both print buttons on the panel are disabled.
            SubForm.btnUserControlPrint.Enabled = False
            SubForm.btnUserControlPrintOption.Enabled = False
            Exit Sub 'exit sub after docking the panel
        Catch ex As Exception
            objEx.DoMyExceptionEvent("11:" & ex.Message)
        End Try


    End Sub
    Private Sub btnOfficeAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfficeAccount.Click
        Try
            'display info screen(s) on the main tlp. The sub forms dock to fill will fill the table layout panel
            '1. change the status of btnSave to be checked as opposed to normal
            '2. Create a new instance of specific user control and instantiate it to SubForm
            '3. Check if there is any containing control other than the save in the tablelaypanel
            '   3.1 there are other subforms existing apart from the instance above Save
            '   3.2 Remove all the unwanted subform instances
            '4. Add the instance subform to the tablelayoutpanel
            '5. Set the docking property of the contained instance and add it to the tablelayoutpanel.dockproperty = Fill 
            '   will stretch to fill the whole tlppanel
            Dim SubForm As UserControlInstructions_SubForm_En
            Dim TC As Control
            If btnOfficeAccount.Checked Then
                btnInfo.Checked = False
                btnPrint.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If
            SubForm = New UserControlInstructions_SubForm_En()
            If tlpMainPage.Controls.Count > 1 Then
                For arrcount As Integer = 1 To tlpMainPage.Controls.Count - 1
                    TC = New Control
                    TC = tlpMainPage.Controls.Item(arrcount)
                    tlpMainPage.Controls.Remove(TC)
                    TC.Dispose()
                Next

            End If
            tlpMainPage.Controls.Add(SubForm)
            Exit Sub
        Catch ex As Exception
            objEx.DoMyExceptionEvent("12:" & ex.Message)
        End Try


    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' The shared values are reset after Close as well, covering the case where closing is
            ' cancelled or FormClosed does not run.
            Me.Close()

            strEntryCase = ""
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try
    End Sub
#End Region
#End Region


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'This buttonn is inactive in this form
        Try
            ' With no saved group there is nothing to delete, so the form closes without asking.
            If GroupID = 0 Then
                Me.Close()
                Exit Sub
            End If

            If EVVENIXMessage.Show("Are you Sure you want to permanently delete the selected group(s) ?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False) = System.Windows.Forms.DialogResult.Yes Then

                OutlookDB.deleteGroup(GroupID)

                strEntryCase = ""
                intContactID = 0
                intFolderID = 0
                intGroupID = 0
                Me.Close()

                ' Selecting another page first makes the switch to Contacts a real change, so the
                ' page-change handling for Contacts runs again and shows the list without the
                ' deleted group.
                frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageTasks
                frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageContacts
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try

    End Sub
    Private Sub lstViewMembers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstViewMembers.SelectedIndexChanged
        'maintains the status of the lstviwemembers listview on contacts available on the form
        If lstViewMembers.Items.Count = 0 Then
            btnUpdateNow.Enabled = False
            btnRemoveMember.Enabled = False
        Else
            btnUpdateNow.Enabled = True
            btnRemoveMember.Enabled = True
        End If
    End Sub
    Private Sub tsAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddressBook.Click
        'Opens the address book and adds contacts selected on it to the contacts available on the form
        Dim strIDs As String            'String to hold the Ids of the selected contacts on the address book
        Dim arrIDs() As String          'variable to slipt the string to multiple IDs

        Dim intIndex As Integer         'stores index of contact
        Dim objlvwItem As ListViewItem  'listview item to add contact and contacts email
        Dim objContact As OutlookContacts    'object to store contact details
        Dim objContactEmail As OutlookContacts   'Object to store contact email addresses
        Dim strContactDisplay As String 'name to display
        Dim objEmail As OutlookEmails   'Object to store email address
        Dim iloop As Integer            'loop counter

        ' Cleared so that a dialog closed without choosing anyone leaves it empty, and no members
        ' are added.
        strMessageToID = ""
        ' Disposing the default instance first means the next access builds a fresh address book.
        ' Because of this, the 56 pixel height increase and the hidden menu below apply to a new
        ' form and do not pile up across calls.
        frmAddressBook.Dispose()

        frmAddressBook.AddressBookMainMenu.Visible = False
        frmAddressBook.Height = frmAddressBook.Height + 56
        frmAddressBook.tlpMembers.Visible = True
        frmAddressBook.Text = "Select Members:Address List"
        frmAddressBook.btnOk.Enabled = False
        frmAddressBook.ShowDialog()
        frmAddressBook.Dispose()

        If strMessageToID <> ("") Then
            strIDs = strMessageToID
            arrIDs = strIDs.Split(";".ToCharArray)

            ' The last piece of the split is never read, so the ID string must end with a
            ' semicolon. For example, "12;-3;7;" splits into "12", "-3", "7" and "", and the loop
            ' visits indices 0 to 2.
            For iloop = 0 To arrIDs.Length - 2
                ' A negative ID is never added as a member. Elsewhere in this form a negative ID
                ' becomes a group ID through Math.Abs. A non-numeric piece throws here, and this
                ' handler has no Try block.
                If CDbl(arrIDs(iloop)) < 0 Then
                    Continue For
                End If

                objContact = New OutlookContacts
                objContactEmail = New OutlookContacts

                OutlookDB.GetContact(CInt(arrIDs(iloop)), objContact)
                OutlookDB.GetEmails(CInt(arrIDs(iloop)), objContactEmail)

                strContactDisplay = ""
                If strNameDispaly = "FirstLast" Then
                    strContactDisplay = objContact.FirstName & " " & objContact.LastName
                ElseIf strNameDispaly = "LastFirst" Then
                    strContactDisplay = objContact.LastName & " " & objContact.FirstName
                End If

                objlvwItem = lstViewMembers.Items.Add("", 1)
                intIndex = lstViewMembers.Items.Count - 1

                lstViewMembers.Items(intIndex).SubItems.Add("")
                lstViewMembers.Items(intIndex).SubItems(1).Text = strContactDisplay
                lstViewMembers.Items(intIndex).SubItems.Add("")
                For Each objEmail In objContactEmail.EmailAddress
                    If objEmail.default = True Then
                        lstViewMembers.Items(intIndex).SubItems(2).Text = objEmail.Email
                        Exit For
                    End If
                Next
                ' The Tag holds the contact ID. Saving reads it back with CInt, so every member
                ' row needs a numeric Tag.
                objlvwItem.Tag = arrIDs(iloop)
                objlvwItem.ImageIndex = 1
            Next
        End If
    End Sub

#Region "Button / Toolstrip OnClick events"
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Dim Count As Integer    'counter
        Dim intIndex As Integer     'stores index of element of arr variableRemovedContact() that is equal to 0

        ' The group name is required. Stopping here happens before any database write.
        If txtGroupName.Text = "" Then
            MessageBox.Show(objGlobalKeys.GetKey("key_empty_groupName", EVVENIXLanguage.Nothing), "Address Book", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' In edit mode the existing group is renamed and its members are rewritten. Otherwise a
        ' new group is inserted under intParentNode.
        If strEntryCase = "EditContactGroup" Then
            'update group name
            OutlookDB.RenameGroup(GroupID, txtGroupName.Text.Trim)

            'update contacts that are not default contacts to the new group and update their folder id to the new folder id
            For Each objlvwItem As ListViewItem In lstViewMembers.Items
                ' Every listed member is written again, not only the newly added ones, so existing
                ' members also get GroupFolderID as their folder.
                OutlookDB.ChangeGroup(CInt(objlvwItem.Tag), GroupID)
                OutlookDB.ChangeContactFolder(CInt(objlvwItem.Tag), GroupFolderID)
            Next

            'Update removed contacts with group 0 and folder id to 1
            If bolRemoveContact = True Then
                For Count = 0 To arrRemovedContact.Length - 1
                    If arrRemovedContact(Count) < 0 Then
                        intIndex = arrRemovedContact(Count)
                        ' A negative entry stands for a group: Math.Abs gives its ID, and the
                        ' group is moved to folder 1. A positive entry is a contact, which is set
                        ' back to group 0 and folder 1.
                        OutlookDB.ChangeGroupFolder(Math.Abs(intIndex), 1)
                    Else
                        OutlookDB.ChangeGroup(arrRemovedContact(Count), 0)
                        OutlookDB.ChangeContactFolder(arrRemovedContact(Count), 1)
                    End If
                Next
            End If
        Else
            'Add intParentFolder
            OutlookDB.insertGroup(txtGroupName.Text.Trim, intParentNode)

            'Update contacts that are not default contacts to the new group and update their folder id to the new folder id
            For Each objlvwItem As ListViewItem In lstViewMembers.Items
                ' getLastGroup is read on every pass and is taken as the group just added by
                ' insertGroup. Any insert between these calls would send members to that other
                ' group.
                OutlookDB.ChangeGroup(CInt(objlvwItem.Tag), OutlookDB.getLastGroup) 'Update 
                OutlookDB.ChangeContactFolder(CInt(objlvwItem.Tag), intParentNode)
            Next

            txtGroupName.Text = ""

            ' frmNewEntry is closed only when this form was opened from the new-entry flow.
            If strEntryCase = "NewContactGroup" Then
                frmNewEntry.Close()
            End If

        End If

        ' Reloads the address tree and shows the Contacts page, so the main window lists the saved
        ' group.
        frmOutLookMainSimulator_En.fillAddresses()
        frmOutLookMainSimulator_En.trContactsFolders.ExpandAll()
        frmOutLookMainSimulator_En.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator_En.kryptonPageContacts
        strEntryCase = ""
        ' Cleared so that removals do not carry over into the next use of this form.
        bolRemoveContact = False
        Me.Close()
    End Sub
    Private Sub btnRemoveMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMember.Click
        'This code helps in the removing of contacts that will be defaulted back from the selected group
        Dim Count As Integer                'counter
        Dim intOffset As Integer = 0
        If bolRemoveContact = True AndAlso arrRemovedContact IsNot Nothing Then
            intOffset = arrRemovedContact.Length
        End If
        bolRemoveContact = True      '1. Set bolRemoveContact to true if btnRemoveMember is clicked
        ' Each click adds its IDs after those of the earlier clicks, so all of them reach the save.
        ReDim Preserve arrRemovedContact(intOffset + lstViewMembers.SelectedItems.Count - 1)  '2. Redimension an array to store the id of the contact that will be removed
        '2.1 Get the Id of all selected contact before removal form the members list
        For Count = 0 To lstViewMembers.SelectedItems.Count - 1
            ' Marks selected rows by their list position, up to the number of selected rows.
            If lstViewMembers.Items(Count).Selected = True Then
                arrRemovedContact(intOffset + Count) = CInt(lstViewMembers.Items(Count).Tag)
            End If
        Next

        '2.3 If the selection is multiple, loop from the last selected item index to the first selected index in order to appropriately perform the choices selected
        For Count = lstViewMembers.SelectedIndices.Count - 1 To 0 Step -1   'selection from end to start in order to maintain index values
            'remove selected item from LISTVIEW
            arrRemovedContact(intOffset + Count) = lstViewMembers.Items(lstViewMembers.SelectedIndices(Count)).Tag
            ' SelectedIndices is read again after each removal, so walking from the end keeps the
            ' lower indices pointing at selected rows.
            lstViewMembers.Items.RemoveAt(lstViewMembers.SelectedIndices(Count))
        Next

    End Sub
#End Region
    Private Sub GetGroupDetails()
        Dim GroupDataTable As DataTable
        Dim ListofGroups As DataTable
        Dim GroupData() As DataRow
        Dim GroupName As String
        Dim objLblItem As ListViewItem
        'Call function to get all fields matching the group ID on the newOutlookDB.group table
        ListofGroups = OutlookDB.getGroups

        'We assign to an array of rows for the dtatable object return the row that matches the selected test
        GroupData = ListofGroups.Select("grp_id = " & Math.Abs(intContactID))

        'Assign Groupname of the array content shall be applied to the screen content
        GroupName = GroupData(0).Item("grp_name")
        txtGroupName.Text = GroupName
        'Apply all group details to their global variable holders
        GroupID = CInt(GroupData(0).Item("grp_id"))
        GroupFolderID = CInt(GroupData(0).Item("grp_fld_id"))
        'Call the newOutlookDB object
        Dim objOutLook As New OutlookDB
        'Ensure the group id has a value
        If GroupID.Equals(0) Then
            ' A zero ID has no members to load, and the list stays empty.
            Exit Sub
        End If
        'we return all available rows assigned to this group 
        GroupDataTable = OutlookDB.GetByGroup(GroupID)

        'create an object for the emails related to the selected contact
        Dim objContactsEmail As OutlookContacts
        'We loop through the entire returned rows and build the elements to form one record for the list view containing all
        'available rows in the GroupDataTable object
        For Count As Integer = 0 To GroupDataTable.Rows.Count - 1
            Dim objOutLookTemp As New OutlookDB
            objContactsEmail = New OutlookContacts
            'call function to get the email details of a contact instantiated by objContactsEmail
            OutlookDB.GetEmails(CInt(GroupDataTable.Rows(Count).Item(0)), objContactsEmail)

            Dim strContactEmail As String
            Dim strlstViewMembers As String
            ' First-last form with the middle name and a trailing space. For example, Ann, B and
            ' Lee give "Ann B Lee ", and the other form gives "Lee, Ann B". An empty middle name
            ' leaves a double space.
            strContactEmail = GroupDataTable.Rows(Count).Item("cnt_FirstName") & " " & GroupDataTable.Rows(Count).Item("cnt_middleName") & " " & _
            GroupDataTable.Rows(Count).Item("cnt_LastName") & " "
            strlstViewMembers = GroupDataTable.Rows(Count).Item("cnt_LastName") & ", " & GroupDataTable.Rows(Count).Item("cnt_FirstName") & " " & _
            GroupDataTable.Rows(Count).Item("cnt_middleName")
            ' Image 1 marks a member row. Member rows from the address book use the same image.
            objLblItem = lstViewMembers.Items.Add("", 1)
            Dim intIndex As Integer = lstViewMembers.Items.Count - 1
            lstViewMembers.Items(intIndex).SubItems.Add("")
            If strNameDispaly = "FirstLast" Then
                lstViewMembers.Items(intIndex).SubItems(1).Text = strContactEmail
            Else
                lstViewMembers.Items(intIndex).SubItems(1).Text = strlstViewMembers
            End If
            lstViewMembers.Items(intIndex).SubItems.Add("")
            ' Only the default address is shown. A contact with no default address keeps an empty
            ' e-mail column.
            For Each objContactEmail As OutlookEmails In objContactsEmail.EmailAddress
                If objContactEmail.default = True Then
                    lstViewMembers.Items(intIndex).SubItems(2).Text = objContactEmail.Email
                    Exit For
                End If
            Next
            lstViewMembers.Items(intIndex).ImageIndex = 1
            ' The raw cnt_id value is stored. Saving converts it with CInt, like the string IDs
            ' added from the address book.
            lstViewMembers.Items(intIndex).Tag = GroupDataTable.Rows(Count).Item("cnt_id")
        Next
    End Sub

End Class
