' Lets the user edit a single contact across a set of tabs. On load, when strEditCase is "Edit",
' it fetches the contact for intContactID through OutlookDB and spreads its fields over the
' controls with SetFieldsText; otherwise it removes the summary tab. While the form is open, the
' handlers keep the e-mail, children and conference-server lists in step with their buttons. The
' default e-mail is shown in bold with a " (Default E-Mail)" suffix, and its list position is kept
' in intDefaultEmailIndex. On OK, getFieldsText gathers the controls into an OutlookContacts
' object, which is updated or added depending on strEditCase. Closing the form resets the shared
' edit state, so the next opening starts as an add.
Imports System.Data.SqlServerCe
Imports System.Text.RegularExpressions

Partial Public Class frmProperties
    Inherits System.Windows.Forms.Form

    ' The e-mail address selected when the dialog last became active.
    Private intSelectedIndex_lstEmails As Integer

    ''' <summary>
    ''' Discards the edits, since nothing is written to OutlookDB. It also clears the shared edit
    ''' state, so a later opening of the dialog is treated as adding a new contact.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        'reset the global variables
        strEditCase = ""
        intContactID = 0
        intFolderID = 0
        intGroupID = 0
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' In VB, comparing a string to Nothing is also true for an empty string, so a blank
        ' display name blocks saving and shows the warning text with each ### turned into a
        ' carriage return.
        If comDisplay.Text = Nothing Then
            MessageBox.Show(objGlobalKeys.GetKey(29, EVVENIXLanguage.Nothing).Replace("###", vbCr), "Properties", MessageBoxButtons.OK, _
                         MessageBoxIcon.Exclamation)
        Else
            Dim objContact As New OutlookContacts
            Dim objDB As New OutlookDB
            ' Must run before the update or add, because it copies every tab's controls, plus the
            ' shared folder and group IDs, into the new objContact.
            Call getFieldsText(objContact)
            If strEditCase = "Edit" Then
                ' intContactID is the ID that frmProperties_Load used to fetch this contact, so
                ' the update overwrites that same record.
                OutlookDB.UpdateContact(intContactID, objContact)

            Else
                OutlookDB.Add(objContact)
                txtFirst.Text = ""
                txtMiddle.Text = ""
                txtLast.Text = ""
                txtTitle.Text = ""
                comDisplay.Text = ""
                txtNickName.Text = ""
                txtEmailAddress.Text = ""
                lstEmails.Clear()
            End If
            Me.Close()
        End If
    End Sub


    Private Sub txtFirst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirst.TextChanged
        ' The display name is rebuilt on every keystroke in any name box, which replaces whatever
        ' was typed into comDisplay.
        comDisplay.Text = getDisplayName()
    End Sub
    Private Sub txtMiddle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMiddle.TextChanged
        comDisplay.Text = getDisplayName()
    End Sub
    Private Sub txtLast_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLast.TextChanged
        comDisplay.Text = getDisplayName()
    End Sub

    ''' <summary>
    ''' Trims each name part and joins the parts with single spaces, keeping the separators even for
    ''' empty parts. For example, First "Ann", Middle "" and Last "Lee" give "Ann  Lee", with two
    ''' spaces.
    ''' </summary>
    Public Function getDisplayName() As String
        getDisplayName = txtFirst.Text.Trim & " " & txtMiddle.Text.Trim & " " & txtLast.Text.Trim
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Stays False for an empty box. It becomes True only when the address matches the pattern,
        ' or when the user answers Yes to keeping an address that does not match.
        Dim bolNoError As Boolean = False
        If txtEmailAddress.Text <> Nothing Then
            If IsValidEamil(txtEmailAddress.Text) Then
                bolNoError = True
            Else
                If MessageBox.Show(objGlobalKeys.GetKey(30, EVVENIXLanguage.Nothing).Replace("###", vbCr), _
                      "Properties", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = _
                      Windows.Forms.DialogResult.Yes Then
                    bolNoError = True
                End If
            End If
        End If
        If bolNoError Then
            ' The first address put into an empty list becomes the default. Later addresses are
            ' added as ordinary entries.
            If lstEmails.Items.Count = 0 Then
                Call AddEmailsList(txtEmailAddress.Text, True)
            Else
                Call AddEmailsList(txtEmailAddress.Text, False)
            End If
        End If
    End Sub
    Private Sub txtEmailAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailAddress.TextChanged
        If txtEmailAddress.Text = Nothing Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True
            ' While an address is being typed, Enter triggers Add instead of OK.
            ' txtEmailAddress_Leave hands Enter back to OK.
            MyBase.AcceptButton = btnAdd
        End If
    End Sub
    Function IsValidEamil(ByVal strEmail As String) As Boolean
        Return Regex.IsMatch(strEmail, "^\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$")

    End Function
    Private Sub txtEmailAddress_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailAddress.Leave
        MyBase.AcceptButton = btnOK
    End Sub

    Private Sub btnPAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPAdd.Click


        ' Adds a placeholder child. AddChildInList then puts the new entry straight into label
        ' editing so it can be renamed.
        Call AddChildInList("New Child")
    End Sub

    Private Sub frmProperties_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the dialog is activated, focus goes back to the summary name box, and the
        ' first selected e-mail index is remembered in the field.
        txtS_Name.SelectAll()
        txtS_Name.Focus()
        If lstEmails.SelectedIndices.Count > 0 Then
            intSelectedIndex_lstEmails = lstEmails.SelectedIndices.Item(0)
        End If

    End Sub


    Private Sub btnViewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewMap.Click
        showMap(txtStreet.Text, txtCity.Text)
    End Sub


    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        If txtWebPage.Text <> "http://" Then
            If txtWebPage.Text.StartsWith("http://") = False Then
                Call System.Diagnostics.Process.Start("http://" & txtWebPage.Text.Trim)
            Else
                Call System.Diagnostics.Process.Start(txtWebPage.Text.Trim)
            End If
        End If
    End Sub
    Private Sub btnPRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPRemove.Click
        If lstChildren.SelectedItems.Count = 1 Then
            ' Keeps the removed item's position so a neighbour can be selected afterwards.
            ' Removing index 2 of 3 items leaves a count of 2, equal to strIndex, so index 1 is
            ' selected; otherwise the item that moved up into the freed slot is selected.
            Dim strIndex As Integer = lstChildren.Items.Item(lstChildren.SelectedIndices.Item(0)).Index
            lstChildren.Items.Item(lstChildren.SelectedIndices.Item(0)).Remove()
            If lstChildren.Items.Count > 0 Then
                If lstChildren.Items.Count = strIndex Then
                    lstChildren.Items.Item(strIndex - 1).Selected = True
                Else
                    lstChildren.Items.Item(strIndex).Selected = True
                End If
            End If
        Else
            ' With no selection or several selected items, nothing is removed and focus returns to
            ' the list.
            lstChildren.Focus()
        End If
        ' With no children left, Edit and Remove are disabled. AddChildInList enables them again.
        If lstChildren.Items.Count = 0 Then
            btnPRemove.Enabled = False
            btnPEdit.Enabled = False
        End If
    End Sub
    Private Sub txtNCServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNCServer.TextChanged
        ' A server entry can only be added when the server name is not blank.
        If txtNCServer.Text = Nothing Then
            btnNAdd.Enabled = False
        Else
            btnNAdd.Enabled = True
        End If
    End Sub
    Private Sub btnNAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNAdd.Click
        ' The address comes from comNCAddress, which AddEmailsList fills with every e-mail added
        ' to the contact.
        AddNetmeetingList(txtNCServer.Text, comNCAddress.Text)
    End Sub
    Private Sub btnNRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNRemove.Click
        ' Removes the selected row, if any.
        If lstvNserverAddress.SelectedItems.Count > 0 Then lstvNserverAddress.Items.Remove(lstvNserverAddress.SelectedItems(0))
        ' Remove and Edit stay enabled only while at least one server row exists.
        ' AddNetmeetingList enables them again.
        If lstvNserverAddress.Items.Count = 0 Then
            btnNRemove.Enabled = False
            btnNEdit.Enabled = False
        End If
    End Sub
    Private Sub btnNsetAsBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                                               btnNsetAsBackup.Click


    End Sub
    Private Sub btnDImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDImport.Click
        Dim oFileDialag As New System.Windows.Forms.OpenFileDialog
        oFileDialag.Title = "This Dialog is to open specifc file"
        oFileDialag.Filter = "Digital ID files(*.p7c,*.p7b,*.cer)|*.p7c;*.p7b;*.cer|All Files(*.*)|*.*"
        Dim DifileResult As System.Windows.Forms.DialogResult = oFileDialag.ShowDialog
        If DifileResult = Windows.Forms.DialogResult.OK Then

        End If
    End Sub
    ''' <summary>
    ''' Trims both parts and needs both of them. Spaces become +, so "12 Main St" is sent as
    ''' "12+Main+St" in the query string of the map page that opens in the default browser.
    ''' </summary>
    Private Sub showMap(ByVal strStreet As String, ByVal strCity As String)
        strStreet = strStreet.Trim()
        strCity = strCity.Trim()
        ' A street or city that is blank after trimming only brings up the warning, and no page is
        ' opened.
        If strStreet = Nothing Or strCity = Nothing Then
            MessageBox.Show(objGlobalKeys.GetKey(31, EVVENIXLanguage.Nothing).Replace("###", vbCr), "Properties", _
                          MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            strCity = strCity.Trim
            strStreet = strStreet.Trim
            strCity = strCity.Replace(" ", "+")
            strStreet = strStreet.Replace(" ", "+")
            Call System.Diagnostics.Process.Start("http://www.expedia.com/pub/agent.dll?qscr=mcst&strt1=" & strStreet & _
                                                  "&city1=" & strCity & "&stnm1=&zipc1=&cnty1=5")

        End If
    End Sub
    Private Sub btnBGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBGo.Click
        If txtBWebPage.Text <> "http://" Then
            Call System.Diagnostics.Process.Start(txtBWebPage.Text.Trim)
        End If
    End Sub
    Private Sub btnBViewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBViewMap.Click

        showMap(txtBStreet.Text, txtBCity.Text)


    End Sub
    Private Sub comDEmailAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                                           comDEmailAdd.TextChanged
        ' The digital ID address box is only usable when it holds more than one address, and this
        ' is checked again whenever its text changes.
        If comDEmailAdd.Items.Count > 1 Then
            comDEmailAdd.Enabled = True
        Else
            comDEmailAdd.Enabled = False
        End If

    End Sub
    Private Sub btnPEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPEdit.Click
        If lstChildren.SelectedItems.Count = 1 Then
            ' Renaming happens in place in the list, and only when exactly one child is selected.
            lstChildren.Items.Item(lstChildren.SelectedIndices.Item(0)).BeginEdit()
        Else
            lstChildren.Focus()
        End If
    End Sub
    Private Sub frmProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A new contact has nothing stored to summarize, so pagSummanry is removed. The summary
        ' branch in tabProperaties_SelectedIndexChanged then never matches.
        If strEditCase = "Edit" Then
            Dim Contact As New OutlookContacts()
            OutlookDB.GetContact(intContactID, Contact)
            SetFieldsText(Contact)
        Else

            tabProperaties.TabPages.Remove(pagSummanry)
        End If
    End Sub


    ''' <summary>
    ''' Called from btnOK_Click on a newly created OutlookContacts. Plain fields are assigned, and
    ''' the contents of each list are appended to the object's collections.
    ''' </summary>
    Private Sub getFieldsText(ByRef objItem As OutlookContacts)
        With objItem
            .FirstName = txtFirst.Text
            .MiddleName = txtMiddle.Text
            .LastName = txtLast.Text
            .title = txtTitle.Text
            .NickName = txtNickName.Text
            Dim i As Integer, strTemp As String
            Dim objEmailadd As OutlookEmails
            Dim objTempEmailAdd As OutlookEmails
            For i = 0 To lstEmails.Items.Count - 1
                strTemp = lstEmails.Items(i).Text
                If lstEmails.Items.Item(i).Index = intDefaultEmailIndex Then
                    strTemp = strTemp.Replace(" (Default E-Mail)", "")
                    objEmailadd = New OutlookEmails(strTemp, True)
                    .EmailAddress.Add(objEmailadd)
                Else
                    objTempEmailAdd = New OutlookEmails(strTemp, False)
                    .EmailAddress.Add(objTempEmailAdd)
                End If
            Next i
            .notes = txtNotes.Text
            .Spouse = txtSpouse.Text
            Dim i1 As Integer
            For i1 = 0 To lstChildren.Items.Count - 1
                .Children.Add(lstChildren.Items(i1).Text)
            Next i1
            .Gender = comGender.Text
            ' A date is written only when its picker is checked. An unchecked picker leaves the
            ' object's own value untouched.
            If dtpBirthday.Checked Then
                .Birthday = dtpBirthday.Value
            End If
            If dtpAnniversary.Checked Then
                .Anniversary = dtpAnniversary.Value
            End If
            .HomeStreet = txtStreet.Text
            .HomeCity = txtCity.Text
            .HomeState = txtState.Text
            .HomeZipCode = txtZipCode.Text
            .HomeCountry = txtCountry.Text
            .HomePhone = txtPhone.Text
            .homeFax = txtFax.Text
            .HomeMobile = txtMobile.Text
            .HomeWebPage = txtWebPage.Text
            .Company = txtBCompany.Text
            .BusinessStreet = txtBStreet.Text
            .BusinessCity = txtBCity.Text
            .BusinessState = txtBState.Text
            .BusinessZipCode = txtBZipCode.Text
            .BusinessCountry = txtBCountry.Text
            .JobTitle = txtBJob.Text
            .Departmant = txtBDept.Text
            .Office = txtBOffice.Text
            .BusinessPhone = txtBPhone.Text
            .BusinessFax = txtBFax.Text
            .Pager = txtBPager.Text
            .BusinessIpPager = txtBIPPhone.Text
            .BusinessWebPage = txtBWebPage.Text
            Dim i2 As Integer
            For i2 = 0 To lstDDigitalIDs.Items.Count - 1
                .DigitalIDs.Add(lstDDigitalIDs.Items(i2))
            Next i2
            Dim objNetMeeting As OutlookNetMeeting
            ' Reuses i. Each row holds the server in its first column and the address in subitem
            ' 1, the same layout that AddNetmeetingList and SetFieldsText build.
            For i = 0 To lstvNserverAddress.Items.Count - 1
                objNetMeeting = New _
                    OutlookNetMeeting(lstvNserverAddress.Items(i).Text, lstvNserverAddress.Items(i).SubItems(1).Text)
                .NetMeetings.Add(objNetMeeting)
            Next i
            ' When editing, these shared IDs were set from the loaded contact by SetFieldsText, so
            ' saving keeps the contact in its folder and group.
            .FolderID = intFolderID
            .GroupID = intGroupID
        End With
    End Sub
    ''' <summary>
    ''' Does the reverse of getFieldsText, pushing a loaded contact into the editing tabs. It also
    ''' fills the read-only summary tab from the same values.
    ''' </summary>
    Sub SetFieldsText(ByVal objItem As OutlookContacts)
        With objItem
            txtFirst.Text = .FirstName
            txtMiddle.Text = .MiddleName
            txtLast.Text = .LastName
            txtTitle.Text = .title
            txtNickName.Text = .NickName
            Dim objEmailadd As OutlookEmails
            For Each objEmailadd In .EmailAddress
                ' Going through AddEmailsList rebuilds the suffix, the bold font and
                ' intDefaultEmailIndex for the stored default. It also fills the conference and
                ' digital ID address boxes.
                Call AddEmailsList(objEmailadd.Email, objEmailadd.default)
            Next
            txtNotes.Text = .notes
            txtSpouse.Text = .Spouse
            Dim strTitle1 As String
            For Each strTitle1 In .Children
                Call AddChildInList(strTitle1)
            Next strTitle1
            comGender.SelectedItem = .Gender
            ' A date equal to 1/1/2001, or one before 1900, is treated as unset. The picker is
            ' left unchecked, so getFieldsText will not write a date back.
            If .Birthday = "#1/1/2001#" Or .Birthday < "1/1/1900" Then
                dtpBirthday.Checked = False
            Else
                dtpBirthday.Value = .Birthday.ToShortDateString
            End If
            If .Anniversary = "#1/1/2001#" Or .Anniversary < "1/1/1900" Then
                dtpAnniversary.Checked = False
            Else
                dtpAnniversary.Value = .Anniversary.ToShortDateString
            End If
            txtStreet.Text = .HomeStreet
            txtCity.Text = .HomeCity
            txtState.Text = .HomeState
            txtZipCode.Text = .HomeZipCode
            txtCountry.Text = .HomeCountry
            txtPhone.Text = .HomePhone
            txtFax.Text = .homeFax
            txtMobile.Text = .HomeMobile
            txtWebPage.Text = .HomeWebPage
            If .HomeWebPage = "http://" Then
                btnSHgo.Visible = False
            End If
            txtBCompany.Text = .Company
            txtBStreet.Text = .BusinessStreet
            txtBCity.Text = .BusinessCity
            txtBState.Text = .BusinessState
            txtBZipCode.Text = .BusinessZipCode
            txtBCountry.Text = .BusinessCountry
            txtBJob.Text = .JobTitle
            txtBDept.Text = .Departmant
            txtBOffice.Text = .Office
            txtBPhone.Text = .BusinessPhone
            txtBFax.Text = .BusinessFax
            txtBPager.Text = .Pager
            txtBIPPhone.Text = .BusinessIpPager
            txtBWebPage.Text = .BusinessWebPage
            If .BusinessWebPage = "http://" Then
                btnSBgo.Visible = False
            End If
            Dim StrDDig As String
            For Each StrDDig In .DigitalIDs
                lstDDigitalIDs.Items.Add(StrDDig)
            Next StrDDig
            Dim objnetmeeting As OutlookNetMeeting
            For Each objnetmeeting In .NetMeetings
                ' Each row is the conference name with its IP as subitem 1, the columns that
                ' getFieldsText reads back.
                lstvNserverAddress.Items.Add(objnetmeeting.ConfranceName)
                lstvNserverAddress.Items.Item(lstvNserverAddress.Items.Count - 1).SubItems.Add(objnetmeeting.ConfranceIP)
            Next objnetmeeting
            intFolderID = objItem.FolderID
            intGroupID = objItem.GroupID
            ' The summary name joins the raw parts without trimming them, unlike getDisplayName.
            txtS_Name.Text = .FirstName & " " & .MiddleName & " " & .LastName
            txtS_EmailAddress.Text = ""
            Dim objEmail As OutlookEmails
            ' If several addresses are flagged as default, the last one in the collection is the
            ' one shown.
            For Each objEmail In .EmailAddress
                If objEmail.default = True Then
                    txtS_EmailAddress.Text = CStr(objEmail.Email)
                End If
            Next
            txtS_HomePhone.Text = .HomePhone
            txtS_Pager.Text = .Pager
            txtS_Mobile.Text = .HomeMobile
            If .HomeWebPage = "http://" Then
                txtS_PersonalWP.Text = ""
            Else
                txtS_PersonalWP.Text = CStr(.HomeWebPage)
            End If
            txtS_BusinessPhone.Text = .BusinessPhone
            txtS_BusinessFax.Text = .BusinessFax
            txtS_jobTitle.Text = .JobTitle
            txtS_Department.Text = .Departmant
            txtS_Office.Text = .Office
            txtS_Company.Text = .Company
            If .BusinessWebPage = "http://" Then
                txtS_BusinessWP.Text = ""
            Else
                txtS_BusinessWP.Text = CStr(.BusinessWebPage)
            End If
        End With
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Adds the child with image 0 and starts renaming it. The selection is then moved to the first
    ''' child, not the new one.
    ''' </summary>
    Public Sub AddChildInList(ByVal ChildName As String)
        lstChildren.Items.Add(ChildName)
        lstChildren.Items.Item(lstChildren.Items.Count - 1).ImageIndex = 0
        lstChildren.Items.Item(lstChildren.Items.Count - 1).BeginEdit()
        lstChildren.Items.Item(0).Selected = True
        If lstChildren.Items.Count > 0 Then
            btnPEdit.Enabled = True
            btnPRemove.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Adds a server row with its address as subitem 1, selects it, and enables Remove and Edit.
    ''' </summary>
    Public Sub AddNetmeetingList(ByVal strServer As String, ByVal strAddress As String)
        lstvNserverAddress.Items.Add(strServer)
        lstvNserverAddress.Items.Item(lstvNserverAddress.Items.Count - 1).SubItems.Add(strAddress)
        lstvNserverAddress.Items.Item(lstvNserverAddress.Items.Count - 1).Selected = True
        If lstvNserverAddress.Items.Count > 0 Then
            btnNRemove.Enabled = True
            btnNEdit.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Appends the address to the list. When bolDefaultValue is True, the address is shown in bold
    ''' with the suffix, and its index becomes intDefaultEmailIndex. The address is also added to
    ''' the conference and digital ID boxes and becomes the current conference address, so those
    ''' boxes collect every address added here.
    ''' </summary>
    Public Sub AddEmailsList(ByVal strEmail As String, ByVal bolDefaultValue As Boolean)
        Dim DFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point)
        Dim lstItem As ListViewItem = lstEmails.Items.Add(strEmail)
        If bolDefaultValue = True Then
            lstEmails.Items.Item(lstItem.Index).Font = DFont
            lstEmails.Items.Item(lstItem.Index).Text = lstEmails.Items.Item(lstItem.Index).Text & " (Default E-Mail)"
            ' The default is tracked by list index, which btnRemove adjusts when items above it
            ' are removed.
            intDefaultEmailIndex = lstItem.Index
        End If
        ' The single column is widened on every add so long addresses and the suffix fit.
        lstEmails.Columns.Item(0).Width = 350
        lstEmails.Items.Item(lstItem.Index).StateImageIndex = 0
        lstEmails.Items.Item(0).Selected = True
        comNCAddress.Items.Add(strEmail)
        comNCAddress.Text = strEmail
        comDEmailAdd.Items.Add(strEmail)
        btnEdit.Enabled = True
        btnRemove.Enabled = True
        btnSetAsDefault.Enabled = True
    End Sub
    Private Sub tabProperaties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabProperaties.SelectedIndexChanged
        ' Each tab moves focus to its first field. The e-mail and conference tabs also select
        ' their first row, so Edit and Remove have a target.
        If tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagSummanry Then
            txtS_Name.SelectAll()
            txtS_Name.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagName Then
            If lstEmails.Items.Count > 0 Then lstEmails.Items.Item(0).Selected = True
            txtFirst.SelectAll()
            txtFirst.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagBusiness Then
            txtBCompany.SelectAll()
            txtBCompany.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagHome Then
            txtStreet.SelectAll()
            txtStreet.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagPersonal Then
            txtSpouse.SelectAll()
            txtSpouse.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagOther Then
            txtNotes.SelectAll()
            txtNotes.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagNetMeeting Then
            If lstvNserverAddress.Items.Count > 0 Then lstvNserverAddress.Items.Item(0).Selected = True
            txtNCServer.SelectAll()
            txtNCServer.Focus()
        ElseIf tabProperaties.TabPages.Item(tabProperaties.SelectedIndex) Is pagDigitalIDs Then
            comDEmailAdd.SelectAll()
            comDEmailAdd.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Walks the list from last to first so that removing an item never shifts an index that is
    ''' still to be visited. intDefaultEmailIndex drops by one for each removed item above it. For
    ''' example, a default at 3 with items 2 and 0 removed goes 3 to 2 to 1.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim i As Integer
        For i = (lstEmails.Items.Count - 1) To 0 Step -1
            If lstEmails.Items.Item(i).Selected = True Then
                lstEmails.Items.Remove(lstEmails.Items.Item(i))
                If i < intDefaultEmailIndex Then intDefaultEmailIndex -= 1
            End If
        Next i
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstEmails.SelectedIndices.Count = 1 Then
            lstEmails.Items.Item(lstEmails.SelectedIndices.Item(0)).BeginEdit()
        End If
    End Sub
    ''' <summary>
    ''' Acts only when exactly one address is selected and it is not the first in the list. The
    ''' suffix and bold are cleared from every row before the selected row is marked and its index
    ''' recorded.
    ''' </summary>
    Private Sub btnSetAsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAsDefault.Click
        Dim DFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point)
        Dim NFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point)
        If Not lstEmails.SelectedItems.Count <> 1 Then
            If lstEmails.SelectedIndices.Item(0) <> 0 Then
                For Each itm As ListViewItem In lstEmails.Items
                    itm.Text = itm.Text.Replace(" (Default E-Mail)", "")
                    itm.Font = NFont
                Next
                If lstEmails.SelectedIndices.Count = 1 Then
                    Dim str As String = lstEmails.Items.Item(lstEmails.SelectedIndices.Item(0)).Text
                    lstEmails.Items.Item(lstEmails.SelectedIndices.Item(0)).Text = str & " (Default E-Mail)"
                    lstEmails.Items.Item(lstEmails.SelectedIndices.Item(0)).Font = DFont
                    intDefaultEmailIndex = lstEmails.SelectedIndices.Item(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected rows in reverse order so RemoveAt never changes the index of a row that
    ''' is still to be checked.
    ''' </summary>
    Private Sub btnDRemov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRemov.Click
        Dim i As Integer
        For i = (lstDDigitalIDs.Items.Count - 1) To 0 Step -1
            If lstDDigitalIDs.SelectedIndices.Contains(i) Then
                lstDDigitalIDs.Items.RemoveAt(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Strips the suffix and bold from the default address so the user edits the bare address. The
    ''' recursive call finds no suffix left and returns, and CancelEdit False lets the edit go
    ''' ahead.
    ''' </summary>
    Private Sub lstEmails_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) _
                                                       Handles _
        lstEmails.BeforeLabelEdit
        Dim NFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point)
        If lstEmails.Items.Item(e.Item).Text.EndsWith(" (Default E-Mail)") Then
            lstEmails.Items.Item(e.Item).Text = Trim(Replace(lstEmails.Items.Item(e.Item).Text, " (Default E-Mail)", ""))
            lstEmails.Items.Item(e.Item).Font = NFont
            e.CancelEdit = False
            Call lstEmails_BeforeLabelEdit(sender, e)
        End If
    End Sub
    Private Sub lstEmails_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) _
                                                      Handles _
        lstEmails.AfterLabelEdit

        ' The default address had its suffix and bold font removed for editing, so they are
        ' put back once the edit ends.
        If e.Item = intDefaultEmailIndex Then
            Dim strLabel As String = lstEmails.Items.Item(e.Item).Text
            If e.Label IsNot Nothing Then strLabel = e.Label
            e.CancelEdit = True
            lstEmails.Items.Item(e.Item).Text = strLabel & " (Default E-Mail)"
            lstEmails.Items.Item(e.Item).Font = New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point)
        End If
    End Sub

    Private Sub btnSHgo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSHgo.Click
        If txtS_PersonalWP.Text = "" Then Exit Sub
        If txtS_PersonalWP.Text.StartsWith("http://") Then
            Call System.Diagnostics.Process.Start(txtS_PersonalWP.Text)
        Else
            Call System.Diagnostics.Process.Start("http://" & txtS_PersonalWP.Text)
        End If
    End Sub

    Private Sub btnSBgo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSBgo.Click
        ' The business page text is handed to the shell unchanged. SetFieldsText has already
        ' turned the bare placeholder into a blank.
        Call System.Diagnostics.Process.Start(txtS_BusinessWP.Text)
    End Sub

    ''' <summary>
    ''' Runs however the form closes and clears the shared edit state, so the next time the dialog
    ''' opens without setup it treats the contact as a new one.
    ''' </summary>
    Private Sub frmProperties_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        strEditCase = ""
        intContactID = 0
        intFolderID = 0
        intGroupID = 0
    End Sub
End Class
