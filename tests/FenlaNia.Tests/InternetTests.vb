' Tests of the browser simulator: InternetMain11, its dialogs, and the parts that grade it.
Public Class InternetTests
    Implements IDisposable

    Private ReadOnly strDatabase As String = IO.Path.Combine(IO.Path.GetTempPath(), "internet-" & Guid.NewGuid().ToString("N") & ".accdb")

    ' Each test starts from a new browser database made from its schema and seed, for an English
    ' candidate, with the pages beside the tests.
    Public Sub New()
        Dim strFolder As String = IO.Path.GetDirectoryName(GetType(InternetTests).Assembly.Location)
        IO.File.WriteAllBytes(strDatabase, New Byte() {})
        strInternetFilePath = strDatabase
        strGlobalInternetDNS = strProvider & strDatabase
        TORVATEC.DataAccessLayer.DBClass.ExecuteNoneQuery(IO.File.ReadAllText(IO.Path.Combine(strFolder, "data", "04000101.sql")), strGlobalInternetDNS)
        strHtmlPagesFolder = strFolder
        objGlobalCandidate = New Candidate With {.CAN_Language = Language.English}
        InternetDB.GetOptions()
        AddHandler Application.ThreadException, hdlThreadException
    End Sub

    ' An exception out of a form's event handler is written out here; left to Mono's own handling,
    ' it upsets the message boxes of later tests.
    Private ReadOnly hdlThreadException As Threading.ThreadExceptionEventHandler = Sub(s, e) Console.WriteLine(e.Exception)

    ' The browser's windows a test leaves open are closed.
    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, hdlThreadException
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        IO.File.Delete(strDatabase)
        IO.File.Delete(strInternetFilePath)
    End Sub

    Private Shared Function FolderID(ByVal strName As String) As Integer
        Return InternetDB.GetFavFolders(" where fldName = '" & strName & "'").Rows(0)("fldID")
    End Function

    <Fact>
    Public Sub GoingToAnAddress_ShowsItsPageAndRecordsTheVisitInHistory()
        Using frm As New InternetMain11
            frm.Show()
            frm.cmbAddress.Text = "www.akms.org"
            frm.btnGo.Tag = 1
            frm.btnGo.PerformClick()
            Assert.Equal("http://www.akms.org/default_en_true", frm.cmbAddress.Text)
            Assert.NotEqual(0, InternetDB.GetHistoryPageID("akms_en_true.htm"))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryView_OpensAnArchivedPageAndRecordsItsVisitAsFromTheArchive()
        Using frm As New InternetMain11
            frm.Show()
            frm.mnHistory.PerformClick()
            frm.trHistory.SelectedNode = FindNode(frm.trHistory.Nodes, Function(n) n.Text = "TAG Academies")
            Assert.Equal("http://www.tag-academies.com/default_en_true", frm.cmbAddress.Text)
            Dim intHisID As Integer = InternetDB.GetHistoryPageID("tag-academies_en_true.htm")
            Assert.Equal(CInt(eURLAction.Archive), CInt(InternetDB.GetActionByHistID(intHisID).Rows(0)("pac_action")))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryView_DeletesAFolderWithItsPages()
        Using frm As New InternetMain11
            frm.Show()
            frm.mnHistory.PerformClick()
            frm.trHistory.SelectedNode = FindNode(frm.trHistory.Nodes, Function(n) n.Text = "Last Week")
            frm.cmnuItemDeleteArchive.PerformClick()
            Assert.Null(FindNode(frm.trHistory.Nodes, Function(n) n.Text = "Last Week"))
            Assert.Null(FindNode(frm.trHistory.Nodes, Function(n) n.Text = "AKMS"))
            Assert.NotNull(FindNode(frm.trHistory.Nodes, Function(n) n.Text = "Today"))
        End Using
        Assert.Equal(0, InternetDB.GetArchFolders(" where fldName = 'Last Week'").Rows.Count)
        Assert.Equal(0, InternetDB.GetAllArchives(" where archHeader = 'AKMS'").Rows.Count)
    End Sub

    ' The tab a new tab opens stays the current one, so Close tab closes it and shows the main tab.
    <Fact>
    Public Sub NewTab_StaysCurrentSoCloseTabClosesIt()
        Using frm As New InternetMain11
            frm.Show()
            Dim intButtons As Integer = frm.tsAddressBar.Items.OfType(Of ToolStripButton).Count
            frm.OpenNewTapToolStripMenuItem.PerformClick()
            Assert.Equal(intButtons + 1, frm.tsAddressBar.Items.OfType(Of ToolStripButton).Count)
            frm.CloseTabToolStripMenuItem.PerformClick()
            Assert.Equal(intButtons, frm.tsAddressBar.Items.OfType(Of ToolStripButton).Count)
            Assert.True(frm.txtAddress.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AddToFavorites_StoresThePageInTheChosenFolder()
        strFavoriteName = "AKMS"
        strFavoriteURL = "http://www.akms.org/default_en_true"
        Using frm As New frmAddToFavorites11
            frm.Show()
            frm.tsdbCreatedIn.DropDownItems("Links").PerformClick()
            frm.btnOK.PerformClick()
        End Using
        Dim tblFavorites As DataTable = InternetDB.GetAllFavorites(" where favHeader = 'AKMS'")
        Assert.Equal(1, tblFavorites.Rows.Count)
        Assert.Equal(FolderID("Links"), CInt(tblFavorites.Rows(0)("favParentFolder")))
    End Sub

    ' A top-level folder made from the dialog while a sub-folder exists is the one chosen.
    <Fact>
    Public Sub AddToFavorites_NewTopLevelFolderIsTheChosenFolder()
        InternetDB.CreateNewFolder("Study", FolderID("Links"))
        strFavoriteName = "AKMS"
        strFavoriteURL = "http://www.akms.org/default_en_true"
        Using frm As New frmAddToFavorites11
            frm.Show()
            AnswerNext(Of frmCreateNewFolder11)(Sub(dlg)
                                                    dlg.txtFolderName.Text = "News"
                                                    dlg.btnOk.PerformClick()
                                                End Sub)
            frm.btnNewFolder.PerformClick()
            Assert.Equal("News", frm.tsdbCreatedIn.Text)
            frm.btnOK.PerformClick()
        End Using
        Assert.Equal(0, CInt(InternetDB.GetFavFolders(" where fldName = 'News'").Rows(0)("fldParentID")))
        Assert.Equal(FolderID("News"), CInt(InternetDB.GetAllFavorites(" where favHeader = 'AKMS'").Rows(0)("favParentFolder")))
    End Sub

    <Fact>
    Public Sub OrganizeFavorites_RenamesMovesAndDeletes()
        InternetDB.AddFavorite("AKMS", "http://www.akms.org/default_en_true", 0)
        InternetDB.CreateNewFolder("Study", 0)
        Using frm As New frmOrganizeFavorits
            frm.Show()
            ' Rename: the label typed in the tree's editor is stored.
            frm.treeFavorites.SelectedNode = FindNode(frm.treeFavorites.Nodes, Function(n) n.Text = "AKMS")
            frm.btnRename.PerformClick()
            frm.treeFavorites.Controls(0).Text = "AKMS society"
            frm.treeFavorites.SelectedNode.EndEdit(False)
            Assert.Equal(1, InternetDB.GetAllFavorites(" where favHeader = 'AKMS society'").Rows.Count)
            ' Move: the folder chosen in the move dialog becomes the favourite's folder.
            frm.treeFavorites.SelectedNode = FindNode(frm.treeFavorites.Nodes, Function(n) n.Text = "AKMS society")
            AnswerNext(Of frmNewIntrernetMoveTo)(Sub(dlg)
                                                     dlg.treeFolders.SelectedNode = FindNode(dlg.treeFolders.Nodes, Function(n) n.Text = "Study")
                                                     dlg.btnOK.PerformClick()
                                                 End Sub)
            frm.btnMoveToFolder.PerformClick()
            Assert.Equal(FolderID("Study"), CInt(InternetDB.GetAllFavorites(" where favHeader = 'AKMS society'").Rows(0)("favParentFolder")))
            ' Delete: a folder goes with the favourites in it.
            frm.treeFavorites.SelectedNode = FindNode(frm.treeFavorites.Nodes, Function(n) n.Text = "Study")
            frm.btnDelete.PerformClick()
            Assert.Equal(0, InternetDB.GetFavFolders(" where fldName = 'Study'").Rows.Count)
            Assert.Equal(0, InternetDB.GetAllFavorites("").Rows.Count)
        End Using
    End Sub

    ' A folder made in the move dialog while Favorites is chosen is a top-level folder; the name
    ' typed in its label editor is stored.
    <Fact>
    Public Sub MoveTo_NewTopLevelFolderStoresTheTypedName()
        Using dlg As New frmNewIntrernetMoveTo
            dlg.Show()
            dlg.btnCreateFolder.PerformClick()
            dlg.treeFolders.Controls(0).Text = "Study"
            dlg.treeFolders.SelectedNode.EndEdit(False)
        End Using
        Dim tblFolders As DataTable = InternetDB.GetFavFolders(" where fldName = 'Study'")
        Assert.Equal(1, tblFolders.Rows.Count)
        Assert.Equal(0, CInt(tblFolders.Rows(0)("fldParentID")))
    End Sub

    <Fact>
    Public Sub InternetOptions_StoresTheHomePageAsAFullAddress()
        Using frm As New frmNewInternetOptions
            frm.Show()
            frm.txtAddress.Text = "www.akms.org"
            frm.btnOK.PerformClick()
        End Using
        InternetDB.GetOptions()
        Assert.Equal("http://www.akms.org/", objOptions.HomePage)
    End Sub

    <Fact>
    Public Sub StatusBarMenu_HidesTheStatusBarAndStoresIt()
        Using frm As New InternetMain11
            frm.Show()
            frm.mnStatusBar.PerformClick()
            Assert.False(frm.InternetStatusBar.Visible)
        End Using
        InternetDB.GetOptions()
        Assert.False(objOptions.ShowStatusBar)
    End Sub

    <Fact>
    Public Sub TrustedSites_RefusesAnAddressWithoutHttpsWhenVerificationIsRequired()
        Dim strMessage As String = Nothing
        Using frm As New frmInternetOptionsSecuritySites
            frm.Text = "Trusted sites"
            frm.Show()
            frm.chkRequireServerVerification.Checked = True
            frm.txtSiteAddress.Text = "http://www.akms.org"
            AnswerNext(Of Form)(Sub(dlg)
                                    strMessage = dlg.Controls.Find("lblText", True)(0).Text
                                    dlg.Close()
                                End Sub, Function(f) f.Name = "frmEVVENIXMessage")
            frm.btnAdd.PerformClick()
            Assert.Equal("Sites in this zone must start with https://", strMessage)
            frm.txtSiteAddress.Text = "https://www.akms.org"
            frm.btnAdd.PerformClick()
        End Using
        Dim tblSites As DataTable = InternetDB.GetTrustedRestrictedSites(0)
        Assert.Equal(1, tblSites.Select("trus_rest_Sites_Address = 'https://www.akms.org'").Length)
        Assert.Equal(0, tblSites.Select("trus_rest_Sites_Address = 'http://www.akms.org'").Length)
    End Sub

    <Fact>
    Public Sub PageSetup_StoresTheChosenLayout()
        Using frm As New frmInternetPageSetup
            frm.Show()
            frm.rdLandscape.Checked = True
            frm.nudTop.Value = 25
            frm.btnOK.PerformClick()
        End Using
        Dim row As DataRow = InternetDB.GetPageSetup().Rows(0)
        Assert.True(CBool(row("pagHorizantal")))
        Assert.Equal(25, CInt(row("pagTopMargins")))
    End Sub

    <Fact>
    Public Sub Print_RecordsThePrintedPageAgainstItsVisit()
        Dim frm As InternetMain11 = Global.FenlaNia.My.MyProject.Forms.InternetMain11
        frm.Show()
        AnswerNext(Of frmInternetPrint)(Sub(dlg) dlg.btnPrint.PerformClick())
        frm.mnPrint.PerformClick()
        frm.Close()
        Dim tblPrinted As DataTable = InternetDB.GetPrintedPages()
        Assert.Equal(1, tblPrinted.Rows.Count)
        Dim rowVisit() As DataRow = InternetDB.GetHistory().Select("hisID = " & CInt(tblPrinted.Rows(0)("hisID")))
        Assert.Equal("agcaitc_en_true.htm", rowVisit(0)("hisHeader"))
    End Sub

    ' The candidate's session in the browser, as the part shows it: visits two sites by their
    ' addresses, adds the second to the favourites, makes it the home page and hides the status
    ' bar.
    Private Sub DoTheBrowserTask(ByVal strFirstSite As String, ByVal strSecondSite As String)
        Dim frm As InternetMain11 = Global.FenlaNia.My.MyProject.Forms.InternetMain11
        For Each strSite As String In {strFirstSite, strSecondSite}
            frm.cmbAddress.Text = strSite
            frm.btnGo.Tag = 1
            frm.btnGo.PerformClick()
        Next
        AnswerNext(Of frmAddToFavorites11)(Sub(dlg) dlg.btnOK.PerformClick())
        frm.mnAddToFavorites.PerformClick()
        AnswerNext(Of frmNewInternetOptions)(Sub(dlg)
                                                 dlg.txtAddress.Text = strSecondSite
                                                 dlg.btnOK.PerformClick()
                                             End Sub)
        frm.mnInternetOptions.PerformClick()
        frm.mnStatusBar.PerformClick()
    End Sub

    ' Starts the part as the exam runner does, with this test's database unpacked in its place.
    Private Function StartPart(ByVal part As PartsBase, ByVal intPartID As Integer) As PartsBase
        If tblGlobalQuestionReport.Columns.Count = 0 Then
            For Each strColumn As String In {"rep_sub_ques_id", "rep_answer", "rep_ques_report", "rep_part_id", "rep_part_number", "rep_ques_id"}
                tblGlobalQuestionReport.Columns.Add(strColumn)
            Next
        End If
        IO.File.Copy(strDatabase, IO.Path.Combine(IO.Path.GetTempPath(), "04000101.accdb"), True)
        part.StartPart(intPartID)
        objGlobalExam = New Exam(Exam.ie, "") With {.EXAM_PARTS_NO = 1}
        objGlobalCandidate.Can_Mark = 0
        Return part
    End Function

    <Theory>
    <InlineData(Language.English, GetType(Part_117), 117, "www.tag-academies.com", "www.akms.org", 1472)>
    <InlineData(Language.Arabic, GetType(Part_42), 42, "www.solneren.com", "www.zenledex.org", 513)>
    Public Sub CorrectPart_GivesEveryMarkForTheTaskDone(ByVal enmLanguage As Language, ByVal typPart As Type, ByVal intPart As Integer, ByVal strFirst As String, ByVal strSecond As String, ByVal intFirstQuestion As Integer)
        objGlobalCandidate.CAN_Language = enmLanguage
        Dim part As PartsBase = StartPart(Activator.CreateInstance(typPart), intPart)
        DoTheBrowserTask(strFirst, strSecond)
        part.CorrectPart(intPart)
        Dim dblTotal As Double = 0
        For intQuestion As Integer = intFirstQuestion To intFirstQuestion + 4
            dblTotal += part.GetSubQuestionMark(intQuestion)
        Next
        Assert.True(dblTotal > 0)
        Assert.Equal(dblTotal, objGlobalCandidate.Can_Part_Mark)
    End Sub

    <Theory>
    <InlineData(Language.English, GetType(Part_117), 117)>
    <InlineData(Language.Arabic, GetType(Part_42), 42)>
    Public Sub CorrectPart_GivesNoMarkWhenTheTaskIsNotDone(ByVal enmLanguage As Language, ByVal typPart As Type, ByVal intPart As Integer)
        objGlobalCandidate.CAN_Language = enmLanguage
        Dim part As PartsBase = StartPart(Activator.CreateInstance(typPart), intPart)
        Global.FenlaNia.My.MyProject.Forms.InternetMain11.Show()
        part.CorrectPart(intPart)
        Assert.Equal(0, objGlobalCandidate.Can_Part_Mark)
        Assert.Equal(0, objGlobalCandidate.Can_Mark)
    End Sub

End Class
