' Drives a dialog that creates a new contact group or edits an existing one, and keeps a pending
' member list in a ListView before writing it to the database through OutlookDB. On load, the
' shared strEntryCase decides whether GetGroupDetails fills the form from a stored group or the
' form starts empty. Members come from the address book dialog through the shared strMessageToID
' string, and each list item carries its contact id in Tag. Removals are only collected in
' arrRemovedContact, and btnSaveAndClose_Click applies the additions and removals together. The
' File tab swaps helper pages into tlpMainPage.
Imports System.Data.SqlServerCe
Imports System.Data.OleDb
Partial Public Class frmCreateNewContactGroupSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Id of the group being edited, set only by GetGroupDetails; it stays 0 for a new group, and
    ''' btnDelete_Click relies on that.
    ''' </summary>
    Private GroupID As Integer
    ''' <summary>
    ''' Folder of the loaded group; saved members are moved into it when editing.
    ''' </summary>
    Private GroupFolderID As Integer
    ''' <summary>
    ''' Folder id for a new group, set by the caller before the form loads; 0 is replaced by 2 on
    ''' load.
    ''' </summary>
    Public intParentNode As Integer
    ''' <summary>
    ''' Selects the member name format, "FirstLast" or "LastFirst"; the load handler always sets
    ''' "FirstLast".
    ''' </summary>
    Private strNameDispaly As String
    Private objEx As UnhandledExceptionRegister.cls_Exception

    ''' <summary>
    ''' True once any member has been removed since the last save; it tells save to process
    ''' arrRemovedContact.
    ''' </summary>
    Private bolRemoveContact As Boolean
    ''' <summary>
    ''' Contact ids removed from the list but not yet detached in the database, grown by
    ''' btnRemoveMember_Click.
    ''' </summary>
    Private arrRemovedContact() As Integer

    Private WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Private WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents tabContact As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents btnOfficeAccount As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnContactLargeSmall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpMembers As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnUpdateNow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnRemoveMember As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents lstViewMembers As System.Windows.Forms.ListView


    Private Sub frmCreateNewContactGroupSimulator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        tabCtrlMainMenu.SelectedPage = tabContact

        strNameDispaly = "FirstLast"
        ' A missing parent folder falls back to folder 2, which insertGroup then receives on save.
        If intParentNode = 0 OrElse intParentNode = 0 Then


            intParentNode = 2
        End If
        If strEntryCase = "EditContactGroup" Then
            GetGroupDetails()
        Else
            'New Group
            txtGroupName.Text = ""
            lstViewMembers.Items.Clear()
        End If
        ' With no members, the update, remove and size buttons start disabled;
        ' lstViewMembers_SelectedIndexChanged enables two of them later.
        If lstViewMembers.Items.Count = 0 Then
            btnUpdateNow.Enabled = False
            Me.btnRemoveMember.Enabled = False
            Me.btnContactLargeSmall.Enabled = False
        End If

    End Sub
    Private Sub frmCreateNewContactGroupSimulator_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            ' Clears the shared entry state so the next form opened from the main window does not
            ' inherit this edit context.
            strEntryCase = ""
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub
    Private Sub tabCtrlMainMenu_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected

        Try

            Dim ktn As ComponentFactory.Krypton.Docking.KryptonDockableNavigator

            ktn = CType(sender, Global.ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            ' A page with a blank name sends the navigator back to its first page.
            If ktn.SelectedPage.Name.Trim = "" Then
                tabCtrlMainMenu.SelectedIndex = 0
            End If

            If ktn.SelectedPage.Name = "tabFile" Then

                ' The File page expands the navigator to almost the full form height and opens the
                ' Info page by default; other pages shrink it back to the 116-pixel ribbon height.
                ktn.Height = Me.Height - 40
                btnClose.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                btnInfo_Click(sender, e)

            Else
                ktn.Height = 116
            End If
            ktn.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub
    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try


            ' The three File-page check buttons act as a radio group: checking one unchecks the
            ' others, and clicking the checked one checks it again, so one of them always stays
            ' checked.
            If btnInfo.Checked = True Then
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False

            Else
                btnInfo.Checked = True
            End If
            Dim frmInfo As New UserControlInfo_SubForm
            ' Pages after the first control in tlpMainPage are removed and disposed before the new
            ' page is added, so that pages do not pile up on repeated clicks.
            If tlpMainPage.Controls.Count >= 2 Then
                Dim cntRemove As Control
                For I As Integer = 1 To tlpMainPage.Controls.Count - 1
                    cntRemove = New Control
                    cntRemove = tlpMainPage.Controls(I)
                    tlpMainPage.Controls.Remove(cntRemove)
                    cntRemove.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(frmInfo)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("17:" & ex.Message)
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try


            If btnPrint.Checked = True Then
                btnInfo.Checked = False
                btnOfficeAccount.Checked = False

            Else
                btnPrint.Checked = True
            End If
            Dim frmPrint As New UserControlPrint_SubForm_En
            If tlpMainPage.Controls.Count >= 2 Then
                Dim cntRemove As Control
                For I As Integer = 1 To tlpMainPage.Controls.Count - 1
                    cntRemove = New Control
                    cntRemove = tlpMainPage.Controls(I)
                    tlpMainPage.Controls.Remove(cntRemove)
                    cntRemove.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(frmPrint)
            ' The print page is shown with both of its print buttons disabled.
            frmPrint.btnUserControlPrint.Enabled = False
            frmPrint.btnUserControlPrintOption.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" & ex.Message)
        End Try
    End Sub
    Private Sub btnOfficeAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOfficeAccount.Click
        Try
            If btnOfficeAccount.Checked = True Then

                btnInfo.Checked = False

                btnPrint.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If
            Dim frmOfficeAccount As New UserControlInstructions_SubForm_En
            If tlpMainPage.Controls.Count >= 2 Then
                Dim cntRemove As Control
                For I As Integer = 1 To tlpMainPage.Controls.Count - 1
                    cntRemove = New Control
                    cntRemove = tlpMainPage.Controls(I)
                    tlpMainPage.Controls.Remove(cntRemove)
                    cntRemove.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(frmOfficeAccount)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("19:" & ex.Message)
        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            ' The shared state is reset after Close as well as in FormClosed, so both paths leave
            ' the same values.
            Me.Close()
            strEntryCase = ""
            intContactID = 0
            intFolderID = 0
            intGroupID = 0
        Catch ex As Exception
            objEx.DoMyExceptionEvent("9:" & ex.Message)
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try


            ' A group that was never saved has nothing to delete, so the form only closes.
            If GroupID = 0 Then
                Me.Close()
                Exit Sub
            End If

            If EVVENIXMessage.Show("هل تريد بالتأكيد حذف هذه المجموعة نهائيا ؟", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                OutlookDB.deleteGroup(GroupID)

                strEntryCase = ""
                intContactID = 0
                intFolderID = 0
                intGroupID = 0
                Me.Close()

                ' Selecting Tasks and then Contacts makes the main navigator change to Contacts
                ' even if it already showed that page, so the contacts view is shown again after
                ' the delete.
                frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageTasks
                frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageContacts


            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("16:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Both buttons follow the member count, not the selection.
    ''' </summary>
    Private Sub lstViewMembers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewMembers.SelectedIndexChanged
        If lstViewMembers.Items.Count = 0 Then
            btnUpdateNow.Enabled = False
            btnRemoveMember.Enabled = False
            Exit Sub
        Else
            btnUpdateNow.Enabled = True
            btnRemoveMember.Enabled = True
        End If
    End Sub

    Private Sub tsAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddressBook.Click
        Dim strValue As String
        ' Cleared first so that a leftover value from an earlier dialog is not read as a new
        ' selection.
        strMessageToID = ""

        frmAddressBook.Dispose()


        frmAddressBook.AddressBookMainMenu.Visible = False
        frmAddressBook.Height = frmAddressBook.Height + 56
        frmAddressBook.tlpMembers.Visible = True
        frmAddressBook.Text = "Select Members:Address List"
        frmAddressBook.btnOk.Enabled = False
        frmAddressBook.ShowDialog()
        frmAddressBook.Dispose()
        If strMessageToID <> "" Then
            strValue = strMessageToID

            Dim strValueParts() As String
            ' strMessageToID is a semicolon-separated id list ending in a semicolon, so the last
            ' split part is skipped. For example, "5;-3;7;" splits into four parts; J runs 0 to 2,
            ' the -3 entry is skipped as negative, and contacts 5 and 7 are added.
            strValueParts = strValue.Split(New [Char]() {";"c})
            For J As Integer = 0 To strValueParts.Length - 2
                If CDbl(strValueParts(J)) < 0 Then
                    Continue For
                End If
                Dim clsContact As New OutlookContacts
                Dim EmailContact As New OutlookContacts
                ' Contact details and email addresses are loaded into separate OutlookContacts
                ' objects; the names come from the first and the default email from the second.
                OutlookDB.GetContact(CInt(strValueParts(J)), clsContact)
                OutlookDB.GetEmails(CInt(strValueParts(J)), EmailContact)
                Dim strValue1 As String = ""
                If strNameDispaly = "FirstLast" Then
                    strValue1 = clsContact.FirstName & " " & clsContact.LastName

                ElseIf strNameDispaly = "LastFirst" Then
                    strValue1 = clsContact.LastName & " " & clsContact.FirstName
                End If

                ' Column 0 stays empty for the icon, column 1 holds the display name, and column 2
                ' holds the first email flagged as default, or stays empty if no email has that
                ' flag.
                Dim lvl As ListViewItem = lstViewMembers.Items.Add("", 1)
                Dim intIndex As Integer = lstViewMembers.Items.Count - 1
                lstViewMembers.Items(intIndex).SubItems.Add("")
                lstViewMembers.Items(intIndex).SubItems(1).Text = strValue1
                lstViewMembers.Items(intIndex).SubItems.Add("")
                For Each objEmail As OutlookEmails In EmailContact.EmailAddress

                    If objEmail.[default] = True Then
                        lstViewMembers.Items(intIndex).SubItems(2).Text = objEmail.Email
                        Exit For
                    End If

                Next
                ' Tag keeps the id as a string, and save later converts it with CInt.
                lvl.Tag = strValueParts(J)

                lvl.ImageIndex = 1
            Next
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If txtGroupName.Text = "" Then
            MessageBox.Show(objGlobalKeys.GetKey("key_empty_groupName", EVVENIXLanguage.[Nothing]), "Address Book", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' When editing, the group is renamed and every listed member is assigned to GroupID and
        ' moved to the group's folder, including members that were already in the group.
        If strEntryCase = "EditContactGroup" Then
            OutlookDB.RenameGroup(GroupID, txtGroupName.Text.Trim)
            For Each sel As ListViewItem In lstViewMembers.Items
                OutlookDB.ChangeGroup(CInt(sel.Tag), GroupID)
                OutlookDB.ChangeContactFolder(CInt(sel.Tag), GroupFolderID)
            Next

            'remove member
            If bolRemoveContact = True Then

                ' Negative entries are passed by absolute value to ChangeGroupFolder with folder
                ' 1. Other entries have their group set to 0 and their contact folder set to 1.
                For I As Integer = 0 To arrRemovedContact.Length - 1
                    Dim intremoved As Integer
                    If arrRemovedContact(I) < 0 Then
                        intremoved = arrRemovedContact(I)
                        OutlookDB.ChangeGroupFolder(Math.Abs(intremoved), 1)
                    Else
                        OutlookDB.ChangeGroup(arrRemovedContact(I), 0)
                        OutlookDB.ChangeContactFolder(arrRemovedContact(I), 1)
                    End If
                Next
            End If
        Else




            ' For a new group, each member is assigned to whatever OutlookDB.getLastGroup returns,
            ' read after the insert and once per member, and is moved into the parent folder.
            OutlookDB.insertGroup(txtGroupName.Text.Trim, intParentNode)
            For Each sel As ListViewItem In lstViewMembers.Items
                OutlookDB.ChangeGroup(CInt(sel.Tag), OutlookDB.getLastGroup)
                OutlookDB.ChangeContactFolder(CInt(sel.Tag), intParentNode)
            Next

            txtGroupName.Text = ""

            ' If the form was opened from the new-entry window, that window is closed too.
            If strEntryCase = "NewContactGroup" Then
                frmNewEntry.Close()
            End If
        End If
        ' The main window reloads the address tree and shows the Contacts page, so the saved group
        ' becomes visible.
        frmOutLookMainSimulator.fillAddresses()
        frmOutLookMainSimulator.trContactsFolders.ExpandAll()
        frmOutLookMainSimulator.kryptonNavigatorMain.SelectedPage = frmOutLookMainSimulator.kryptonPageContacts
        strEntryCase = ""
        bolRemoveContact = False
        Me.Close()
    End Sub
    Private Sub btnRemoveMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMember.Click

        ' Removals add to the ids already collected since the last save, so the array grows from
        ' its current length instead of being replaced.
        Dim intOffset As Integer = 0
        If bolRemoveContact = True AndAlso arrRemovedContact IsNot Nothing Then
            intOffset = arrRemovedContact.Length
        End If

        bolRemoveContact = True

        ReDim Preserve arrRemovedContact(intOffset + lstViewMembers.SelectedItems.Count - 1)

        For I As Integer = 0 To lstViewMembers.SelectedItems.Count - 1
            If lstViewMembers.Items(I).Selected = True Then
                arrRemovedContact(intOffset + I) = CInt(lstViewMembers.Items(I).Tag)
            End If
        Next


        ' Walks the selected indices from last to first, so removing an item does not shift the
        ' indices still to be visited. For example, with items 1 and 3 selected, item 3 is removed
        ' first, then item 1, and their ids go to slots intOffset+1 and intOffset+0.
        For i As Integer = lstViewMembers.SelectedIndices.Count - 1 To 0 Step -1
            arrRemovedContact(intOffset + i) = CInt(lstViewMembers.Items.Item(lstViewMembers.SelectedIndices(i)).Tag)
            lstViewMembers.Items.RemoveAt(lstViewMembers.SelectedIndices(i))
        Next i

    End Sub

    ''' <summary>
    ''' Fills the form from the group whose grp_id equals the absolute value of the shared
    ''' intContactID, so that id must name an existing group row.
    ''' </summary>
    Private Sub GetGroupDetails()

        Dim dtGroups As DataTable = OutlookDB.getGroups
        Dim rssearch() As DataRow = dtGroups.Select("grp_id = " & Math.Abs(intContactID))

        txtGroupName.Text = rssearch(0)("grp_name")
        GroupID = rssearch(0)("grp_id")
        GroupFolderID = rssearch(0)("grp_fld_id")


        Dim dtContact As DataTable
        Dim oDbOutLook As New OutlookDB
        ' Loads every contact of the group as a list item with its id in Tag, the same layout
        ' tsAddressBook_Click uses, so save and remove treat loaded and newly added members alike.
        If GroupID <> 0 Then

            dtContact = OutlookDB.GetByGroup(GroupID)

            For I As Integer = 0 To dtContact.Rows.Count - 1

                Dim dbOutLookValue As New OutlookDB
                Dim clsContact As New OutlookContacts
                OutlookDB.GetEmails(CInt(dtContact.Rows(I).Item(0)), clsContact)
                ' For FirstLast the name is "First Middle Last " with a trailing space; the other
                ' format is "Last, First Middle".
                Dim strValue1 As String = dtContact.Rows(I)("cnt_FirstName") & " " & dtContact.Rows(I)("cnt_middleName") & " " & dtContact.Rows(I)("cnt_LastName") & " "
                Dim strValue2 As String = dtContact.Rows(I)("cnt_LastName") & ", " & dtContact.Rows(I)("cnt_FirstName") & " " & dtContact.Rows(I)("cnt_middleName")


                Dim lvl As ListViewItem = lstViewMembers.Items.Add("", 1)
                Dim intcount As Integer = lstViewMembers.Items.Count - 1
                lstViewMembers.Items(intcount).SubItems.Add("")
                If strNameDispaly = "FirstLast" Then
                    lstViewMembers.Items(intcount).SubItems(1).Text = strValue1
                Else
                    lstViewMembers.Items(intcount).SubItems(1).Text = strValue2
                End If

                lstViewMembers.Items(intcount).SubItems.Add("")
                ' Column 2 gets the first email with the default flag and stays empty if the
                ' contact has none.
                For Each objEmail As OutlookEmails In clsContact.EmailAddress

                    If objEmail.[default] = True Then
                        lstViewMembers.Items(intcount).SubItems(2).Text = objEmail.Email
                        Exit For
                    End If

                Next
                lstViewMembers.Items(intcount).ImageIndex = 1
                lstViewMembers.Items(intcount).Tag = dtContact.Rows(I)("cnt_id")
            Next
        End If
    End Sub
End Class
