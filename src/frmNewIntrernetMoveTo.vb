' Lets the user pick a favorites folder, or create and name a new one. Each tree node's Tag holds
' a folder id, with 0 for Favorites. OK copies the selected id into intParentFolder, while Cancel
' closes without setting it. A new folder is saved, the tree is reloaded, and the folder's label
' is opened so AfterLabelEdit can store the typed name.
Imports FenlaNia.InternetDB
Public Class frmNewIntrernetMoveTo

    Private Sub frmNewIntrernetMoveTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tbl As DataTable = GetFavFolders("")

        InternetDB.Procedurs.LoadFolders(treeFolders, tbl)

        Dim fold As New TreeNode
        fold.Text = "Favorites"
        fold.Tag = 0
        fold.ImageIndex = 0

        ' The Favorites node is inserted after loading so it appears first, and it is selected by
        ' default.
        treeFolders.Nodes.Insert(0, fold)
        treeFolders.SelectedNode = treeFolders.Nodes.Item(0)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If treeFolders.SelectedNode Is Nothing = False Then
            intParentFolder = CInt(treeFolders.SelectedNode.Tag)

            Me.Close()
        End If
    End Sub

    Private Sub treeFolders_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles treeFolders.AfterLabelEdit
        Dim nod As TreeNode = CType(e.Node, TreeNode)
        Dim id As Integer = nod.Tag
        Dim parentID As Integer
        Dim folderName As String = e.Label
        ' e.Label is Nothing when the edit is cancelled or unchanged, so the node's current text
        ' is saved instead.
        If folderName Is Nothing Then folderName = nod.Text
        ' Top-level nodes get parent id 0, the same id as the Favorites node.
        If nod.Parent Is Nothing Then
            parentID = 0
        Else
            parentID = CInt(nod.Parent.Tag)
        End If

        UpdateFolder(id, folderName, parentID)

        ' Label editing is only switched on by btnCreateFolder_Click, so it is turned off again
        ' here.
        treeFolders.LabelEdit = False
    End Sub

    Private Sub btnCreateFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateFolder.Click
        intParentFolder = CInt(treeFolders.SelectedNode.Tag)
        CreateNewFolder("New Folder", intParentFolder)
        Dim fold As TreeNode

        Dim tbl As DataTable = GetFavFolders("")

        Call InternetDB.Procedurs.LoadFolders(treeFolders, tbl)

        treeFolders.ExpandAll()
        fold = GetParentNode(InternetDB.GetLastFolders(), treeFolders)
        treeFolders.SelectedNode = fold
        treeFolders.LabelEdit = True
        fold.BeginEdit()

    End Sub

    Private Sub treeFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterSelect
        If e.Node Is Nothing = False Then
            ' Image 0 is used for Favorites and image 3 for every other folder.
            If e.Node.Tag = 0 Then
                treeFolders.SelectedImageIndex = 0
            Else
                treeFolders.SelectedImageIndex = 3
            End If
        End If
    End Sub
End Class
