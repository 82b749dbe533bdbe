''' <summary>
''' Asks whether to create a new contact or a new contact group, and in which address-book folder.
''' The folder and the kind of entry are passed on through shared variables. The Arabic or English
''' creation form is then opened, depending on the candidate's language.
''' </summary>
Public Class frmNewEntry

    Private Sub frmNewEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstEntryType.SelectedIndex = 0
        ' Must run first, because SelectedValue can only match items that are already bound.
        Call PopulateBookAddressesFolders()
        ' SelectedValue matches by equality of boxed values, so the type must agree with the
        ' fld_id values; otherwise the selection is left unchanged.
        cmbBookAddresses.SelectedValue = CLng(intFolderID)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        intNewToFolderID = cmbBookAddresses.SelectedValue
        ' New entries start outside any group.
        intNewToGroupID = 0
        ' Index 0 means a contact; any other index means a group.
        If Me.lstEntryType.SelectedIndex = 0 Then
            strEntryCase = "NewContact"
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                frmCreateNewContactsSimulator.Show()
            Else
                frmCreateNewContactsSimulator_En.Show()
            End If
        Else
            strEntryCase = "NewContactGroup"
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' Group forms also receive the target folder as their parent node.
                frmCreateNewContactGroupSimulator.intParentNode = intNewToFolderID
                frmCreateNewContactGroupSimulator.Show()
            Else
                frmCreateNewContactGroupSimulator_En.intParentNode = intNewToFolderID
                frmCreateNewContactGroupSimulator_En.Show()

            End If
        End If
    End Sub

    Private Sub PopulateBookAddressesFolders()
        Dim dsFolders As DataTable
        dsFolders = OutlookDB.getFolders
        cmbBookAddresses.DataSource = dsFolders
        cmbBookAddresses.DisplayMember = "fld_name"
        cmbBookAddresses.ValueMember = "fld_id"
    End Sub
End Class
