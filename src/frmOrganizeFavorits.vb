' Lets the user browse and reorganize saved favorites in a tree, where each node's Tag holds a
' positive folder ID or a negated page ID. The folder and page tables are kept in fields, drawn
' into treeFavorites, and reread and redrawn after a delete or move so the tree matches the stored
' data. Selecting a node switches between a folder panel and a page panel. Renames and moves go
' through the same update calls, and the move handler reads intParentFolder after its dialog
' closes.
Imports FenlaNia.InternetDB
Partial Public Class frmOrganizeFavorits
    Dim tblFolders As DataTable
    ''' <summary>
    ''' Besides feeding the tree, this table is the only source GetURL searches, so it must be
    ''' reloaded before URLs are looked up after changes.
    ''' </summary>
    Dim tblPages As DataTable


    Private Sub frmOrganizeFavorits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            tblFolders = GetFavFolders("")
            tblPages = GetAllFavorites("")

            InternetDB.Procedurs.LoadFolders(treeFavorites, tblFolders)
            InternetDB.Procedurs.LoadPages(treeFavorites, tblPages)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Internet Explorer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub treeFavorites_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFavorites.AfterSelect
        On Error Resume Next
        If Not e.Node Is Nothing Then
            ' A positive Tag marks a folder; otherwise the node is a page whose ID is stored
            ' negated, so Tag -7 looks up the URL of favorite 7.
            If e.Node.Tag > 0 Then
                lblFolderName.Text = e.Node.Text
                lblStatus.Text = "Modified:"
                pnlLocalFolderssAndContactssAndContactss.Visible = True
                pnlPages.Visible = False
                treeFavorites.SelectedImageIndex = 1
                If Not e.Node.Parent Is Nothing Then
                    lblParentFolder.Text = e.Node.Parent.Text
                Else
                    lblParentFolder.Text = "Favorites Folder"
                End If

            Else
                pnlLocalFolderssAndContactssAndContactss.Visible = False
                pnlPages.Visible = True
                lblPageHeader.Text = e.Node.Text
                lblPageURL.Text = GetURL(Math.Abs(e.Node.Tag))
                ' The selected-page image index depends on the candidate's language: 0 for
                ' English, 2 otherwise.
                If objGlobalCandidate.CAN_Language = Language.English Then
                    treeFavorites.SelectedImageIndex = 0
                Else : treeFavorites.SelectedImageIndex = 2
                End If

            End If
        End If
    End Sub


    Private Function GetURL(ByVal intID As Integer) As String
        Try
            ' Linear scan of the cached pages; an empty string comes back when no row matches or
            ' reading a row throws.
            For Each row As DataRow In tblPages.Rows
                If row("favID") = intID Then Return row("favURL")
            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub btnCreateFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateFolder.Click
        On Error Resume Next
        Dim node As TreeNode = treeFavorites.SelectedNode
        If Not node Is Nothing Then
            ' New folder's parent: the selected folder itself, 0 for a page at the root, or the
            ' folder that contains the selected page.
            If CInt(node.Tag) > 0 Then
                intParentFolder = node.Tag
            ElseIf node.Parent Is Nothing Then
                intParentFolder = 0
            Else
                intParentFolder = node.Parent.Tag
            End If
            CreateNewFolder("New Folder", intParentFolder)
            tblFolders = GetFavFolders("")
            InternetDB.Procedurs.LoadFolders(treeFavorites, tblFolders)
            InternetDB.Procedurs.LoadPages(treeFavorites, tblPages)
            ' The newly created folder is found, selected and put into label editing, so the name
            ' typed is saved through AfterLabelEdit.
            Dim n As TreeNode = GetParentNode(GetLastFolders(), treeFavorites)
            treeFavorites.SelectedNode = n
            n.BeginEdit()
        End If
    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        On Error Resume Next
        If Not treeFavorites.SelectedNode Is Nothing Then
            treeFavorites.SelectedNode.BeginEdit()
        End If
    End Sub

    Private Sub treeFavorites_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles treeFavorites.AfterLabelEdit
        On Error Resume Next
        Dim n As TreeNode = e.Node
        Dim ID As Integer = n.Tag
        Dim parent As Integer

        Dim newName As String = e.Label
        ' e.Label is Nothing when the edit ends without a change, so the node's current text is
        ' written back instead.
        If newName = Nothing Then newName = n.Text

        ' Root-level nodes are stored with parent 0.
        If n.Parent Is Nothing Then parent = 0 Else parent = n.Parent.Tag

        If n.Tag > 0 Then UpdateFolder(ID, newName, parent) _
                Else UpdateFavorite(Math.Abs(ID), newName, GetURL(Math.Abs(n.Tag)), parent)

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next

        Dim node As TreeNode = treeFavorites.SelectedNode
        If Not node Is Nothing Then
            If node.Tag > 0 Then
                ' Child folders and their favorites are removed before the folder row itself.
                DeleteSubFolders(node.Tag)
                DeleteSubFavorites(node.Tag)
                DeleteOneFolder(node.Tag)
            Else
                DeleteFavorite(Math.Abs(CInt(node.Tag)))
            End If
        End If

        ' The tree is reloaded even when nothing was selected.
        tblFolders = GetFavFolders("")
        tblPages = GetAllFavorites("")
        InternetDB.Procedurs.LoadFolders(treeFavorites, tblFolders)
        InternetDB.Procedurs.LoadPages(treeFavorites, tblPages)


    End Sub

    Private Sub btnMoveToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveToFolder.Click
        On Error Resume Next
        ' -1 means no target was chosen; the dialog must change it for a move to happen.
        intParentFolder = -1


        Dim node As TreeNode = treeFavorites.SelectedNode
        If Not node Is Nothing Then
            Dim frm As New frmNewIntrernetMoveTo
            Dim ID As Integer = node.Tag
            Dim name As String = node.Text
            frm.ShowDialog()
            frm.Dispose()

            If intParentFolder <> -1 Then

                bolFlag = False
                ' A move is refused when the target is the item itself or CheckMoveDistination
                ' reports a conflict; message key 45 has its @@@ placeholder replaced by the node
                ' name.
                If CheckMoveDistination(ID, intParentFolder) Or ID = intParentFolder Then
                    MessageBox.Show(objGlobalKeys.GetKey(45, EVVENIXLanguage.[Nothing]).Replace("@@@", node.Text), "Internet Explorer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Name and URL are passed unchanged, so only the parent folder changes.
                If node.Tag > 0 Then UpdateFolder(ID, name, intParentFolder) _
                  Else UpdateFavorite(Math.Abs(ID), name, GetURL(Math.Abs(node.Tag)), intParentFolder)

                tblFolders = GetFavFolders("")
                tblPages = GetAllFavorites("")
                InternetDB.Procedurs.LoadFolders(treeFavorites, tblFolders)
                InternetDB.Procedurs.LoadPages(treeFavorites, tblPages)

            End If

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
