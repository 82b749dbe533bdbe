' Shows contact cards in a two-column grid and lets a row of character buttons highlight one card
' whose name contains a chosen character. On Load, LoadContacts fills the grid, taking its data
' source from flags and fields on frmOutLookMainSimulator, and then the character sets of both
' languages are stored per button slot. Each button click sends its slot's set, chosen by the
' current language, to SearchContact, which clears every highlight and paints the header of the
' first matching card orange. The grid panel objtTLPDainamic is the state shared between methods:
' LoadContacts and LoadGroups add cards to it, and SearchContact reads them back through
' tlpUserControlHomeContactDetailButtons_Sub. Failures go to the exception register with a numeric
' prefix that names the failing method.
Imports ComponentFactory
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms


''' <summary>
''' This Control Representes The Alphanumeric shortcuts Button 
''' </summary>
''' <remarks></remarks>
Public Class UserControlHomeContactDetailButtons

    ''' <summary>
    ''' Receives every caught exception in this control. The message prefix shows where it came
    ''' from: "1:" SearchContact, "2:" Load, "3:" LoadContacts (LoadGroups too, since it runs inside
    ''' that Try).
    ''' </summary>
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' One grid is kept for the life of the control. LoadContacts adds it to the sub panel, and
    ''' cards are added to it on every call; cards already present are kept and new ones follow
    ''' them.
    ''' </summary>
    Dim objtTLPDainamic As New TableLayoutPanel

    ''' <summary>
    ''' Indexed by button number; btnCharN reads slot N of the array that matches the current
    ''' language. Both arrays are empty until Load has run, so a click before that passes Nothing to
    ''' SearchContact.
    ''' </summary>
    Dim strCharArbic(19) As String
    Dim strCharEnglish(19) As String

    'arabic/English 

    Private Sub btnChar0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar0.Click

        ' The language is read at click time. Load fills both arrays, so either language finds its
        ' letter set.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            ' The slot index equals the button number. Every other btnCharN_Click repeats this
            ' pattern with its own N.
            SearchContact(strCharArbic(0))
        Else
            SearchContact(strCharEnglish(0))
        End If
    End Sub

   
    ''' <summary>
    ''' Every hover handler sets the same resource image on its own button, and nothing here changes
    ''' it back afterwards.
    ''' </summary>
    Private Sub btnChar0_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar0.MouseHover
        btnChar0.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar

    End Sub
    Private Sub btnChar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar1.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(1))
        Else
            SearchContact(strCharEnglish(1))
        End If
    End Sub

    Private Sub btnChar1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar1.MouseHover
        btnChar1.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar2.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(2))
        Else
            SearchContact(strCharEnglish(2))
        End If

    End Sub

    Private Sub btnChar2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar2.MouseHover
        btnChar2.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar3.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(3))
        Else
            SearchContact(strCharEnglish(3))
        End If

    End Sub

    Private Sub btnChar3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar3.MouseHover
        btnChar3.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar4.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(4))
        Else
            SearchContact(strCharEnglish(4))
        End If
    End Sub

    Private Sub btnChar4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar4.MouseHover
        btnChar4.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar5.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(5))
        Else
            SearchContact(strCharEnglish(5))
        End If
    End Sub

    Private Sub btnChar5_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar5.MouseHover
        btnChar5.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar6.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(6))
        Else
            SearchContact(strCharEnglish(6))
        End If

    End Sub
    Private Sub btnChar6_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar6.MouseHover
        btnChar6.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar7.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(7))
        Else
            SearchContact(strCharEnglish(7))
        End If
    End Sub

    Private Sub btnChar7_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar7.MouseHover
        btnChar7.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar8.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(8))
        Else
            SearchContact(strCharEnglish(8))
        End If
    End Sub

    Private Sub btnChar8_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar8.MouseHover
        btnChar8.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar9.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(9))
        Else
            SearchContact(strCharEnglish(9))
        End If
    End Sub

    Private Sub btnChar9_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar9.MouseHover
        btnChar9.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar10.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(10))
        Else
            SearchContact(strCharEnglish(10))
        End If
    End Sub

    Private Sub btnChar10_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar10.MouseHover
        btnChar10.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar11.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(11))
        Else
            SearchContact(strCharEnglish(11))
        End If

    End Sub

    Private Sub btnChar11_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar11.MouseHover
        btnChar11.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar12.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(12))
        Else
            SearchContact(strCharEnglish(12))
        End If

    End Sub


    Private Sub btnChar12_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar12.MouseHover
        btnChar12.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar13.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(13))
        Else
            SearchContact(strCharEnglish(13))
        End If

    End Sub

    Private Sub btnChar13_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar13.MouseHover
        btnChar13.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar14.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(14))
        Else
            SearchContact(strCharEnglish(14))
        End If

    End Sub
    Private Sub btnChar14_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar14.MouseHover
        btnChar14.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar15.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(15))
        Else
            SearchContact(strCharEnglish(15))
        End If

    End Sub

    Private Sub btnChar15_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar15.MouseHover
        btnChar15.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar16.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(16))
        Else
            SearchContact(strCharEnglish(16))
        End If
    End Sub

    Private Sub btnChar16_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar16.MouseHover
        btnChar16.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar17.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(17))
        Else
            SearchContact(strCharEnglish(17))
        End If

    End Sub

    Private Sub btnChar17_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar17.MouseHover
        btnChar17.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    Private Sub btnChar18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar18.Click

        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(18))
        Else
            SearchContact(strCharEnglish(18))
        End If
    End Sub

    Private Sub btnChar18_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChar18.MouseHover
        btnChar18.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    ''' <summary>
    ''' Lowercases each character of strChar into its own one-letter string and compares them
    ''' against each card's header text. Only one card ends up highlighted: the first card in grid
    ''' order whose name contains any of the characters. Example: "ab" gives {"a","b"}; for the name
    ''' "John Brown" the text "john brown" has no "a" but does contain "b", so that card turns
    ''' orange and the search stops.
    ''' </summary>
    Private Sub SearchContact(ByVal strChar As String)

        ' A length of zero gives a bound of -1, which makes an empty array. An empty strChar
        ' therefore clears the highlights and matches nothing.
        Dim charSplit(strChar.Length - 1) As String
        Dim strFullName As String
        Dim IntRowCount As Integer
        Dim obj As Object
        Try
            If (strChar.Length > 0) Then

                For IntRowCount = 0 To strChar.Length - 1
                    charSplit(IntRowCount) = strChar(IntRowCount).ToString.ToLower
                Next
            End If

            ' Only TableLayoutPanel children are searched, and in this control that means the grid
            ' LoadContacts added.
            For Each obj In tlpUserControlHomeContactDetailButtons_Sub.Controls
                If TypeOf obj Is TableLayoutPanel Then

                    ' Each child of the grid is cast to UserControlHomeContactDetailButtons2. A
                    ' child of any other type throws, and the Catch below reports the error.
                    ' Clearing every header first means an earlier highlight never stays next to a
                    ' new one.
                    For Each usr As UserControlHomeContactDetailButtons2 In obj.Controls
                        usr.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                    Next

                    For Each usr As UserControlHomeContactDetailButtons2 In obj.Controls

                        ' The header holds the full name that LoadContacts set, or the group name
                        ' that LoadGroups set, so group cards can match as well.
                        strFullName = usr.lblHome_Contacts_Details_Info_Header.Text.ToString.ToLower

                        For IntRowCount = 0 To charSplit.Length - 1

                            ' Contains matches the character anywhere in the name, not only at its
                            ' start.
                            If strFullName.Trim.Contains(charSplit(IntRowCount)) Then
                                usr.lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange
                                ' Leaving the whole method, not just the inner loop, is what stops
                                ' the search at the first match in the first grid.
                                Exit Sub
                            End If
                        Next
                    Next
                End If
            Next
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the panel first, then the character sets of both languages, whatever the language
    ''' active at this moment. Slot 0 holds all ten digits in both languages, so it highlights the
    ''' first name containing any digit.
    ''' </summary>
    Private Sub UserControlHomeContactDetailButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Contacts are loaded before the character arrays are filled. If LoadContacts threw past
        ' its own handler, the Catch here would skip the arrays and every button would pass
        ' Nothing.
        Try

            'get the contacts
            LoadContacts(bolGetAllContact)

            ''Arabic/ English characters 
                ' Each string is a set of single characters, not a prefix. Any one of them
                ' matching counts.
                strCharArbic(0) = "0123456789"

                strCharArbic(1) = "اب"

                strCharArbic(2) = "تث"

                strCharArbic(3) = "جح"


                strCharArbic(4) = "خد"

                strCharArbic(5) = "ذر"

                strCharArbic(6) = "زس"

                strCharArbic(7) = "شص"

                strCharArbic(8) = "ضط"

                strCharArbic(9) = "ظغ"

                strCharArbic(10) = "ع"

                strCharArbic(11) = "ق"

                strCharArbic(12) = "ف"

                strCharArbic(13) = "ك"

                strCharArbic(14) = "لم"

                strCharArbic(15) = "ن"

                strCharArbic(16) = "ه"

                strCharArbic(17) = "و"

                strCharArbic(18) = "ي"

                'English 
                strCharEnglish(0) = "0123456789"
                ' English slots 1 to 8 each pair two neighbouring letters, so btnChar1 highlights
                ' a name containing "a" or "b".
                strCharEnglish(1) = "ab"
                strCharEnglish(2) = "cd"
                strCharEnglish(3) = "ef"
                strCharEnglish(4) = "gh"
                strCharEnglish(5) = "ij"
                strCharEnglish(6) = "kl"
                strCharEnglish(7) = "mn"
                strCharEnglish(8) = "op"
                ' From "q" onward each slot holds a single letter, which fills the nineteen slots,
                ' 0 to 18, that the buttons use.
                strCharEnglish(9) = "q"
                strCharEnglish(10) = "r"
                strCharEnglish(11) = "s"
                strCharEnglish(12) = "t"
                strCharEnglish(13) = "u"
                strCharEnglish(14) = "v"
                strCharEnglish(15) = "w"
                strCharEnglish(16) = "x"
                strCharEnglish(17) = "y"
                strCharEnglish(18) = "z"

        Catch ex As Exception
            ' The "2:" prefix marks a failure while loading contacts or filling the arrays.
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Selects a contact table in one of three modes and adds one card per row to the shared grid.
    ''' When bolGetAll is False, the optional name arguments are ignored in both branches. Folder
    ''' mode uses the group or folder IDs from the main form, and text mode overwrites all three
    ''' names with the search box text.
    ''' </summary>
    Public Sub LoadContacts(ByVal bolGetAll As Boolean, Optional ByVal ContactFName As String = "", Optional ByVal ContactMName As String = "", Optional ByVal ContactLName As String = "")
        Try

            Dim ContactID As Integer
            Dim IntRowCount As Integer
            Dim dtContacts As DataTable
            ' With bolGetAll True the folder and search flags are not read.
            If bolGetAll = True Then
                'get the contact
                dtContacts = OutlookDB.GetAllContacts
            Else

                ' In folder mode a nonzero group ID takes priority over the folder ID. LoadGroups
                ' then adds group cards only when the group ID is 0, that is, when a whole folder
                ' is shown.
                If frmOutLookMainSimulator.bolSearhFolders = True Then 'search by folder number 
                    If frmOutLookMainSimulator.intCurrentContactsGroup <> 0 Then
                        dtContacts = OutlookDB.GetByGroup(frmOutLookMainSimulator.intCurrentContactsGroup)
                    Else
                        dtContacts = OutlookDB.GetByFolder(frmOutLookMainSimulator.intCurrentContactsFolder)
                    End If

                    'Load Grpoups
                    LoadGroups(frmOutLookMainSimulator.intCurrentContactsGroup, frmOutLookMainSimulator.intCurrentContactsFolder)

                Else 'for Text Search  mode 
                    ' The same trimmed search text goes in as first, middle and last name. For
                    ' example, typing "ali " sends "ali" three times.
                    ContactFName = frmOutLookMainSimulator.txtSearch.Text.Trim
                    ContactMName = frmOutLookMainSimulator.txtSearch.Text.Trim
                    ContactLName = frmOutLookMainSimulator.txtSearch.Text.Trim
                    'get the contact by his name 
                    dtContacts = OutlookDB.GetContactsByName(ContactFName, ContactMName, ContactLName)

                End If

            End If
            Dim FullName As String

            ' The row count sizes the grid before any card is added.
            IntRowCount = dtContacts.Rows.Count
            IntRowCount = dtContacts.Rows.Count

            Dim RowCount As Integer = 0

            ' Two cards per row, rounded up. For example, 5 contacts give 5 / 2 = 2.5, so 3 rows;
            ' 0 contacts give 0 rows.
            RowCount = Math.Ceiling(IntRowCount / 2)

            ' Cards fill across the two columns and then down. Group cards added later by
            ' LoadGroups are not counted in RowCount, so they go into rows the panel adds when it
            ' overflows.
            objtTLPDainamic.ColumnCount = 2
            objtTLPDainamic.RowCount = RowCount
            objtTLPDainamic.Dock = DockStyle.Fill

            ' Scrolling lets a long contact list stay inside the docked area.
            objtTLPDainamic.AutoScroll = True
            ' Sets the card grid to left-to-right so it does not take the setting from its parent.
            objtTLPDainamic.RightToLeft = RightToLeft.No
            frmOutLookMainSimulator.pnlListViewMessages.Dock = DockStyle.Fill
            ' Once the grid is in the sub panel, SearchContact finds it there.
            tlpUserControlHomeContactDetailButtons_Sub.Controls.Add(objtTLPDainamic)

            Dim ContactJobTitle As String
            Dim ContactMobile As String
            Dim ContactPhone As String
            Dim ContactFax As String
            Dim usrContact As New UserControlHomeContactDetailButtons2


            usrContact.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
            usrContact.Dock = DockStyle.Fill

            ' Cards are added in the table's row order. SearchContact's "first match" follows this
            ' same order.
            For Each row As DataRow In dtContacts.Rows


                ' The three name parts are joined with single spaces. This string is both the
                ' searchable header and the first info line.
                FullName = row.Item("cnt_FirstName") & " " & row.Item("cnt_middleName") & " " & row.Item("cnt_LastName")
                ' Null optional fields become empty strings, so their labels show blank.
                ContactJobTitle = IIf(Not IsDBNull(row.Item("cnt_Title")), row.Item("cnt_Title"), "")
                ContactMobile = IIf(Not IsDBNull(row.Item("cnt_HomeMobile")), row.Item("cnt_HomeMobile"), "")
                ContactPhone = IIf(Not IsDBNull(row.Item("cnt_HomePhon")), row.Item("cnt_HomePhon"), "")
                ContactFax = IIf(Not IsDBNull(row.Item("cnt_homeFax")), row.Item("cnt_homeFax"), "")
                ' A null contact ID becomes 0.
                ContactID = CInt(IIf(Not IsDBNull(row.Item("cnt_id")), row.Item("cnt_id"), 0))

                ' A new card is made for each row. Each card is added to the grid before its
                ' labels are filled.
                usrContact = New UserControlHomeContactDetailButtons2
                usrContact.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                usrContact.Dock = DockStyle.Fill
                objtTLPDainamic.Controls.Add(usrContact)

                usrContact.lblHome_Contacts_Details_Info_Header.Text = IIf(Not IsDBNull(row.Item("cnt_FirstName")), row.Item("cnt_FirstName"), "")
                ' The header ends up holding the full name, and that is the text SearchContact
                ' lowercases and searches.
                usrContact.lblHome_Contacts_Details_Info_Header.Text = FullName
                usrContact.lblHome_Contacts_Details_Info1.Text = FullName
                usrContact.lblHome_Contacts_Details_Info2.Text = ContactJobTitle
                usrContact.lblHome_Contacts_Details_Info3.Text = ContactMobile
                usrContact.lblHome_Contacts_Details_Info4.Text = ContactPhone
                usrContact.lblHome_Contacts_Details_Info5.Text = ContactFax
                ' The ID is shown as text in the last label.
                usrContact.lblHome_Contacts_Details_Info6.Text = ContactID

            Next
        Catch ex As Exception
            ' The "3:" prefix also covers exceptions from LoadGroups and from the database calls,
            ' since all of them run inside this Try.
            objEx.DoMyExceptionEvent("3:" & ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Adds one card per group in FolderID, in the same layout as a contact card. It has no handler
    ''' of its own and relies on the caller's Try.
    ''' </summary>
    Private Sub LoadGroups(ByVal GroupID As Integer, ByVal FolderID As Integer)
        ' A nonzero GroupID means a single group's contacts are already shown, so no group cards
        ' are added.
        If GroupID = 0 Then
            Dim dtGroups As DataTable = OutlookDB.getGroups
            For Each row As DataRow In dtGroups.Rows
                ' Only groups whose folder column equals FolderID are listed.
                If row("grp_fld_id") = FolderID Then
                    Dim GRPName As String = CType(row("grp_name"), String)
                    ' A fixed "Group" label takes the place of the contact's full name, and the
                    ' contact fields stay empty.
                    Dim FullName As String = "Group"
                    Dim ContactJobTitle As String = ""
                    Dim ContactMobile As String = ""
                    Dim ContactPhone As String = ""
                    Dim ContactFax As String = ""
                    ' The group ID is negated, so grp_id 7 is shown as -7. A group card can be
                    ' told apart from contact cards as long as contact IDs are not negative.
                    Dim ContactID As Integer = CType(row("grp_id"), Integer) * -1

                    Dim usrGroup As New UserControlHomeContactDetailButtons2
                    usrGroup.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                    usrGroup.Dock = DockStyle.Fill

                    usrGroup = New UserControlHomeContactDetailButtons2
                    usrGroup.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                    usrGroup.Dock = DockStyle.Fill
                    ' Group cards go into the same grid after the contacts that are already there.
                    objtTLPDainamic.Controls.Add(usrGroup)


                    ' The group name in the header lets the character buttons highlight group
                    ' cards too.
                    usrGroup.lblHome_Contacts_Details_Info_Header.Text = GRPName
                    usrGroup.lblHome_Contacts_Details_Info1.Text = FullName
                    usrGroup.lblHome_Contacts_Details_Info2.Text = ContactJobTitle
                    usrGroup.lblHome_Contacts_Details_Info3.Text = ContactMobile
                    usrGroup.lblHome_Contacts_Details_Info4.Text = ContactPhone
                    usrGroup.lblHome_Contacts_Details_Info5.Text = ContactFax
                    usrGroup.lblHome_Contacts_Details_Info6.Text = ContactID

                End If
            Next
        End If
    End Sub

End Class
