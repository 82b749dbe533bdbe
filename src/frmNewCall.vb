' Lets the user pick a contact, see that contact's phone numbers and open a properties dialog for
' it. On load, contacts are copied into a two-column ID/Name table that is bound to comContacts.
' Each selection change rebuilds comPhoneNumber from the contact fetched by its ID. The properties
' button passes the selected contact, folder and group to frmProperties through shared variables,
' then shows it modally.
Imports System.Data.SqlServerCe

Public Class frmNewCall
    Inherits Form
    ''' <summary>
    ''' Set by the caller before the form is used; properties copies it into intFolderID.
    ''' </summary>
    Public intCurrentFolder As Integer 'Folder_id (BookAddress ID)
    Private Sub frmNewCall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillContacts()
        ' Guarded because setting SelectedIndex to 0 on an empty list throws; selecting the first
        ' contact fills the phone list straight away.
        If Me.comContacts.Items.Count > 0 Then Me.comContacts.SelectedIndex = 0
    End Sub
    Private Sub FillContacts()
        Dim dt As DataTable
        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow
        Me.comContacts.Items.Clear()
        dt = OutlookDB.GetAllContacts
        ' Joins the name parts for display while keeping cnt_id as the combo's value.
        dt1 = New DataTable
        dt1.Columns.Add("ID")
        dt1.Columns.Add("Name")
        For Each dr1 In dt.Rows
            dr = dt1.NewRow
            dr.Item("ID") = dr1.Item("cnt_id")
            ' Parts are joined with single spaces, so "Ann", an empty middle name and "Lee" show
            ' as "Ann  Lee", with two spaces.
            dr.Item("Name") = dr1.Item("cnt_FirstName") & " " & dr1.Item("cnt_middleName") & " " & dr1.Item("cnt_LastName")
            dt1.Rows.Add(dr)
        Next
        ' The members are set before DataSource, so SelectedValue already yields the ID when
        ' binding raises selection events.
        Me.comContacts.ValueMember = "ID"
        Me.comContacts.DisplayMember = "Name"
        Me.comContacts.DataSource = dt1

    End Sub
    Public intCurrentGroupe As Integer 'Group_id
    Private Sub properties()
        ' These shared values must be set before ShowDialog, which blocks until frmProperties
        ' closes.
        strEditCase = "Edit"
        ' The ID column was added without a type, so SelectedValue is a String here and relies on
        ' implicit conversion.
        intContactID = Me.comContacts.SelectedValue
        intFolderID = Me.intCurrentFolder
        intGroupID = intCurrentGroupe
        frmProperties.ShowDialog()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCall.Click

    End Sub

    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        Call properties()
    End Sub

    ''' <summary>
    ''' If GetContact throws, the error is swallowed and the phone number list is left empty.
    ''' </summary>
    Private Sub comContacts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comContacts.SelectedIndexChanged
        comPhoneNumber.Items.Clear()
        Try
            Dim c As New OutlookContacts
            OutlookDB.GetContact(comContacts.SelectedValue, c)
            ' Numbers equal to Nothing are skipped; the list order comes from these lines, not
            ' from the contact.
            If c.BusinessFax <> Nothing Then comPhoneNumber.Items.Add("Business Fax: " & c.BusinessFax)
            If c.BusinessPhone <> Nothing Then comPhoneNumber.Items.Add("Business: " & c.BusinessPhone)
            If c.homeFax <> Nothing Then comPhoneNumber.Items.Add("Home Fax: " & c.homeFax)
            If c.HomePhone <> Nothing Then comPhoneNumber.Items.Add("Home: " & c.HomePhone)
            If c.BusinessIpPager <> Nothing Then comPhoneNumber.Items.Add("IP Phone: " & c.BusinessIpPager)
            If c.HomeMobile <> Nothing Then comPhoneNumber.Items.Add("Mobile: " & c.HomeMobile)
            If c.Pager <> Nothing Then comPhoneNumber.Items.Add("Pager: " & c.Pager)
            ' A placeholder is added so that a successful lookup never leaves the list empty.
            If comPhoneNumber.Items.Count = 0 Then comPhoneNumber.Items.Add("No Phone Numbers Available")
        Catch ex As Exception

        End Try
    End Sub
End Class
