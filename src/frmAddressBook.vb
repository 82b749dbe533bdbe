''' <summary>
''' The address book: every contact with its default e-mail address. Opened alone it is a
''' browser (double-click opens the contact); the group editor shows its members row
''' (tlpMembers), and OK hands the chosen contact ids back in strMessageToID as "id;id;".
''' </summary>
Public Class frmAddressBook
    Inherits Form

    Friend WithEvents AddressBookMainMenu As New MenuStrip
    Friend WithEvents mnuNewContact As New ToolStripMenuItem
    Friend WithEvents mnuClose As New ToolStripMenuItem
    Friend WithEvents txtSearch As New TextBox
    Friend WithEvents lstContacts As New ListView
    Friend WithEvents tlpMembers As New TableLayoutPanel
    Friend WithEvents btnMembers As New Button
    Friend WithEvents txtMembers As New TextBox
    Friend WithEvents btnOk As New Button
    Friend WithEvents btnCancel As New Button
    Private lblSearch As New Label
    Private strMemberIDs As String = ""

    Public Sub New()
        txtSearch.Dock = DockStyle.Fill
        lstContacts.Dock = DockStyle.Fill
        lstContacts.View = View.Details
        lstContacts.FullRowSelect = True
        lstContacts.HideSelection = False
        tlpMembers.Dock = DockStyle.Fill
        tlpMembers.ColumnCount = 2
        tlpMembers.Visible = False
        btnMembers.Dock = DockStyle.Fill
        txtMembers.Dock = DockStyle.Fill
        txtMembers.ReadOnly = True
        btnOk.Anchor = AnchorStyles.Right
        btnOk.Size = New Size(80, 25)
        btnCancel.Anchor = AnchorStyles.Right
        btnCancel.Size = New Size(80, 25)
        lblSearch.AutoSize = True
        lblSearch.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Dim bolArabic As Boolean = objGlobalCandidate Is Nothing OrElse objGlobalCandidate.CAN_Language = Language.Arabic
        Me.Text = If(bolArabic, "دفتر العناوين: جهات الاتصال", "Address Book: Contacts")
        Me.Size = New Size(620, 420)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.RightToLeft = If(bolArabic, RightToLeft.Yes, RightToLeft.No)
        Me.RightToLeftLayout = bolArabic
        Dim mnuFile As New ToolStripMenuItem(If(bolArabic, "ملف", "File"))
        mnuNewContact.Text = If(bolArabic, "جهة اتصال جديدة", "New Contact")
        mnuClose.Text = If(bolArabic, "إغلاق", "Close")
        mnuFile.DropDownItems.AddRange({mnuNewContact, mnuClose})
        AddressBookMainMenu.Items.Add(mnuFile)
        lblSearch.Text = If(bolArabic, "بحث:", "Search:")
        lstContacts.Columns.Add(If(bolArabic, "الاسم", "Name"), 250)
        lstContacts.Columns.Add(If(bolArabic, "البريد الإلكتروني", "E-mail Address"), 280)
        btnMembers.Text = If(bolArabic, "الأعضاء ->", "Members ->")
        btnOk.Text = If(bolArabic, "موافق", "OK")
        btnCancel.Text = If(bolArabic, "إلغاء الأمر", "Cancel")
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel

        Dim tlpMain As New TableLayoutPanel
        tlpMain.Dock = DockStyle.Fill
        tlpMain.ColumnCount = 1
        tlpMain.RowCount = 4
        tlpMain.Padding = New Padding(6)
        Dim tlpSearch As New TableLayoutPanel
        tlpSearch.Dock = DockStyle.Fill
        tlpSearch.ColumnCount = 2
        tlpSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 60))
        tlpSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        tlpSearch.Controls.Add(lblSearch, 0, 0)
        tlpSearch.Controls.Add(txtSearch, 1, 0)
        tlpMembers.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100))
        tlpMembers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        tlpMembers.Controls.Add(btnMembers, 0, 0)
        tlpMembers.Controls.Add(txtMembers, 1, 0)
        Dim pnlButtons As New FlowLayoutPanel
        pnlButtons.Dock = DockStyle.Fill
        pnlButtons.FlowDirection = FlowDirection.RightToLeft
        pnlButtons.Controls.AddRange({btnCancel, btnOk})
        tlpMain.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
        tlpMain.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        tlpMain.RowStyles.Add(New RowStyle(SizeType.Absolute, 32))
        tlpMain.RowStyles.Add(New RowStyle(SizeType.Absolute, 36))
        tlpMain.Controls.Add(tlpSearch, 0, 0)
        tlpMain.Controls.Add(lstContacts, 0, 1)
        tlpMain.Controls.Add(tlpMembers, 0, 2)
        tlpMain.Controls.Add(pnlButtons, 0, 3)
        Me.Controls.Add(tlpMain)
        Me.Controls.Add(AddressBookMainMenu)
        Me.MainMenuStrip = AddressBookMainMenu
    End Sub

    Private Sub frmAddressBook_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadContacts()
    End Sub

    ''' <summary>Lists the contacts whose name contains the search text.</summary>
    Private Sub LoadContacts()
        lstContacts.Items.Clear()
        For Each row As DataRow In OutlookDB.GetAllContacts().Rows
            Dim strName As String = (CheckNullToStr(row("cnt_FirstName")) & " " & CheckNullToStr(row("cnt_middleName")) & " " & CheckNullToStr(row("cnt_LastName"))).Replace("  ", " ").Trim
            If txtSearch.Text.Trim <> "" AndAlso Not strName.ToLower.Contains(txtSearch.Text.Trim.ToLower) Then Continue For
            Dim objContact As New OutlookContacts
            OutlookDB.GetContact(CInt(row("cnt_id")), objContact)
            Dim strEmail As String = ""
            For Each objEmail As OutlookEmails In objContact.EmailAddress
                If objEmail.default Then strEmail = objEmail.Email
            Next
            Dim itm As ListViewItem = lstContacts.Items.Add(strName)
            itm.SubItems.Add(strEmail)
            itm.Tag = CInt(row("cnt_id"))
        Next
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        LoadContacts()
    End Sub

    Private Sub btnMembers_Click(sender As Object, e As EventArgs) Handles btnMembers.Click
        For Each itm As ListViewItem In lstContacts.SelectedItems
            If (";" & strMemberIDs).Contains(";" & itm.Tag & ";") Then Continue For
            strMemberIDs &= itm.Tag & ";"
            txtMembers.Text &= If(txtMembers.Text = "", "", "; ") & itm.Text
        Next
        btnOk.Enabled = strMemberIDs <> ""
    End Sub

    Private Sub lstContacts_DoubleClick(sender As Object, e As EventArgs) Handles lstContacts.DoubleClick
        If lstContacts.SelectedItems.Count = 0 Then Exit Sub
        If tlpMembers.Visible Then
            btnMembers_Click(sender, e)
            Exit Sub
        End If
        strEditCase = "Edit"
        intContactID = CInt(lstContacts.SelectedItems(0).Tag)
        OpenContactEditor()
    End Sub

    Private Sub mnuNewContact_Click(sender As Object, e As EventArgs) Handles mnuNewContact.Click
        strEditCase = ""
        intContactID = 0
        OpenContactEditor()
    End Sub

    ''' <summary>Opens the contact editor of the candidate's language, then lists again.</summary>
    Private Sub OpenContactEditor()
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            frmCreateNewContactsSimulator.ShowDialog()
            frmCreateNewContactsSimulator.Dispose()
        Else
            ' The English editor is looked up by name, so this shared dialog builds without it.
            Using frmEditor As Form = CType(Activator.CreateInstance(Type.GetType(GetType(frmAddressBook).Namespace & ".frmCreateNewContactsSimulator_En")), Form)
                frmEditor.ShowDialog()
            End Using
        End If
        LoadContacts()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        strMessageToID = strMemberIDs
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, mnuClose.Click
        strMessageToID = ""
        Me.Close()
    End Sub
End Class
