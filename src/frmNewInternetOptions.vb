' Runs an internet options dialog: on load it resets every control to built-in defaults, then
' overlays the values held in objOptions, and on OK or Apply it copies the controls back into
' objOptions, calls SetInternetOptions and closes. The shared objOptions object is the hand-off
' point: GetOptions runs before SetFields reads it, and GetFields must write it before
' SetInternetOptions is called. Choosing a zone in lstvWebContent shows one of four security group
' boxes, and each zone's track bar snaps to fixed steps whose label text comes from
' objGlobalKeys.GetKey. Which chlMutlimedia item stands for ShowImages depends on
' objGlobalCandidate.CAN_Language, and that index rule is repeated in load, SetFields and
' GetFields.
Imports office = Microsoft.Office.Interop
Imports Ionic.Utils.Zip
Imports FenlaNia.InternetDB
Partial Public Class frmNewInternetOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tab index decides what tabOptions_SelectedIndexChanged does: 0 focuses the address box,
    ''' 1 selects the first zone in lstvWebContent, and the other indices do nothing.
    ''' </summary>
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Home page text; GetFields normalizes it before storing it in objOptions.HomePage, and any
    ''' edit re-enables btnApply.
    ''' </summary>
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblWebContent As System.Windows.Forms.Label
    Friend WithEvents btnSites As System.Windows.Forms.Button
    Friend WithEvents lblPrivacy As System.Windows.Forms.Label
    ''' <summary>
    ''' Zone list whose selected index (0 to 3) picks which security group box is visible and which
    ''' track bar's Scroll handler reacts.
    ''' </summary>
    Friend WithEvents lstvWebContent As System.Windows.Forms.ListView
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents chkPopUpBlocker As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each of the four zone group boxes pairs a track bar, a level label and a protected-mode
    ''' check box; only the box for the selected zone is made visible.
    ''' </summary>
    Friend WithEvents grpRestrictedSitesSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents chkRestrictedSecurityEnableProtectedMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblRestrictedSitesSecurity As System.Windows.Forms.Label
    Friend WithEvents tbarRestrictedSitesSecurity As System.Windows.Forms.TrackBar
    Friend WithEvents grpIntraNetSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents chkIntraNetSecurityEnableProtectedMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblIntraInternetSecurity As System.Windows.Forms.Label
    Friend WithEvents tbarIntraInternetSecurity As System.Windows.Forms.TrackBar
    Friend WithEvents grpTrustedSitesSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents chkTrustedSecurityEnableProtectedMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrustedSitesSecurity As System.Windows.Forms.Label
    Friend WithEvents tbarTrustedSitesSecurity As System.Windows.Forms.TrackBar
    Friend WithEvents tbarPrivacy As System.Windows.Forms.TrackBar
    Friend WithEvents grpSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents chkSecurityLevelEnableProtectedMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblInternetSecurity As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other three zone bars, this one snaps to only 0, 5 or 10.
    ''' </summary>
    Friend WithEvents tbarSecurity As System.Windows.Forms.TrackBar
    Friend WithEvents chkDefaultBrowser As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RestorDefult clears only CheckedListBox and RadioButton controls that are direct children of
    ''' this panel, since Controls does not include nested children.
    ''' </summary>
    Friend WithEvents pnlInternetOption As System.Windows.Forms.Panel
    Friend WithEvents chlBrowsing As System.Windows.Forms.CheckedListBox
    Friend WithEvents rbAlways As System.Windows.Forms.RadioButton

    Friend WithEvents chlSecurity As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' Item 0 or item 5 stands for ShowImages depending on the language; items 0 to 3 are also
    ''' checked as defaults by RestorDefult.
    ''' </summary>
    Friend WithEvents chlMutlimedia As System.Windows.Forms.CheckedListBox
    Friend WithEvents chlInternational As System.Windows.Forms.CheckedListBox
    Friend WithEvents chlHttp As System.Windows.Forms.CheckedListBox
    Friend WithEvents chlUnderline As System.Windows.Forms.CheckedListBox


    ''' <summary>
    ''' Also fires when the old item is deselected and nothing is selected yet, which is why the
    ''' count is checked before reading SelectedItems(0). Each index shows exactly one group box and
    ''' hides the other three, and btnSites is enabled only for indices 2 and 3. Any exception is
    ''' swallowed, leaving the panels as they were.
    ''' </summary>
    Private Sub lstvWebContent_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvWebContent.SelectedIndexChanged
        Try
            If lstvWebContent.SelectedItems.Count > 0 Then
                ' The panel caption mirrors the chosen item's text.
                lblWebContent.Text = lstvWebContent.SelectedItems(0).Text
                ' Security Setting in Frame

                If lstvWebContent.SelectedIndices(0) = 0 Then
                    grpSecurityLevel.Visible = True
                    grpIntraNetSecurityLevel.Visible = False
                    grpTrustedSitesSecurityLevel.Visible = False
                    grpRestrictedSitesSecurityLevel.Visible = False
                    btnSites.Enabled = False
                ElseIf lstvWebContent.SelectedIndices(0) = 1 Then
                    grpSecurityLevel.Visible = False
                    grpIntraNetSecurityLevel.Visible = True
                    grpTrustedSitesSecurityLevel.Visible = False
                    grpRestrictedSitesSecurityLevel.Visible = False
                    btnSites.Enabled = False
                ElseIf lstvWebContent.SelectedIndices(0) = 2 Then
                    grpSecurityLevel.Visible = False
                    grpIntraNetSecurityLevel.Visible = False
                    grpTrustedSitesSecurityLevel.Visible = True
                    grpRestrictedSitesSecurityLevel.Visible = False
                    btnSites.Enabled = True
                ElseIf lstvWebContent.SelectedIndices(0) = 3 Then
                    grpSecurityLevel.Visible = False
                    grpIntraNetSecurityLevel.Visible = False
                    grpTrustedSitesSecurityLevel.Visible = False
                    grpRestrictedSitesSecurityLevel.Visible = True
                    btnSites.Enabled = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reacts to tab changes; the exception handler also catches the failure of Items(0) when the
    ''' list is empty.
    ''' </summary>
    Private Sub tabOptions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabOptions.SelectedIndexChanged
        Try
            Select Case tabOptions.SelectedIndex
                Case 0
                    txtAddress.SelectAll()
                    txtAddress.Focus()
                ' Selecting item 0 raises lstvWebContent_SelectedIndexChanged, so opening this tab
                ' shows the group box for the first zone whenever the list has items.
                Case 1
                    'contents
                    lstvWebContent.Items(0).Selected = True
                Case 2
                    'connect

                Case 3
                    'program

                Case 4
                    'Advanced
                Case 5
                    'security
                Case 6
                    'Privacy
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' GetFields must run first: it writes the controls into objOptions, so SetInternetOptions is
    ''' called with the values now on screen. The form then closes, so Apply and OK both end the
    ''' dialog.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        GetFields()
        SetInternetOptions()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without calling GetFields, so nothing on screen is copied into objOptions.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Disables itself before delegating to btnOK_Click, which saves and closes the form; editing
    ''' txtAddress re-enables it.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        btnApply.Enabled = False
        btnOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Order matters: RestorDefult first puts every control at its default, GetOptions runs next,
    ''' and SetFields then overwrites only the controls that objOptions covers, so list items such
    ''' as chlBrowsing keep their defaults. Apply is enabled here whether or not anything changed.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RestorDefult()
        btnApply.Enabled = True
        GetOptions()
        SetFields(objOptions)
        ' Repeats the language-based ShowImages mapping already applied in SetFields: Arabic uses
        ' item 0, any other language uses item 5.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            chlMutlimedia.SetItemChecked(0, objOptions.ShowImages)
        Else
            chlMutlimedia.SetItemChecked(5, objOptions.ShowImages)
        End If
    End Sub
    ''' <summary>
    ''' Only changes the controls; nothing reaches objOptions until OK or Apply runs GetFields. The
    ''' address text is not part of the reset.
    ''' </summary>
    Private Sub btnRestoreDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestoreDefaults.Click
        ' Show default in GUI 

        RestorDefult()
    End Sub
    ''' <summary>
    ''' Runs on every activation, including when a dialog opened from this form (sites or settings)
    ''' closes, so the address text is selected again each time.
    ''' </summary>
    Private Sub frmNewInternetOptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtAddress.SelectAll()
        txtAddress.Focus()
    End Sub
    Private Sub txtAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged
        btnApply.Enabled = True
    End Sub
    Private Sub btnUseCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseCurrent.Click
        txtAddress.Text = InternetMain11.cmbAddress.Text
    End Sub

    ''' <summary>
    ''' Clears every list item and radio button in pnlInternetOption, then checks a fixed set of
    ''' list items and sets each track bar and label. Setting TrackBar.Value from code does not
    ''' raise Scroll, so each level label is assigned here by hand to match the snap tables: 5 on
    ''' tbarSecurity pairs with medium_high, and 10 on the other bars pairs with medium.
    ''' </summary>
    Private Sub RestorDefult()
        Dim C As Control
        Dim i As Integer

        For Each C In pnlInternetOption.Controls
            If TypeOf C Is CheckedListBox Then
                ' Iterates by index so SetItemChecked can clear each entry; an empty list skips
                ' the loop because the upper bound is -1.
                For i = 0 To (CType(C, CheckedListBox).Items.Count - 1)
                    CType(C, CheckedListBox).SetItemChecked(i, False)

                Next
            End If
        Next
        For Each C In pnlInternetOption.Controls
            If TypeOf C Is RadioButton Then
                CType(C, RadioButton).Checked = False
            End If
        Next

        ' The default indices below depend on each list's item order; reordering the items changes
        ' which options are checked by default.
        chlBrowsing.SetItemChecked(2, True)
        chlBrowsing.SetItemChecked(5, True)
        chlBrowsing.SetItemChecked(6, True)
        chlBrowsing.SetItemChecked(8, True)
        chlBrowsing.SetItemChecked(9, True)

        ' Set after the clearing loop, which would otherwise uncheck it if it sits directly in
        ' pnlInternetOption.
        rbAlways.Checked = True
        chlUnderline.SetItemChecked(2, True)
        chlUnderline.SetItemChecked(3, True)

        chlHttp.SetItemChecked(0, True)
        chlHttp.SetItemChecked(1, True)

        chlInternational.SetItemChecked(1, True)
        chlInternational.SetItemChecked(3, True)
        chlInternational.SetItemChecked(4, True)

        chlSecurity.SetItemChecked(3, True)
        chlSecurity.SetItemChecked(5, True)
        chlSecurity.SetItemChecked(8, True)
        chlSecurity.SetItemChecked(9, True)

        ' These defaults touch items 0 to 3 only; item 5, which stands for ShowImages outside
        ' Arabic, stays unchecked until SetFields runs.
        chlMutlimedia.SetItemChecked(0, True)
        chlMutlimedia.SetItemChecked(1, True)
        chlMutlimedia.SetItemChecked(2, True)
        chlMutlimedia.SetItemChecked(3, True)

        chkPopUpBlocker.Checked = False
        chkDefaultBrowser.Checked = False
        ' Defaults sit on steps of the snap tables in the Scroll handlers, so the labels set below
        ' agree with what AllTrackBarSecurityLabel would choose.
        tbarSecurity.Value = 5
        tbarIntraInternetSecurity.Value = 10
        tbarTrustedSitesSecurity.Value = 10
        tbarRestrictedSitesSecurity.Value = 10
        lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
        chkSecurityLevelEnableProtectedMode.Checked = False
        chkIntraNetSecurityEnableProtectedMode.Checked = False
        chkTrustedSecurityEnableProtectedMode.Checked = False
        chkRestrictedSecurityEnableProtectedMode.Checked = False

    End Sub

    ''' <summary>
    ''' Copies the edited controls into objOptions; it is the only method here that writes
    ''' objOptions, and it must run before SetInternetOptions.
    ''' </summary>
    Private Sub GetFields()
        ' General
        Dim Url As String = txtAddress.Text.Trim
        ' An empty or blank address leaves objOptions.HomePage and txtAddress untouched.
        If Url <> "" Then
            If Not Url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) AndAlso Not Url.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then Url = "http://" & Url
            ' L is "ar" for every language except English, so any other language value is treated
            ' like Arabic here, while the ShowImages mapping below treats it like English.
            Dim L As String = "ar"
            If objGlobalCandidate.CAN_Language = Language.English Then
                L = "en"
            End If
            Url = Url.Replace("default_" + L + "_true", "")
            Url = Url.Replace("default_" + L + "_false", "")
            If Not Url.EndsWith("/") Then Url = Url & "/"
            objOptions.HomePage = Url
            txtAddress.Text = Url

        End If
        ' Must use the same index rule as SetFields, otherwise the image setting would be read
        ' from a different item than the one shown.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            objOptions.ShowImages = chlMutlimedia.GetItemChecked(0)
        Else
            objOptions.ShowImages = chlMutlimedia.GetItemChecked(5)
        End If

        ' CheckState values are stored as they are; SetFields later reads these back into Checked.
        objOptions.ShowPopUpBlocker = chkPopUpBlocker.CheckState
        objOptions.ShowDefaultBrowser = chkDefaultBrowser.CheckState

        ' Track bar values are stored after snapping, so they are normally step values such as 0,
        ' 5, 10, 15 or 20.
        objOptions.ShowTrackBarInternetSecurity = tbarSecurity.Value
        objOptions.ShowTrackBarIntraInternetSecurity = tbarIntraInternetSecurity.Value
        objOptions.ShowTrackBarTrustedSitesSecurity = tbarTrustedSitesSecurity.Value
        objOptions.ShowTrackBarRestrictedSitesSecurity = tbarRestrictedSitesSecurity.Value

        objOptions.ShowSecurityLevelEnableProtectedMode = chkSecurityLevelEnableProtectedMode.CheckState
        objOptions.ShowIntraNetSecurityEnableProtectedMode = chkIntraNetSecurityEnableProtectedMode.CheckState
        objOptions.ShowTrustedSecurityEnableProtectedMode = chkTrustedSecurityEnableProtectedMode.CheckState
        objOptions.ShowRestrictedSecurityEnableProtectedMode = chkRestrictedSecurityEnableProtectedMode.CheckState
    End Sub

    ''' <summary>
    ''' Loads the given options into the controls; TrackBar.Value throws when a stored level lies
    ''' outside the bar's Minimum to Maximum, and nothing here catches it. AllTrackBarSecurityLabel
    ''' then snaps the loaded levels and sets their labels, because assigning Value from code does
    ''' not raise Scroll.
    ''' </summary>
    Private Sub SetFields(ByVal objInternetOptions As clsInternetOptions)
        With objInternetOptions
            ' Assigning the text raises txtAddress_TextChanged, which enables Apply.
            txtAddress.Text = .HomePage
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                chlMutlimedia.SetItemChecked(0, .ShowImages)
            Else
                chlMutlimedia.SetItemChecked(5, .ShowImages)
            End If
            chkPopUpBlocker.Checked = .ShowPopUpBlocker
            chkDefaultBrowser.Checked = .ShowDefaultBrowser
            tbarSecurity.Value = .ShowTrackBarInternetSecurity
            tbarIntraInternetSecurity.Value = .ShowTrackBarIntraInternetSecurity
            tbarTrustedSitesSecurity.Value = .ShowTrackBarTrustedSitesSecurity
            tbarRestrictedSitesSecurity.Value = .ShowTrackBarRestrictedSitesSecurity
            AllTrackBarSecurityLabel()

            chkSecurityLevelEnableProtectedMode.Checked = .ShowSecurityLevelEnableProtectedMode
            chkIntraNetSecurityEnableProtectedMode.Checked = .ShowIntraNetSecurityEnableProtectedMode
            chkTrustedSecurityEnableProtectedMode.Checked = .ShowTrustedSecurityEnableProtectedMode
            chkRestrictedSecurityEnableProtectedMode.Checked = .ShowRestrictedSecurityEnableProtectedMode
        End With

    End Sub

    ''' <summary>
    ''' Acts only while the first zone (index 0) is selected. Three steps: above 5 snaps to 10
    ''' (high), exactly 5 stays (medium_high), and below 5 snaps to 0 (medium); e.g. 7 becomes 10
    ''' and 3 becomes 0.
    ''' </summary>
    Private Sub tbarSecurity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarSecurity.Scroll
        Try
            If lstvWebContent.SelectedItems.Count > 0 Then
                If lstvWebContent.SelectedIndices(0) = 0 Then
                    If tbarSecurity.Value > 5 Then
                        tbarSecurity.Value = 10
                        lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarSecurity.Value = 5 Then
                        lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarSecurity.Value < 5 Then
                        tbarSecurity.Value = 0
                        lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only while zone index 1 is selected. Five steps: above 15 snaps to 20 (high), 11 to 15
    ''' snaps to 15 (medium_high), 10 stays (medium), 5 to 9 snaps to 5 (medium_low), and below 5
    ''' snaps to 0 (low); e.g. 12 becomes 15 and 8 becomes 5.
    ''' </summary>
    Private Sub tbarIntraInternetSecurity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarIntraInternetSecurity.Scroll
        Try

            If lstvWebContent.SelectedItems.Count > 0 Then
                If lstvWebContent.SelectedIndices(0) = 1 Then
                    If tbarIntraInternetSecurity.Value > 15 Then
                        tbarIntraInternetSecurity.Value = 20
                        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarIntraInternetSecurity.Value > 10 And tbarIntraInternetSecurity.Value <= 15 Then
                        tbarIntraInternetSecurity.Value = 15
                        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarIntraInternetSecurity.Value = 10 Then
                        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
                    ElseIf tbarIntraInternetSecurity.Value >= 5 And tbarIntraInternetSecurity.Value < 10 Then
                        tbarIntraInternetSecurity.Value = 5
                        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
                    ElseIf tbarIntraInternetSecurity.Value < 5 Then
                        tbarIntraInternetSecurity.Value = 0
                        lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same five-step table as the bar for zone index 1, applied only while zone index 2 is
    ''' selected; a change to the steps must be made here, in the other zone handlers and in
    ''' AllTrackBarSecurityLabel alike.
    ''' </summary>
    Private Sub tbarTrustedSitesSecurity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarTrustedSitesSecurity.Scroll
        Try
            If lstvWebContent.SelectedItems.Count > 0 Then
                If lstvWebContent.SelectedIndices(0) = 2 Then
                    If tbarTrustedSitesSecurity.Value > 15 Then
                        tbarTrustedSitesSecurity.Value = 20
                        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarTrustedSitesSecurity.Value > 10 And tbarTrustedSitesSecurity.Value <= 15 Then
                        tbarTrustedSitesSecurity.Value = 15
                        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarTrustedSitesSecurity.Value = 10 Then
                        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
                    ElseIf tbarTrustedSitesSecurity.Value >= 5 And tbarTrustedSitesSecurity.Value < 10 Then
                        tbarTrustedSitesSecurity.Value = 5
                        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
                    ElseIf tbarTrustedSitesSecurity.Value < 5 Then
                        tbarTrustedSitesSecurity.Value = 0
                        lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same five-step table again, gated on zone index 3; e.g. a drag to 17 snaps to 20 and shows
    ''' the high label.
    ''' </summary>
    Private Sub tbarRestrictedSitesSecurity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarRestrictedSitesSecurity.Scroll
        Try
            If lstvWebContent.SelectedItems.Count > 0 Then
                If lstvWebContent.SelectedIndices(0) = 3 Then
                    If tbarRestrictedSitesSecurity.Value > 15 Then
                        tbarRestrictedSitesSecurity.Value = 20
                        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarRestrictedSitesSecurity.Value > 10 And tbarRestrictedSitesSecurity.Value <= 15 Then
                        tbarRestrictedSitesSecurity.Value = 15
                        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
                    ElseIf tbarRestrictedSitesSecurity.Value = 10 Then
                        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
                    ElseIf tbarRestrictedSitesSecurity.Value >= 5 And tbarRestrictedSitesSecurity.Value < 10 Then
                        tbarRestrictedSitesSecurity.Value = 5
                        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
                    ElseIf tbarRestrictedSitesSecurity.Value < 5 Then
                        tbarRestrictedSitesSecurity.Value = 0
                        lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same snap tables as the four Scroll handlers to all bars at once, without
    ''' checking the selected zone, so the labels match values loaded by SetFields. E.g. a stored
    ''' level of 13 on the restricted bar becomes 15 with the medium_high label. An exception in one
    ''' block skips the updates to the bars after it.
    ''' </summary>
    Private Sub AllTrackBarSecurityLabel()
        Try

            If tbarSecurity.Value > 5 Then
                tbarSecurity.Value = 10
                lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarSecurity.Value = 5 Then
                lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarSecurity.Value < 5 Then
                tbarSecurity.Value = 0
                lblInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
            End If

            If tbarIntraInternetSecurity.Value > 15 Then
                tbarIntraInternetSecurity.Value = 20
                lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarIntraInternetSecurity.Value > 10 And tbarIntraInternetSecurity.Value <= 15 Then
                tbarIntraInternetSecurity.Value = 15
                lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarIntraInternetSecurity.Value = 10 Then
                lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
            ElseIf tbarIntraInternetSecurity.Value >= 5 And tbarIntraInternetSecurity.Value < 10 Then
                tbarIntraInternetSecurity.Value = 5
                lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
            ElseIf tbarIntraInternetSecurity.Value < 5 Then
                tbarIntraInternetSecurity.Value = 0
                lblIntraInternetSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
            End If

            If tbarTrustedSitesSecurity.Value > 15 Then
                tbarTrustedSitesSecurity.Value = 20
                lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarTrustedSitesSecurity.Value > 10 And tbarTrustedSitesSecurity.Value <= 15 Then
                tbarTrustedSitesSecurity.Value = 15
                lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarTrustedSitesSecurity.Value = 10 Then
                lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
            ElseIf tbarTrustedSitesSecurity.Value >= 5 And tbarTrustedSitesSecurity.Value < 10 Then
                tbarTrustedSitesSecurity.Value = 5
                lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
            ElseIf tbarTrustedSitesSecurity.Value < 5 Then
                tbarTrustedSitesSecurity.Value = 0
                lblTrustedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
            End If

            If tbarRestrictedSitesSecurity.Value > 15 Then
                tbarRestrictedSitesSecurity.Value = 20
                lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarRestrictedSitesSecurity.Value > 10 And tbarRestrictedSitesSecurity.Value <= 15 Then
                tbarRestrictedSitesSecurity.Value = 15
                lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarRestrictedSitesSecurity.Value = 10 Then
                lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
            ElseIf tbarRestrictedSitesSecurity.Value >= 5 And tbarRestrictedSitesSecurity.Value < 10 Then
                tbarRestrictedSitesSecurity.Value = 5
                lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_low", EVVENIXLanguage.[Nothing])
            ElseIf tbarRestrictedSitesSecurity.Value < 5 Then
                tbarRestrictedSitesSecurity.Value = 0
                lblRestrictedSitesSecurity.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SelectedIndices(0) throws when no zone is selected; the handler then swallows the error and
    ''' no dialog opens. Indices 2 and 3 set the dialog title from the trusted or restricted key,
    ''' and any other index leaves its previous title. The form is used through its default instance
    ''' and shown modally, so control returns here only after it closes.
    ''' </summary>
    Private Sub btnSites_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSites.Click
        Try
            If lstvWebContent.SelectedIndices(0) = 2 Then
                frmInternetOptionsSecuritySites.Text = objGlobalKeys.GetKey("key_trusted_sites", EVVENIXLanguage.[Nothing])
            ElseIf lstvWebContent.SelectedIndices(0) = 3 Then
                frmInternetOptionsSecuritySites.Text = objGlobalKeys.GetKey("key_restricted_sites", EVVENIXLanguage.[Nothing])
            End If
            frmInternetOptionsSecuritySites.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The privacy bar has six steps: above 20 snaps to 25 (restricted_All), 16 to 20 snaps to 20,
    ''' 11 to 15 snaps to 15, 10 stays, 5 to 9 snaps to 5, and below 5 snaps to 0 (Accepted_All).
    ''' E.g. 18 becomes 20 with the high label. Unlike the zone bars, it does not depend on
    ''' lstvWebContent.
    ''' </summary>
    Private Sub tbarPrivacy_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarPrivacy.Scroll
        Try
            If tbarPrivacy.Value > 20 Then
                tbarPrivacy.Value = 25
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_restricted_All", EVVENIXLanguage.[Nothing])
            ElseIf tbarPrivacy.Value > 15 And tbarPrivacy.Value <= 20 Then
                tbarPrivacy.Value = 20
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarPrivacy.Value > 10 And tbarPrivacy.Value <= 15 Then
                tbarPrivacy.Value = 15
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_medium_high", EVVENIXLanguage.[Nothing])
            ElseIf tbarPrivacy.Value = 10 Then
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_medium", EVVENIXLanguage.[Nothing])
            ElseIf tbarPrivacy.Value >= 5 And tbarPrivacy.Value < 10 Then
                tbarPrivacy.Value = 5
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_low", EVVENIXLanguage.[Nothing])
            ElseIf tbarPrivacy.Value < 5 Then
                tbarPrivacy.Value = 0
                lblPrivacy.Text = objGlobalKeys.GetKey("key_internetsecurity_Accepted_All", EVVENIXLanguage.[Nothing])
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally through its default instance; errors from opening it are
    ''' swallowed.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Try
            frmTemporaryInternetFilesAndHistorySettings.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

End Class
