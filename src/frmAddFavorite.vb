''' <summary>
''' Lets the user save a favorite under a chosen name into a folder picked from a tree. On load, the
''' shared name goes into the text box and the tree is filled from GetFavFolders. A "Favorites" root
''' with Tag 0 is then inserted on top and selected. Selecting a node writes its Tag into the shared
''' intParentFolder, and OK passes that with the trimmed name and the shared URL to AddFavorite.
''' btnCreateIn switches the form between a collapsed and an expanded height to hide or show the
''' tree.
''' </summary>
Public Class frmAddFavorite
    Private Sub frmAddFavorite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim nodeNew As TreeNode
            Dim tabFolders As DataTable

            ' The form starts collapsed at 136 so the tree stays hidden; btnCreateIn compares
            ' against this exact value.
            Me.Height = 136
            txtName.Text = strFavoriteName

            tabFolders = InternetDB.GetFavFolders("")
            InternetDB.Procedurs.LoadFolders(treeFolders, tabFolders)

            nodeNew = New TreeNode
            nodeNew.Text = "Favorites"
            nodeNew.Tag = 0
            nodeNew.ImageIndex = 0
            ' The root is inserted at index 0 after loading so it sits above every loaded folder;
            ' its Tag 0 marks the top level.
            treeFolders.Nodes.Insert(0, nodeNew)
            treeFolders.SelectedNode = treeFolders.Nodes(0)

            txtName.Focus()
        Catch ex As Exception
#If DEBUG Then
            MsgBox(ex.Message)
#End If
        End Try
    End Sub

    Private Sub chkOffline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffline.CheckedChanged
        Try
            If chkOffline.Checked = True Then
                btnCustomize.Enabled = True
            Else
                btnCustomize.Enabled = False
            End If
        Catch ex As Exception
#If DEBUG Then
            MsgBox(ex.Message)
#End If
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A failed save keeps the shared values and leaves the form open.
        Try
            strFavoriteName = txtName.Text.Trim()
            InternetDB.AddFavorite(strFavoriteName, strFavoriteURL, intParentFolder)
            ' The shared values are cleared only after AddFavorite returns, so the next use of the
            ' form starts empty.
            strFavoriteName = vbNullString
            strFavoriteURL = vbNullString

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnCreateIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateIn.Click
        On Error Resume Next

        ' The height doubles as the toggle state: 136 expands to 320 and swaps ">>" for "<<",
        ' while any other height collapses back to 136.
        If Me.Height = 136 Then
            Me.Height = 320
            btnCreateIn.Text = btnCreateIn.Text.Replace(">>", "<<")
        Else
            Me.Height = 136
            btnCreateIn.Text = btnCreateIn.Text.Replace("<<", ">>")
        End If

        treeFolders.Focus()
    End Sub

    Private Sub btnNewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewFolder.Click
        On Error Resume Next

        Dim frmNewFolder As frmCreateNewFolder
        Dim tabFolders As DataTable

        ' The selected folder is recorded before the dialog opens, and the tree is reloaded after
        ' the dialog closes.
        intParentFolder = CInt(treeFolders.SelectedNode.Tag)
        frmNewFolder = New frmCreateNewFolder
        frmNewFolder.ShowDialog()

        tabFolders = InternetDB.GetFavFolders("")
        InternetDB.Procedurs.LoadFolders(treeFolders, tabFolders)
    End Sub

    Private Sub treeFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterSelect
        On Error Resume Next

        intParentFolder = CInt(e.Node.Tag)
        ' The root (Tag 0) gets image 0, and every other folder gets image 3.
        If e.Node.Tag = 0 Then
            treeFolders.SelectedImageIndex = 0
        Else
            treeFolders.SelectedImageIndex = 3
        End If
    End Sub
End Class
