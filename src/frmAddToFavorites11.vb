''' <summary>
''' Lets the user file a favorite, whose name and URL arrive in shared variables, into a folder
''' picked from a drop-down button, and saves it through InternetDB. LoadFolders rebuilds the
''' drop-down from the folder table, with Favorites first and each sub-folder placed under its
''' parent. tsmFoldersHandler must run after each rebuild to wire the new items to tsmFoldersSelect.
''' Picking an item stores its folder id in the shared intParentFolder, which OK passes to
''' AddFavorite before clearing the shared name and URL. New Folder opens a modal folder dialog,
''' rebuilds the list and selects the folder just created.
''' </summary>
Public Class frmAddToFavorites11

    ''' <summary>
    ''' Position of the last picked item, highlighted again each time the drop-down opens; it starts
    ''' at 0, the Favorites item.
    ''' </summary>
    Dim ItemIndex As Integer
    ''' <summary>
    ''' Position of the parent of the last sub-folder LoadFolders placed; New Folder uses
    ''' ParentIndex + 1 to reach that sub-folder, and the value carries over when a load meets no
    ''' sub-folder rows.
    ''' </summary>
    Dim ParentIndex As Integer

#Region " Handles "

    Private Sub frmAddFavorite_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try
            'Variables
            Me.txtName.Text = strFavoriteName
            Dim tblFolders As DataTable = InternetDB.GetFavFolders("")

            'Get the Favoriets
            Call LoadFolders(tsdbCreatedIn, tblFolders)

            'Selete the Favoriets
            Me.tsdbCreatedIn.DropDownItems(0).Select()

            Me.txtName.Focus()

            'Handle the Folder
            Call tsmFoldersHandler()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Enters "

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' If AddFavorite throws, the catch leaves the form open and the shared name and URL are
        ' not cleared.
        Try
            ' Declare Variable
            strFavoriteName = Me.txtName.Text.Trim()

            ' Call AddFavorite Function 
            InternetDB.AddFavorite(strFavoriteName, strFavoriteURL, intParentFolder)

            ' Initialize Variable 
            strFavoriteName = Nothing
            strFavoriteURL = Nothing

            ' Close form
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Close Form
        Me.Close()
    End Sub


    ''' <summary>
    ''' FolderName hands the folder currently shown on the button to the folder dialog; after the
    ''' dialog closes, the list is rebuilt from the database so the new folder appears.
    ''' </summary>
    Private Sub btnNewFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnNewFolder.Click

        Try
            ' Call Folder Handler
            Call tsmFoldersHandler()

            ' Initialize Folder Name
            FolderName = Me.tsdbCreatedIn.Text

            ' New Instance
            Dim frm As New frmCreateNewFolder11()

            ' ShowDialog
            frm.ShowDialog()

            'Get the Sub Folders
            Dim tblFolders As DataTable = InternetDB.GetFavFolders("")

            'Get the Favoriets
            Call LoadFolders(tsdbCreatedIn, tblFolders)

            'Call Folder Handler
            Call tsmFoldersHandler()

            ' The newest folder is either the last item (a top-level folder, or Favorites when
            ' there is none) or, as the last sub-folder row read by LoadFolders, the item just
            ' below ParentIndex, the position of its parent.
            If Me.tsdbCreatedIn.DropDownItems(Me.tsdbCreatedIn.DropDownItems.Count - 1).Tag <> InternetDB.GetLastFolders() Then

                If Me.tsdbCreatedIn.DropDownItems.Count <> 0 Then
                    Me.tsdbCreatedIn.DropDownItems(ParentIndex + 1).Select()
                End If

                Call GetSelectedMenueItems(Me.tsdbCreatedIn.DropDownItems(ParentIndex + 1).Text, My.Resources.ClosedFolder)

                ' intParentFolder takes the new folder's id, so OK files the favorite in it.
                intParentFolder = Me.tsdbCreatedIn.DropDownItems(ParentIndex + 1).Tag

            Else

                If Me.tsdbCreatedIn.DropDownItems.Count <> 0 Then
                    Me.tsdbCreatedIn.DropDownItems(tsdbCreatedIn.DropDownItems.Count - 1).Select()
                End If

                Call GetSelectedMenueItems(Me.tsdbCreatedIn.DropDownItems(Me.tsdbCreatedIn.DropDownItems.Count - 1).Text, Me.tsdbCreatedIn.DropDownItems(Me.tsdbCreatedIn.DropDownItems.Count - 1).Image)

                ' In both branches the highlighted item, the button text and intParentFolder all
                ' end up on the same folder.
                intParentFolder = Me.tsdbCreatedIn.DropDownItems(Me.tsdbCreatedIn.DropDownItems.Count - 1).Tag

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Items created by LoadFolders have no Click handler, so this must run after every rebuild;
    ''' each item is cast to ToolStripMenuItem.
    ''' </summary>
    Private Sub tsmFoldersHandler()

        Dim MenueItemCount As Integer
        Dim MenueItem As Integer

        Try

            ' Get the drop down items  count.
            MenueItemCount = Me.tsdbCreatedIn.DropDownItems.Count

            ' Loop
            For MenueItem = 0 To MenueItemCount - 1

                ' Handle the Item Click
                AddHandler DirectCast(Me.tsdbCreatedIn.DropDownItems(MenueItem), ToolStripMenuItem).Click, AddressOf Me.tsmFoldersSelect

            Next

        Catch ex As Exception
        End Try

    End Sub

    Private Sub tsmFoldersSelect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selected a FOLDER!!
        Try
            ' The item's Tag holds its folder id, 0 for Favorites, and becomes the parent passed
            ' to AddFavorite.
            intParentFolder = DirectCast(sender, ToolStripMenuItem).Tag

            ' Remembered so tsdbCreatedIn_DropDownOpened can highlight this item again.
            ItemIndex = Me.tsdbCreatedIn.DropDownItems.IndexOf(DirectCast(sender, ToolStripMenuItem))

            Call GetSelectedMenueItems(DirectCast(sender, ToolStripMenuItem).Text, DirectCast(sender, ToolStripMenuItem).Image)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' ItemIndex changes only when an item is picked, so before any pick this highlights Favorites.
    ''' </summary>
    Private Sub tsdbCreatedIn_DropDownOpened(sender As System.Object, e As System.EventArgs) Handles tsdbCreatedIn.DropDownOpened

        Try

            ' Re-Select Menuitem
            Me.tsdbCreatedIn.DropDownItems(ItemIndex).Select()

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " Functions "


    ''' <summary>
    ''' Also resets the button text and intParentFolder to Favorites before adding the folder rows.
    ''' </summary>
    Private Sub LoadFolders(ByVal mnuItemCreatedIn As ToolStripDropDownButton, ByVal tblFolders As DataTable)

        Try
            ' Clear the drop down items.
            Me.tsdbCreatedIn.DropDownItems.Clear()

            Dim tsmFavorites As New ToolStripMenuItem
            tsmFavorites.Text = "Favorites"
            tsmFavorites.Name = "Favorites"
            ' Tag 0 is the value top-level rows carry in fldParentID, and is what intParentFolder
            ' holds when Favorites is picked.
            tsmFavorites.Tag = 0
            tsmFavorites.Image = My.Resources.Favorites
            Me.tsdbCreatedIn.DropDownItems.Insert(0, tsmFavorites)

            'Call the Get Selected Item sub to display the text in the button.
            Call GetSelectedMenueItems(tsmFavorites.Text, tsmFavorites.Image)
            intParentFolder = tsmFavorites.Tag

            Dim tsmFolder As ToolStripMenuItem
            For intRowIdx As Integer = 0 To tblFolders.Rows.Count - 1
                ' Top-level folders are appended in table order, and sub-folders go directly below
                ' their parent. Example: rows A (id 5, parent 0), B (parent 5) and C (parent 5)
                ' give Favorites, A, C, B, because C is inserted at B's position and pushes B
                ' down.
                If tblFolders.Rows(intRowIdx)("fldParentID") = 0 Then

                    tsmFolder = New ToolStripMenuItem
                    tsmFolder = Me.tsdbCreatedIn.DropDownItems.Add(tblFolders.Rows(intRowIdx)("fldName"))
                    tsmFolder.Text = tblFolders.Rows(intRowIdx)("fldName")
                    tsmFolder.Name = tblFolders.Rows(intRowIdx)("fldName")
                    tsmFolder.Tag = tblFolders.Rows(intRowIdx)("fldID")
                    tsmFolder.Image = My.Resources.ClosedFolder
                    tsmFolder.ImageScaling = ToolStripItemImageScaling.SizeToFit

                Else
                    Dim oRecParent As DataRow()
                    Dim ParentFolder As Object

                    ParentFolder = tblFolders.Rows(intRowIdx)("fldParentID")

                    ' Looks up the parent row by id; if there is none, oRecParent(0) throws, the
                    ' catch ends the load, and later rows are left out.
                    oRecParent = tblFolders.Select("fldID = " & CStr(ParentFolder))

                    Dim ParentFolderText As String
                    ParentFolderText = oRecParent(0)("fldName")

                    ' The parent is found by its id, so it must already be in the list, meaning it
                    ' must come earlier in the table.
                    ParentIndex = -1
                    For Each tsmtsmParentFolder As ToolStripItem In Me.tsdbCreatedIn.DropDownItems
                        ' Comparing as strings matches a tag whatever numeric type it was stored
                        ' with.
                        If CStr(tsmtsmParentFolder.Tag) = CStr(ParentFolder) Then
                            ParentIndex = Me.tsdbCreatedIn.DropDownItems.IndexOf(tsmtsmParentFolder)
                            Exit For
                        End If
                    Next

                    ' If no item has the parent's id, ParentIndex stays -1 and the sub-folder is
                    ' inserted at position 0, above Favorites.
                    Dim tsmSubFolder As New ToolStripMenuItem
                    tsmSubFolder.Text = tblFolders.Rows(intRowIdx)("fldName")
                    tsmSubFolder.Name = tblFolders.Rows(intRowIdx)("fldName")
                    tsmSubFolder.Tag = tblFolders.Rows(intRowIdx)("fldID")
                    tsmSubFolder.Image = My.Resources.ChildFolder
                    tsmSubFolder.ImageScaling = ToolStripItemImageScaling.None

                    'Insert child folders nested under parent folder
                    Me.tsdbCreatedIn.DropDownItems.Insert((ParentIndex + 1), tsmSubFolder)
                End If
            Next

            ' Select the Last Added Folder!!
            If Me.tsdbCreatedIn.DropDownItems.Count <> 0 Then
                ' After a sub-folder row, ParentIndex + 1 is the sub-folder just inserted. With no
                ' sub-folder rows the index comes from an earlier load, and an index out of range
                ' ends in the catch.
                Me.tsdbCreatedIn.DropDownItems(ParentIndex + 1).Select()
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Shows the chosen folder on the button. Favorites keeps the image passed in, while any other
    ''' name gets the closed-folder image, so a sub-folder looks like a top-level folder on the
    ''' button.
    ''' </summary>
    Private Sub GetSelectedMenueItems(ByVal Txt As String, ByVal Image As Image)
        Try
            'Set the Text of Combobox
            Me.tsdbCreatedIn.Text = Txt
            Me.tsdbCreatedIn.Tag = 0

            If Txt = "Favorites" Then
                Me.tsdbCreatedIn.Image = Image
            Else
                Me.tsdbCreatedIn.Image = My.Resources.ClosedFolder
            End If

            Me.tsdbCreatedIn.ImageScaling = ToolStripItemImageScaling.SizeToFit

        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
