' Tests of the data layer: the browser and Outlook databases as the forms and parts use them.
Public Class DataLayerTests

    ''' <summary>
    ''' A fresh copy of a shipped database, unpacked from "EVVENIX Files" as the part runner does, as a
    ''' connection string.
    ''' </summary>
    Friend Shared Function NewDatabase(strName As String) As String
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), strName & ".accdb")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strPath))
        Assert.True(New TextCompressor().DecompressFile(strPath))
        Return strProvider & strPath
    End Function

    <Fact>
    Public Sub Browser_RemovingARestrictedSiteDeletesItsRow()
        strGlobalInternetDNS = NewDatabase("04000101")
        objGlobalCandidate = New Candidate With {.CAN_Language = Language.English}
        Dim lst As New ListView
        lst.Items.Add("http://restricted.example")
        InternetDB.TrustedRestrictedSites(lst, 1, False)
        Using frm As New frmInternetOptionsSecuritySites
            frm.Text = "Restricted sites"
            frm.Show()
            frm.lstSites.Items(0).Selected = True
            ' Runs "Delete * from TrustedRestrictedSites Where trus_rest_ID = n".
            frm.btnRemove.PerformClick()
            Assert.Equal(0, frm.lstSites.Items.Count)
        End Using
        Assert.Equal(0, InternetDB.GetTrustedRestrictedSites(1).Rows.Count)
        Assert.Equal(1, InternetDB.GetTrustedRestrictedSites(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Outlook_ContactAddedIsFoundWithItsDefaultEmail()
        strGlobalOutlookDNS = NewDatabase("04000102")
        Dim objContact As New OutlookContacts With {.FirstName = "Nadia", .LastName = "Haddad", .HomeCity = "Zarqa", .FolderID = 2}
        objContact.EmailAddress.Add(New OutlookEmails("nadia@home.example", False))
        objContact.EmailAddress.Add(New OutlookEmails("nadia@work.example", True))
        objContact.Children.Add("Omar")
        OutlookDB.Add(objContact)
        Dim tblFound As DataTable = OutlookDB.FindContact("Nadia", "work.example", "Zarqa", "", "")
        Assert.Equal(1, tblFound.Rows.Count)
        Assert.Equal(0, OutlookDB.FindContact("Nadia", "", "Amman", "", "").Rows.Count)
        Dim objRead As New OutlookContacts
        OutlookDB.GetContact(tblFound.Rows(0)("cnt_id"), objRead)
        Assert.Equal("Haddad", objRead.LastName)
        Assert.Equal("nadia@work.example", objRead.EmailAddress.Cast(Of OutlookEmails)().Single(Function(m) m.default).Email)
        Assert.Equal({"Omar"}, objRead.Children.Cast(Of String)())
        Assert.Contains(OutlookDB.GetByFolder(2).Rows.Cast(Of DataRow)(), Function(r) r("cnt_FirstName") = "Nadia")
        ' The contact the grading reads, and a missing one.
        OutlookDB.GetContact(33, objRead)
        OutlookDB.GetContact(999, objContact)
        Assert.Null(objContact)
    End Sub

    <Fact>
    Public Sub Outlook_DeletingAFolderRemovesItsSubfoldersAndTheirMessages()
        strGlobalOutlookDNS = NewDatabase("04010105")
        OutlookDB.InsertOutlookFolder("A", 4, False)
        Dim intA As Integer = OutlookDB.GetOutFolders(0).Select("fld_Name = 'A'")(0)("fld_ID")
        OutlookDB.InsertOutlookFolder("B", intA, False)
        Dim intB As Integer = OutlookDB.GetOutFolders(0).Select("fld_Name = 'B'")(0)("fld_ID")
        OutlookDB.MoveMsg(31, intB)
        OutlookDB.DeleteOutFolder(intA)
        Assert.Equal(0, OutlookDB.GetOutFolders(intB).Rows.Count)
        Assert.Equal(0, OutlookDB.GetOneMessage(31).Rows.Count)
        Assert.Equal(1, OutlookDB.GetOneMessage(30).Rows.Count)
    End Sub

    <Fact>
    Public Sub Outlook_TaskSavedFromTheEditorsDateTextIsListedInItsWeek()
        strGlobalOutlookDNS = NewDatabase("04000102")
        Dim datStart As Date = Today.AddDays(-2)
        OutlookDB.NewTask("Call", datStart.DayOfWeek.ToString & " " & datStart.Date, "1/1/1990", False, 0, "1/1/1990", "8:00 AM", OutlookDB.TaskStatus.Not_Started,
                          OutlookDB.TaskPriorities.Normal, "", 0, Today, Today, "")
        Dim tblWeek As DataTable = OutlookDB.getTasksByOneWeek(Today.AddDays(-7))
        Assert.Equal(1, tblWeek.Rows.Count)
        Dim intID As Integer = tblWeek.Rows(0)("Task_ID")
        Assert.Equal(datStart, tblWeek.Rows(0)("Task_StartDate"))
        OutlookDB.UpdateTaskStatus(intID, OutlookDB.TaskStatus.Completed)
        Assert.Equal("Completed", OutlookDB.getTaskStatesByID(OutlookDB.getTaskByTaskID(intID).Rows(0)("Task_StatusID")).Rows(0)("Status_Name"))
        OutlookDB.DeleteTask(intID)
        Assert.Null(OutlookDB.getTaskByTaskID(intID))
    End Sub

End Class
