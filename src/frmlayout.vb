''' <summary>
''' Keeps seven layout switches in sync with stored settings through OutlookDB: loading reads one
''' status per row into the checkboxes, and saving writes each checkbox back under ids 1 through 7.
''' Any checkbox change enables Apply, which saves and then disables itself. OK saves and closes,
''' while Cancel reloads the stored values and closes without saving.
''' </summary>
Public Class frmlayout

    Private Sub btnapply_Click(sender As Object, e As EventArgs) Handles btnapply.Click

        Updatedata()
        ' Here sender is btnapply, so Apply stays disabled until a checkbox changes again.
        sender.Enabled = False
    End Sub

    Private Sub Updatedata()
        '1=contacts chbContacts
        '2=Outlook Bar 
        '3=Views Bar chbViewsBar
        '4=Folder Bar chbfolderbar
        '5=Statusbar chbStatusbar
        '6=Folder list chbFolderlist
        '7=Toolbar chbToolbar
        OutlookDB.updatlayout(chbContacts.Checked, 1)
        OutlookDB.updatlayout(chbOutlookBar.Checked, 2)
        OutlookDB.updatlayout(chbViewsBar.Checked, 3)
        OutlookDB.updatlayout(chbFolderBar.Checked, 4)
        OutlookDB.updatlayout(chbStatusbar.Checked, 5)
        OutlookDB.updatlayout(chbFolderlist.Checked, 6)
        OutlookDB.updatlayout(chbToolbar.Checked, 7)

    End Sub

    Private Sub LoadData()

        Dim dt As DataTable = OutlookDB.getLayout
        ' Rows are read by position, so the table needs at least seven rows in the order of ids 1
        ' to 7. Each assignment that changes a box also raises CheckedChanged, which enables
        ' Apply.
        chbContacts.Checked = dt.Rows(0).Item("layout_status")
        chbOutlookBar.Checked = dt.Rows(1).Item("layout_status")
        chbViewsBar.Checked = dt.Rows(2).Item("layout_status")
        chbFolderBar.Checked = dt.Rows(3).Item("layout_status")
        chbStatusbar.Checked = dt.Rows(4).Item("layout_status")
        chbFolderlist.Checked = dt.Rows(5).Item("layout_status")
        chbToolbar.Checked = dt.Rows(6).Item("layout_status")

    End Sub

    Private Sub frmlayout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub chbContacts_CheckedChanged(sender As Object, e As EventArgs) Handles _
        chbContacts.CheckedChanged, chbOutlookBar.CheckedChanged, chbViewsBar.CheckedChanged, chbFolderBar.CheckedChanged,
        chbStatusbar.CheckedChanged, chbFolderlist.CheckedChanged, chbToolbar.CheckedChanged
        btnapply.Enabled = True
    End Sub

 
    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        LoadData()
        Me.Close()
    End Sub

    Private Sub btnOk_click(sender As Object, e As EventArgs) Handles btnOk.Click
        Updatedata()
        Me.Close()
    End Sub
End Class
