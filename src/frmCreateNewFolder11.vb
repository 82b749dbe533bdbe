''' <summary>
''' Lets the user name a new folder and pick its parent from a drop-down of existing folders, then
''' creates it through InternetDB.CreateNewFolder. On load, LoadFolders fills the drop-down from the
''' folder table, the item named FolderName is preselected, and tsmFoldersHandler wires every item's
''' click to tsmFoldersSelect. That handler writes the item's Tag into the shared intParentFolder,
''' remembers its index for re-highlighting, and updates the button through GetSelectedMenueItems.
''' Preselecting on load changes only the caption and image, so intParentFolder keeps its earlier
''' value until an item is clicked.
''' </summary>
Public Class frmCreateNewFolder11

    ''' <summary>
    ''' Scratch index written by LoadFolders while placing children, then overwritten by the load
    ''' handler with the preselected item's index.
    ''' </summary>
    Private ParentIndex As Integer
    ''' <summary>
    ''' Stays 0 until an item is clicked, so the first opening highlights Favorites.
    ''' </summary>
    Private ItemIndex As Integer

#Region "Form Events"

    Private Sub frmCreateNewFolder11_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim tblFolders As DataTable = InternetDB.GetFavFolders("")
            LoadFolders(tsdbCreatedIn, tblFolders)
            Dim selectedtext As String = FolderName
            Dim ti As ToolStripItem
            ' Items are found by Name, which is the folder name, so with duplicate names the first
            ' match wins. If nothing matches, the next line gets -1 and nothing is preselected,
            ' but click handlers are still attached.
            ti = tsdbCreatedIn.DropDownItems.Item(selectedtext)
            ParentIndex = tsdbCreatedIn.DropDownItems.IndexOf(ti)
            If ParentIndex >= 0 Then
                tsdbCreatedIn.DropDownItems(ParentIndex).Select()
                GetSelectedMenueItems(tsdbCreatedIn.DropDownItems(ParentIndex).Text, tsdbCreatedIn.DropDownItems(ParentIndex).Image)
            End If
            ' Handlers must be attached after LoadFolders has created the items; items added later
            ' would not respond to clicks.
            tsmFoldersHandler()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Events"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            strFolderName = txtFolderName.Text.Trim
            ' A blank name does nothing and leaves the dialog open.
            If strFolderName.Trim.Length > 0 Then
                InternetDB.CreateNewFolder(strFolderName, intParentFolder)
                strFolderName = Nothing
                intParentFolder = 0
                Me.Close()
            End If
        Catch ex As Exception
            ' On failure the form stays open and strFolderName keeps the attempted name.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            strFolderName = Nothing
            intParentFolder = 0
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolderName.TextChanged
        Try
            If txtFolderName.Text.Trim().Length > 0 Then
                btnOk.Enabled = True
            Else
                btnOk.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsdbCreatedIn_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsdbCreatedIn.DropDownOpened
        Try
            ' An index past the end raises an error that is swallowed, so nothing is highlighted.
            tsdbCreatedIn.DropDownItems(ItemIndex).Select()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Procedures"
    ''' <summary>
    ''' Builds a flat list with Favorites first, top-level folders appended, and each child inserted
    ''' right after its parent, found by id. A parent must come before its children in the table.
    ''' Siblings end up reversed: rows A, B (in A), C (in A) list as A, C, B.
    ''' </summary>
    Private Sub LoadFolders(ByVal mnuItemCreatedIn As ToolStripDropDownButton, ByVal tblFolders As DataTable)
        Try
            Dim mnuFolder As ToolStripMenuItem
            Dim parentId As Object
            Dim mnuItem As ToolStripMenuItem
            ' Clearing first lets a reload rebuild the list instead of appending duplicates.
            tsdbCreatedIn.DropDownItems.Clear()
            mnuFolder = New ToolStripMenuItem
            mnuFolder.Text = "Favorites"
            mnuFolder.Name = "Favorites"
            mnuFolder.Tag = 0
            mnuFolder.Image = My.Resources.Favorites
            tsdbCreatedIn.DropDownItems.Insert(0, mnuFolder)
            Dim i As Integer
            For i = 0 To tblFolders.Rows.Count - 1
                ' A parent id of 0 marks a top-level folder, which is appended at the end of the
                ' list.
                If tblFolders.Rows.Item(i).Item("fldParentID") = 0 Then

                    mnuItem = New ToolStripMenuItem
                    mnuItem = tsdbCreatedIn.DropDownItems.Add(tblFolders.Rows.Item(i).Item("fldName"))
                    mnuItem.Text = tblFolders.Rows.Item(i).Item("fldName")
                    mnuItem.Name = tblFolders.Rows.Item(i).Item("fldName")
                    mnuItem.Tag = tblFolders.Rows.Item(i).Item("fldID")
                    mnuItem.Image = My.Resources.ClosedFolder
                    mnuItem.ImageScaling = ToolStripItemImageScaling.SizeToFit
                Else
                    Dim selparentname As DataRow()
                    parentId = tblFolders.Rows.Item(i).Item("fldParentID")
                    ' For a parent id of 7 the filter is "fldID = 7"; if no row matches, indexing
                    ' (0) throws, the outer Catch ends the loop, and the remaining rows are never
                    ' loaded.
                    selparentname = tblFolders.Select("fldID = " & CStr(parentId))
                    Dim selectedtext As String = selparentname(0).Item("fldName")
                    Dim ti As ToolStripItem
                    ParentIndex = -1
                    For Each ti In tsdbCreatedIn.DropDownItems
                        ' Tags are compared as strings because Favorites holds an Integer 0 while
                        ' other tags hold the row's fldID value.
                        If CStr(ti.Tag) = CStr(parentId) Then
                            ParentIndex = tsdbCreatedIn.DropDownItems.IndexOf(ti)
                            Exit For
                        End If
                    Next

                    mnuItem = New ToolStripMenuItem
                    mnuItem.Text = tblFolders.Rows.Item(i).Item("fldName")
                    mnuItem.Name = tblFolders.Rows.Item(i).Item("fldName")
                    mnuItem.Tag = tblFolders.Rows.Item(i).Item("fldID")
                    mnuItem.Image = My.Resources.ChildFolder
                    mnuItem.ImageScaling = ToolStripItemImageScaling.None
                    ' With the parent at index 2 the child goes to index 3; if no parent item was
                    ' found, ParentIndex stays -1 and the child lands at index 0, ahead of
                    ' Favorites.
                    tsdbCreatedIn.DropDownItems.Insert(ParentIndex + 1, mnuItem)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tsmFoldersHandler()
        Try
            Dim total As Integer
            total = tsdbCreatedIn.DropDownItems.Count
            Dim i As Integer
            For i = 0 To total - 1
                AddHandler CType(tsdbCreatedIn.DropDownItems.Item(i), System.Windows.Forms.ToolStripMenuItem).Click, AddressOf tsmFoldersSelect
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tsmFoldersSelect(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Favorites yields 0, the same value that marks top-level rows in the folder table.
            intParentFolder = CType(sender, System.Windows.Forms.ToolStripMenuItem).Tag
            ' Saved so that reopening the drop-down highlights this item.
            ItemIndex = tsdbCreatedIn.DropDownItems.IndexOf(CType(sender, System.Windows.Forms.ToolStripMenuItem))
            GetSelectedMenueItems(CType(sender, System.Windows.Forms.ToolStripMenuItem).Text, CType(sender, System.Windows.Forms.ToolStripMenuItem).Image)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GetSelectedMenueItems(ByVal Txt As String, ByVal Image As Image)
        Try
            tsdbCreatedIn.Text = Txt
            ' The button's Tag is reset to 0 whatever was picked, so it never carries the selected
            ' id.
            tsdbCreatedIn.Tag = 0
            ' Only Favorites shows its own image; every other selection, child folders included,
            ' shows the closed-folder image.
            If Txt = "Favorites" Then
                tsdbCreatedIn.Image = Image
            Else
                tsdbCreatedIn.Image = My.Resources.ClosedFolder
            End If
            tsdbCreatedIn.ImageScaling = ToolStripItemImageScaling.SizeToFit
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
