' Manages a list of site addresses in one of two modes, chosen by the window title: a title
' matching "Trusted sites" or its paired text shows the server-verification checkbox and loads
' with mode 0, and any other title hides it and uses mode 1. Load clears the controls, refills the
' list through GetTrustedRestrictedSites, then reads the verification flag from the row whose ID
' is 1. Adding validates the address, checks it against a table from InternetDB, appends it, saves
' the whole list through InternetDB.TrustedRestrictedSites and reloads. Removing deletes by the ID
' kept in each item's Tag and reloads. Every refresh reads Me.Text, so the title must be set
' before the form loads.
Imports FenlaNia.AGCA.DataAccessLayer
Public Class frmInternetOptionsSecuritySites

    ''' <summary>
    ''' Comparing a String to Nothing in VB is true for empty text, so clearing the box disables
    ''' Add; making btnAdd the AcceptButton lets Enter add the site.
    ''' </summary>
    Private Sub txtSiteAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSiteAddress.TextChanged
        Try
            If txtSiteAddress.Text = Nothing Then
                btnAdd.Enabled = False
            Else
                btnAdd.Enabled = True
                Me.AcceptButton = btnAdd
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Whitespace-only text still enables the button in TextChanged, so it is rejected here
            ' by trimming.
            If txtSiteAddress.Text.Trim.Length <= 0 Then Exit Sub

            If chkRequireServerVerification.Visible = True And chkRequireServerVerification.Checked = True Then
                If txtSiteAddress.Text.Trim.StartsWith("https://") = False Then
                    TAGICITMessage.Show(objGlobalKeys.GetKey("key_require_server_verification", TAGICITLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
                    txtSiteAddress.SelectAll()
                    txtSiteAddress.Focus()
                    Exit Sub
                End If
            End If

            Dim dtTrustedRestrictedSites As DataTable
            dtTrustedRestrictedSites = InternetDB.GetTrustedRestrictedSites(2)

            If Not dtTrustedRestrictedSites Is Nothing Then
                If dtTrustedRestrictedSites.Rows.Count > 0 Then
                    For i As Integer = 0 To dtTrustedRestrictedSites.Rows.Count - 1
                        ' Column 1 holds the address; an exact match with the trimmed input on any
                        ' row stops the add before anything is saved.
                        If txtSiteAddress.Text.Trim = dtTrustedRestrictedSites.Rows(i).ItemArray(1) Then
                            TAGICITMessage.Show(objGlobalKeys.GetKey("key_trusted_restricted_sites", TAGICITLanguage.[Nothing]), MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
                            txtSiteAddress.SelectAll()
                            txtSiteAddress.Focus()
                            Exit Sub
                        End If
                    Next
                End If
            End If

            ' The item shows the text as typed and has no Tag until the reload below.
            AddSitewsList(txtSiteAddress.Text)

            ' Mode 0 or 1 follows the same title test GetTrustedRestrictedSites uses to load, and
            ' the entire list is passed along with the checkbox state.
            If Me.Text = "المواقع الموثوق بها" Or Me.Text = "Trusted sites" Then
                InternetDB.TrustedRestrictedSites(lstSites, 0, chkRequireServerVerification.Checked)
            Else
                InternetDB.TrustedRestrictedSites(lstSites, 1, chkRequireServerVerification.Checked)
            End If

            ' Reloading replaces the items with database rows, so each gets the Tag ID that Remove
            ' reads.
            GetTrustedRestrictedSites()

        Catch ex As Exception
            TAGICITMessage.Show(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error, FormStartPosition.CenterScreen, False)
            ' Reloading after an error drops the item appended before it, so the list again shows
            ' only stored rows.
            GetTrustedRestrictedSites()
        End Try
    End Sub

    Public Sub AddSitewsList(ByVal strEmail As String)
        Try
            Dim fntBold As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point)
            fntBold.Dispose()

            Dim Lstitem As ListViewItem = lstSites.Items.Add(strEmail)
            lstSites.Items(0).Selected = True
            btnRemove.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If lstSites.SelectedItems.Count = 1 Then
                Dim strQuery As String
                ' Tag holds the trus_rest_ID that GetTrustedRestrictedSites assigned; a single
                ' selected item is required.
                Dim iID As Integer = CInt(lstSites.SelectedItems(0).Tag)
                If Me.Text = "المواقع الموثوق بها" Or Me.Text = "Trusted sites" Then
                    strQuery = "Delete * from TrustedRestrictedSites Where trus_rest_ID = " & iID
                Else
                    strQuery = "Delete * from TrustedRestrictedSites Where trus_rest_ID = " & iID
                End If
                DBClass.ExecuteNoneQuery(strQuery, strGlobalInternetDNS)

                GetTrustedRestrictedSites()
            End If

            ' Once the reload leaves the list empty, Remove is turned off.
            If lstSites.Items.Count = 0 Then
                btnRemove.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmInternetOptionsSecuritySites_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtSiteAddress.Text = ""
            txtSiteAddress.SelectAll()
            txtSiteAddress.Focus()

            lstSites.Clear()
            chkRequireServerVerification.Checked = False
            GetTrustedRestrictedSites()

            Dim strQuery As String
            Dim dtSecurity As DataTable

            ' The verification flag is kept on the row with ID 1, column 3, and is applied only
            ' when exactly one row comes back.
            strQuery = "select * from TrustedRestrictedSites where trus_rest_ID = (" & 1 & ") "
            dtSecurity = DBClass.ExecuteSelect(strQuery, strGlobalInternetDNS)

            If Not dtSecurity Is Nothing Then
                If dtSecurity.Rows.Count = 1 Then
                    chkRequireServerVerification.Checked = CBool(dtSecurity.Rows(0).ItemArray(3))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkRequireServerVerification_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRequireServerVerification.CheckedChanged
        Try
            If chkRequireServerVerification.Visible = True Then

                ' The Boolean concatenates as its text, True or False; writing happens only while
                ' the checkbox is visible, that is, in trusted mode.
                Dim strQuery As String = "Update TrustedRestrictedSites set trus_rest_Require_Server_Verification = " & chkRequireServerVerification.Checked & " Where trus_rest_ID = (" & 1 & " )"
                DBClass.ExecuteNoneQuery(strQuery, strGlobalInternetDNS)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Visibility, icon and mode are all set from the title before loading, so callers such as
    ''' btnAdd_Click can rely on Visible reflecting the mode.
    ''' </summary>
    Private Sub GetTrustedRestrictedSites()
        Try
            lstSites.Items.Clear()

            Dim dtSites As DataTable
            If Me.Text = "المواقع الموثوق بها" Or Me.Text = "Trusted sites" Then
                chkRequireServerVerification.Visible = True
                pctbo_TrsustedRestricted.Image = My.Resources.correct
                dtSites = InternetDB.GetTrustedRestrictedSites(0)
            Else
                chkRequireServerVerification.Visible = False
                pctbo_TrsustedRestricted.Image = My.Resources.restricted
                dtSites = InternetDB.GetTrustedRestrictedSites(1)
            End If

            If Not dtSites Is Nothing Then
                If dtSites.Rows.Count > 0 Then
                    For i As Integer = 0 To dtSites.Rows.Count - 1
                        lstSites.Items.Add(dtSites.Rows(i).ItemArray(1))
                        ' The list was cleared first, so item i corresponds to row i and receives
                        ' that row's ID as its Tag.
                        lstSites.Items.Item(i).Tag = dtSites.Rows(i)("trus_rest_ID")
                    Next
                End If
            End If
            ' Remove is enabled exactly when at least one item was loaded.
            If lstSites.Items.Count > 0 Then
                btnRemove.Enabled = True
            Else
                btnRemove.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstSites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSites.SelectedIndexChanged
        Try
            ' Only a single selection is handled, matching the rule in btnRemove_Click.
            If lstSites.SelectedItems.Count = 1 Then
                Dim iID As Integer = CInt(lstSites.SelectedItems(0).Tag)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
