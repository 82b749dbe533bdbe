''' <summary>
''' A letter-filter strip of 19 buttons sits above a grid of contact cards. On load, LoadContacts
''' fills a two-column panel with one card per database row, after which Load fills an Arabic and an
''' English letter group for each button index. Clicking a button picks the group for the current
''' language and passes it to SearchContact, which paints in orange the first card whose header
''' contains any letter of the group. In folder view, LoadGroups adds group cards, with negated ids,
''' before the contact cards. Each method reports caught errors through objEx with its own numeric
''' prefix.
''' </summary>
Public Class UserControlHomeContactDetailButtons_En
    ''' <summary>
    ''' Receives the caught exception messages, prefixed "1:", "2:" or "3:" so the failing method
    ''' (SearchContact, Load or LoadContacts) can be told apart.
    ''' </summary>
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' The one card panel, shared by LoadContacts and LoadGroups and searched by SearchContact. It
    ''' is a field, so cards added by later calls join the same panel.
    ''' </summary>
    Dim objtTLPDainamic As New TableLayoutPanel
    ''' <summary>
    ''' Twenty slots, of which Load fills indexes 0 to 18, one per btnChar button; each entry is a
    ''' group of letters, not a single letter.
    ''' </summary>
    Dim strCharArbic(19) As String
    Dim strCharEnglish(19) As String

    ''' <summary>
    ''' The language is read at click time, not at load time. Load fills both arrays, so either
    ''' language finds its letter set.
    ''' </summary>
    Private Sub btnChar0_Click(sender As Object, e As EventArgs) Handles btnChar0.Click
        ' Any language value other than Arabic falls to the English group, so English is the
        ' default.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(0))
        Else
            ' For example, btnChar0 in English passes "0123456789", and SearchContact tests each
            ' digit separately.
            SearchContact(strCharEnglish(0))
        End If

    End Sub

    ''' <summary>
    ''' Each of the 19 hover handlers sets the same image resource, whatever the language, and none
    ''' of them sets it back.
    ''' </summary>
    Private Sub btnChar0_MouseHover(sender As Object, e As EventArgs) Handles btnChar0.MouseHover
        btnChar0.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    ''' <summary>
    ''' Every click handler below follows btnChar0: button N passes index N of whichever array
    ''' matches the language read at click time.
    ''' </summary>
    Private Sub btnChar1_Click(sender As Object, e As EventArgs) Handles btnChar1.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(1))
        Else
            SearchContact(strCharEnglish(1))
        End If
    End Sub

    Private Sub btnChar1_MouseHover(sender As Object, e As EventArgs) Handles btnChar1.MouseHover
        btnChar1.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar2_Click(sender As Object, e As EventArgs) Handles btnChar2.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(2))
        Else
            SearchContact(strCharEnglish(2))
        End If
    End Sub

    Private Sub btnChar2_MouseHover(sender As Object, e As EventArgs) Handles btnChar2.MouseHover
        btnChar2.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar3_Click(sender As Object, e As EventArgs) Handles btnChar3.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(3))
        Else
            SearchContact(strCharEnglish(3))
        End If
    End Sub

    Private Sub btnChar3_MouseHover(sender As Object, e As EventArgs) Handles btnChar3.MouseHover
        btnChar3.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar4_Click(sender As Object, e As EventArgs) Handles btnChar4.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(4))
        Else
            SearchContact(strCharEnglish(4))
        End If
    End Sub

    Private Sub btnChar4_MouseHover(sender As Object, e As EventArgs) Handles btnChar4.MouseHover
        btnChar4.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar5_Click(sender As Object, e As EventArgs) Handles btnChar5.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(5))
        Else
            SearchContact(strCharEnglish(5))
        End If
    End Sub

    Private Sub btnChar5_MouseHover(sender As Object, e As EventArgs) Handles btnChar5.MouseHover
        btnChar5.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar6_Click(sender As Object, e As EventArgs) Handles btnChar6.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(6))
        Else
            SearchContact(strCharEnglish(6))
        End If
    End Sub

    Private Sub btnChar6_MouseHover(sender As Object, e As EventArgs) Handles btnChar6.MouseHover
        btnChar6.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar7_Click(sender As Object, e As EventArgs) Handles btnChar7.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(7))
        Else
            SearchContact(strCharEnglish(7))
        End If
    End Sub

    Private Sub btnChar7_MouseHover(sender As Object, e As EventArgs) Handles btnChar7.MouseHover
        btnChar7.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar8_Click(sender As Object, e As EventArgs) Handles btnChar8.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(8))
        Else
            SearchContact(strCharEnglish(8))
        End If
    End Sub

    Private Sub btnChar8_MouseHover(sender As Object, e As EventArgs) Handles btnChar8.MouseHover
        btnChar8.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar9_Click(sender As Object, e As EventArgs) Handles btnChar9.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(9))
        Else
            SearchContact(strCharEnglish(9))
        End If
    End Sub

    Private Sub btnChar9_MouseHover(sender As Object, e As EventArgs) Handles btnChar9.MouseHover
        btnChar9.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar10_Click(sender As Object, e As EventArgs) Handles btnChar10.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(10))
        Else
            SearchContact(strCharEnglish(10))
        End If
    End Sub

    Private Sub btnChar10_MouseHover(sender As Object, e As EventArgs) Handles btnChar10.MouseHover
        btnChar10.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar11_Click(sender As Object, e As EventArgs) Handles btnChar11.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(11))
        Else
            SearchContact(strCharEnglish(11))
        End If
    End Sub

    Private Sub btnChar11_MouseHover(sender As Object, e As EventArgs) Handles btnChar11.MouseHover
        btnChar11.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar12_Click(sender As Object, e As EventArgs) Handles btnChar12.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(12))
        Else
            SearchContact(strCharEnglish(12))
        End If
    End Sub

    Private Sub btnChar12_MouseHover(sender As Object, e As EventArgs) Handles btnChar12.MouseHover
        btnChar12.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar13_Click(sender As Object, e As EventArgs) Handles btnChar13.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(13))
        Else
            SearchContact(strCharEnglish(13))
        End If
    End Sub

    Private Sub btnChar13_MouseHover(sender As Object, e As EventArgs) Handles btnChar13.MouseHover
        btnChar13.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar14_Click(sender As Object, e As EventArgs) Handles btnChar14.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(14))
        Else
            SearchContact(strCharEnglish(14))
        End If
    End Sub

    Private Sub btnChar14_MouseHover(sender As Object, e As EventArgs) Handles btnChar14.MouseHover
        btnChar14.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar15_Click(sender As Object, e As EventArgs) Handles btnChar15.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(15))
        Else
            SearchContact(strCharEnglish(15))
        End If
    End Sub

    Private Sub btnChar15_MouseHover(sender As Object, e As EventArgs) Handles btnChar15.MouseHover
        btnChar15.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar16_Click(sender As Object, e As EventArgs) Handles btnChar16.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(16))
        Else
            SearchContact(strCharEnglish(16))
        End If

    End Sub

    Private Sub btnChar16_MouseHover(sender As Object, e As EventArgs) Handles btnChar16.MouseHover
        btnChar16.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    Private Sub btnChar17_Click(sender As Object, e As EventArgs) Handles btnChar17.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(17))
        Else
            SearchContact(strCharEnglish(17))
        End If
    End Sub

    Private Sub btnChar17_MouseHover(sender As Object, e As EventArgs) Handles btnChar17.MouseHover
        btnChar17.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub

    ''' <summary>
    ''' The last button, using index 18, the highest index Load fills.
    ''' </summary>
    Private Sub btnChar18_Click(sender As Object, e As EventArgs) Handles btnChar18.Click
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            SearchContact(strCharArbic(18))
        Else
            SearchContact(strCharEnglish(18))
        End If
    End Sub

    Private Sub btnChar18_MouseHover(sender As Object, e As EventArgs) Handles btnChar18.MouseHover
        btnChar18.StateTracking.Back.Image = My.Resources.outlook_home_Contacts_Filter_Select_ar
    End Sub
    ''' <summary>
    ''' Splits the letter group into one-character lowercase strings, clears the highlight on the
    ''' cards, then colours the first card whose lowercased, trimmed header contains any of those
    ''' characters. A letter matches anywhere in the full name, not only at its start. For example,
    ''' "ab" gives {"a","b"}, and a header "Bob Smith" becomes "bob smith", which contains "b", so
    ''' that card turns orange.
    ''' </summary>
    Private Sub SearchContact(ByVal strChar As String)

        ' The array size follows the group length, so an empty group gives a zero-length array and
        ' the inner loop below never runs.
        Dim arrstrChar(strChar.Length - 1) As String
        Dim strcnt_FirstName As String
        Try

            If strChar.Length > 0 Then
                For intcountChars As Integer = 0 To strChar.Length - 1
                    arrstrChar(intcountChars) = strChar.Chars(intcountChars).ToString().ToLower()
                Next
            End If

            ' Only nested TableLayoutPanels are searched; LoadContacts adds objtTLPDainamic into
            ' this outer panel.
            For Each objControl In Me.tlpUserControlHomeContactDetailButtons_Sub.Controls
                If TypeOf objControl Is TableLayoutPanel Then
                    ' The typed loop variable casts every child to the card type, so any other
                    ' kind of control in the panel raises an exception, which is caught below.
                    For Each intCnt As UserControlHomeContactDetailButtons2_En In objControl.Controls
                        ' The reset runs for the whole panel before any test, so a card lit by an
                        ' earlier click goes back to transparent.
                        intCnt.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                    Next
                    For Each intCnt As UserControlHomeContactDetailButtons2_En In objControl.Controls
                        strcnt_FirstName = intCnt.lblHome_Contacts_Details_Info_Header.Text.ToString().ToLower()
                        ' Letters are tried in group order, but any one hit ends the search for
                        ' this card.
                        For intcountChars As Integer = 0 To arrstrChar.Length - 1
                            If strcnt_FirstName.Trim.Contains(arrstrChar(intcountChars)) Then

                                intCnt.lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange
                                ' Return leaves the whole method rather than only the inner loop,
                                ' so at most one card is lit per click: the first match in control
                                ' order, even when several names match.
                                Return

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
    ''' Cards are loaded before the letter arrays are filled. Both letter arrays are filled, whatever
    ''' the language active at this moment.
    ''' </summary>
    Private Sub UserControlHomeContactDetailButtons_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            LoadContacts(bolGetAllContact)

                ' Index 0 is the same digit group in both languages. The other indexes pair with
                ' the button of the same number, and some slots hold two letters while others hold
                ' one.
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
                ' Nineteen English groups cover a to z. For example, index 1 "ab" lights names
                ' containing a or b, while index 7 "m" tests one letter only.
                strCharEnglish(0) = "0123456789"
                strCharEnglish(1) = "ab"
                strCharEnglish(2) = "cd"
                strCharEnglish(3) = "ef"
                strCharEnglish(4) = "gh"
                strCharEnglish(5) = "ij"
                strCharEnglish(6) = "kl"
                strCharEnglish(7) = "m"
                strCharEnglish(8) = "n"
                strCharEnglish(9) = "op"
                strCharEnglish(10) = "q"
                strCharEnglish(11) = "r"
                strCharEnglish(12) = "s"
                strCharEnglish(13) = "t"
                strCharEnglish(14) = "uv"
                strCharEnglish(15) = "w"
                strCharEnglish(16) = "x"
                strCharEnglish(17) = "y"
                strCharEnglish(18) = "z"
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Chooses the source table in one of three ways (every contact, the current group or folder,
    ''' or a name search), sizes the shared panel for two columns and adds one card per row. Cards
    ''' already in the panel are not removed here, so each call appends.
    ''' </summary>
    Public Sub LoadContacts(bolGetAll As Boolean, Optional ByVal ContactFName As String = "", Optional ByVal ContactMName As String = "", Optional ByVal ContactLName As String = "")
        Try
            Dim dtContacts As DataTable
            ' When bolGetAll is False, the choice rests on static state of
            ' frmOutLookMainSimulator_En: bolSearhFolders, then whether a group id is set.
            If bolGetAll Then
                dtContacts = OutlookDB.GetAllContacts
            Else
                If frmOutLookMainSimulator_En.bolSearhFolders Then
                    ' A nonzero group id takes precedence, so the folder id is used only when no
                    ' group is selected.
                    If frmOutLookMainSimulator_En.intCurrentContactsGroup <> 0 Then
                        dtContacts = OutlookDB.GetByGroup(frmOutLookMainSimulator_En.intCurrentContactsGroup)
                    Else
                        dtContacts = OutlookDB.GetByFolder(frmOutLookMainSimulator_En.intCurrentContactsFolder)
                    End If
                    ' LoadGroups runs before the contact loop below, so in folder view the group
                    ' cards come ahead of the contacts in the grid.
                    LoadGroups(frmOutLookMainSimulator_En.intCurrentContactsGroup, frmOutLookMainSimulator_En.intCurrentContactsFolder)

                Else

                    ' The optional name parameters are overwritten in this branch, so values
                    ' passed by a caller have no effect. The same trimmed search text is used for
                    ' first, middle and last name.
                    ContactFName = frmOutLookMainSimulator_En.txtSearch.Text.Trim()
                    ContactMName = frmOutLookMainSimulator_En.txtSearch.Text.Trim()
                    ContactLName = frmOutLookMainSimulator_En.txtSearch.Text.Trim()
                    dtContacts = OutlookDB.GetContactsByName(ContactFName, ContactMName, ContactLName)
                End If
            End If
            Dim intRowCount As Integer
            intRowCount = dtContacts.Rows.Count

            Dim intRows As Integer
            intRows = dtContacts.Rows.Count
            Dim lblRowCount As Integer
            lblRowCount = 0

            ' VB's / is floating division, so an odd count rounds up. For example, 5 contacts give
            ' Ceiling(2.5) = 3 rows. Group cards from LoadGroups are not counted in this figure.
            lblRowCount = CInt(Math.Ceiling(intRows / 2))


            objtTLPDainamic.ColumnCount = 2
            objtTLPDainamic.RowCount = lblRowCount
            objtTLPDainamic.Dock = DockStyle.Fill
            objtTLPDainamic.AutoScroll = True
            ' Left-to-right layout is fixed whatever the language, so the first card of each row
            ' sits in the left column.
            objtTLPDainamic.RightToLeft = Windows.Forms.RightToLeft.No
            frmOutLookMainSimulator_En.pnlListViewMessages.Dock = DockStyle.Fill
            ' Adding the panel here is what lets SearchContact find it through its TypeOf check.
            Me.tlpUserControlHomeContactDetailButtons_Sub.Controls.Add(objtTLPDainamic)
            Dim intcnt_Id As Integer

            Dim strcnt_FirstName As String
            Dim strcnt_LastName As String
            Dim strcnt_Title As String
            Dim strcnt_HomeMobile As String
            Dim strcnt_HomePhon As String
            Dim strcnt_homeFax As String
            Dim usrcontrol = New UserControlHomeContactDetailButtons2_En
            usrcontrol.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent

            usrcontrol.Dock = DockStyle.Fill

            For Each Rows As DataRow In dtContacts.Rows
                ' The header is the three name columns joined with single spaces. For example,
                ' "Ann", "B" and "Cole" give "Ann B Cole", and SearchContact matches letters
                ' against this full string.
                strcnt_FirstName = CStr(Rows("cnt_FirstName") & " " & Rows("cnt_middleName") & " " & Rows("cnt_LastName"))
                ' Despite its variable name, this value is the title column, shown in Info2; a
                ' null title becomes an empty string.
                strcnt_LastName = CStr(IIf(Not IsDBNull(Rows("cnt_Title")), Rows("cnt_Title"), ""))

                strcnt_HomeMobile = CStr(IIf(Not IsDBNull(Rows("cnt_HomeMobile")), Rows("cnt_HomeMobile"), ""))
                strcnt_HomePhon = CStr(IIf(Not IsDBNull(Rows("cnt_HomePhon")), Rows("cnt_HomePhon"), ""))
                strcnt_homeFax = CStr(IIf(Not IsDBNull(Rows("cnt_homeFax")), Rows("cnt_homeFax"), ""))

                ' A null id becomes 0. Contact cards keep cnt_id as it is, while group cards store
                ' a negated id in the same label.
                intcnt_Id = CInt(IIf(Not IsDBNull(Rows("cnt_id")), Rows("cnt_id"), 0))

                usrcontrol = New UserControlHomeContactDetailButtons2_En
                usrcontrol.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                usrcontrol.Dock = DockStyle.Fill

                ' Each card is added before its texts are set. The panel places controls in the
                ' next free cell, filling two columns per row.
                Me.objtTLPDainamic.Controls.Add(usrcontrol)
                usrcontrol.lblHome_Contacts_Details_Info_Header.Text = CStr(IIf(Not IsDBNull(Rows("cnt_FirstName")), Rows("cnt_FirstName"), ""))
                ' This overwrites the first-name-only text set just above, so the header always
                ' shows the full joined name.
                usrcontrol.lblHome_Contacts_Details_Info_Header.Text = strcnt_FirstName


                usrcontrol.lblHome_Contacts_Details_Info1.Text = strcnt_FirstName
                usrcontrol.lblHome_Contacts_Details_Info2.Text = strcnt_LastName
                usrcontrol.lblHome_Contacts_Details_Info3.Text = strcnt_HomeMobile
                usrcontrol.lblHome_Contacts_Details_Info4.Text = strcnt_HomePhon
                usrcontrol.lblHome_Contacts_Details_Info5.Text = strcnt_homeFax
                ' The id is stored as label text. Together with the negative group ids, this label
                ' is where a card's record key is kept.
                usrcontrol.lblHome_Contacts_Details_Info6.Text = intcnt_Id

            Next

        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Adds one card for each group whose folder column equals FolderID. It does this only when no
    ''' group is selected (GroupID = 0), which is the folder view of LoadContacts; when a group is
    ''' selected, nothing is added.
    ''' </summary>
    Private Sub LoadGroups(ByVal GroupID As Integer, ByVal FolderID As Integer)

        If GroupID = 0 Then
            Dim dtGroups As DataTable
            dtGroups = OutlookDB.getGroups
            Dim lbltitle As String
            Dim lbltype As String
            Dim lblid As Integer
            For Each Rows As DataRow In dtGroups.Rows
                ' The column is compared with FolderID as an Object value, so the row's stored
                ' type must convert to an integer for the match to hold.
                If Rows.Item("grp_fld_id") = FolderID Then
                    lbltitle = Rows.Item("grp_name")
                    lbltype = "Group"
                    ' Negating the group key keeps it apart from contact ids in Info6. For
                    ' example, grp_id 7 is stored as -7.
                    lblid = CInt(Rows.Item("grp_id")) * -1
                    Dim usrcontrolGroup = New UserControlHomeContactDetailButtons2_En
                    usrcontrolGroup.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent

                    usrcontrolGroup.Dock = DockStyle.Fill
                    usrcontrolGroup = New UserControlHomeContactDetailButtons2_En
                    usrcontrolGroup.lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                    usrcontrolGroup.Dock = DockStyle.Fill

                    Me.objtTLPDainamic.Controls.Add(usrcontrolGroup)
                    usrcontrolGroup.lblHome_Contacts_Details_Info_Header.Text = lbltitle

                    ' Group cards show the fixed word "Group" and leave the contact fields blank.
                    usrcontrolGroup.lblHome_Contacts_Details_Info1.Text = lbltype
                    usrcontrolGroup.lblHome_Contacts_Details_Info2.Text = ""
                    usrcontrolGroup.lblHome_Contacts_Details_Info3.Text = ""
                    usrcontrolGroup.lblHome_Contacts_Details_Info4.Text = ""
                    usrcontrolGroup.lblHome_Contacts_Details_Info5.Text = ""
                    usrcontrolGroup.lblHome_Contacts_Details_Info6.Text = lblid


                End If


            Next
        End If

    End Sub
End Class
