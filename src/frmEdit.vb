''' <summary>
''' Lets the user pick a folder in a tree, then either moves or copies the message in intMsgId into
''' it, or adds a new subfolder under the selected node. On load, treeFolders is filled from the
''' folder table, and each node's Tag holds its fld_ID. The OK and new-folder handlers later pass
''' that id to OutlookDB as the target or parent. Child rows are placed under nodes found by the
''' recursive getParentNode/getChiledNode search.
''' </summary>
Public Class frmEdit

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Only a caption of exactly "Move" moves the message; any other caption makes a copy built
        ' from the stored row's fields.
        If Me.Text = "Move" Then
            Call OutlookDB.MoveMsg(intMsgId, Me.treeFolders.SelectedNode.Tag)
        Else
            Dim tblMsg As DataTable = OutlookDB.GetOneMessage(intMsgId)
            Dim strTo As String = ""
            ' Concatenating with "" turns a DBNull column into an empty string. Rows(0) needs the
            ' message to still exist.
            strTo = "" & tblMsg.Rows(0)("msgTo")
            Dim strAttachment As String = ""
            strAttachment = "" & tblMsg.Rows(0)("msgAttachment")
            Dim intFolder As Integer
            ' The copy goes to the chosen folder, as the dialog's label says.
            intFolder = Me.treeFolders.SelectedNode.Tag
            Dim strBody As String = ""
            strBody = "" & tblMsg.Rows(0)("msgBody")
            Dim strSubject As String = ""
            strSubject = "" & tblMsg.Rows(0)("msgSubject")
            Call OutlookDB.CopyMsg(strTo, strAttachment, intFolder, strBody, strSubject)
        End If

        Me.Close()
    End Sub

    Private Sub btnNewFolder_Click(sender As Object, e As EventArgs) Handles btnNewFolder.Click
        Dim form As New frmNewOutlookFolder
        ' bolflag is False only when the first top-level node is selected, and True for every
        ' other node.
        If Me.treeFolders.SelectedNode Is Me.treeFolders.Nodes(0) Then
            form.bolflag = False
        Else
            form.bolflag = True
        End If
        form.ShowDialog()
        ' 增加新節點
        Dim foldername As String
        foldername = form.strFolderName
        ' An empty name leaves both the tree and the database unchanged.
        If foldername <> "" Then
            Dim nodeAdd As New TreeNode
            nodeAdd = Me.treeFolders.SelectedNode
            Dim nodeNew As TreeNode = nodeAdd.Nodes.Add(foldername)
            ' 設定節點圖示
            nodeAdd.ImageIndex = 1
            ' 展開節點
            nodeAdd.Expand()
            ' The parent id passed is the selected node's Tag, the same fld_ID that LoadFolders
            ' stored.
            OutlookDB.InsertOutlookFolder(foldername, Me.treeFolders.SelectedNode.Tag, False)
            ' The folder just stored has the highest id; the new node carries it as its Tag.
            nodeNew.Tag = OutlookDB.GetOutFolders(0).Compute("max(fld_ID)", "")
        End If

        Me.Focus()

    End Sub

    Private Sub treeFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeFolders.AfterSelect
        ' Only Nodes(0) disables OK, so other top-level folders remain valid targets.
        If Me.treeFolders.SelectedNode Is Me.treeFolders.Nodes(0) Then
            Me.btnOK.Enabled = False
        Else
            Me.btnOK.Enabled = True
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call LoadFolders()
    End Sub

    Private Sub LoadFolders()
        'Init
        Me.treeFolders.Nodes.Clear()
        Dim tblFolder As DataTable = OutlookDB.GetOutFoldersSearch(False, 0)
        Dim node As TreeNode, nodeParent As TreeNode, nodeChild As TreeNode
        For i As Integer = 0 To tblFolder.Rows.Count - 1
            ' A row with fld_Parent 0 becomes a top-level node. Any other row needs its parent row
            ' to come earlier in the table; otherwise getParentNode returns Nothing and
            ' node.Nodes.Add fails.
            If tblFolder.Rows(i)("fld_Parent") = 0 Then
                nodeParent = New TreeNode
                nodeParent = Me.treeFolders.Nodes.Add(tblFolder.Rows(i)("fld_Name"))
                nodeParent.Tag = tblFolder.Rows(i)("fld_ID")
                nodeParent.ImageIndex = tblFolder.Rows(i)("fld_img")
                nodeParent.SelectedImageIndex = tblFolder.Rows(i)("fld_img")
            Else
                node = New TreeNode
                node = getParentNode(tblFolder.Rows(i)("fld_Parent"), Me.treeFolders)
                nodeChild = New TreeNode
                nodeChild = node.Nodes.Add(CStr(tblFolder.Rows(i)("fld_Name")))
                nodeChild.Tag = tblFolder.Rows(i)("fld_ID")
                nodeChild.ImageIndex = tblFolder.Rows(i)("fld_img")
                nodeChild.SelectedImageIndex = tblFolder.Rows(i)("fld_img")
            End If
        Next
        'Expand
        If Me.treeFolders.Nodes IsNot Nothing AndAlso Me.treeFolders.Nodes.Count > 0 Then
            Me.treeFolders.Nodes(0).Expand()
        End If

    End Sub


    Public Function getParentNode(ByVal intID As Integer, ByVal Tree As TreeView) As TreeNode
        Dim parentNode As TreeNode = Nothing
        ' The loop stops at the first top-level match. A non-matching node with descendants is
        ' searched by getChiledNode, which sets parentNode through ByRef without stopping the
        ' loop, so a later top-level match can replace it. Example: for a root with Tag 1 holding
        ' a child with Tag 5, getParentNode(5) misses the root, recurses and returns the child.
        For Each subNode As TreeNode In Tree.Nodes
            If subNode.GetNodeCount(True) > 0 Then
                If subNode.Tag = intID Then
                    parentNode = subNode
                    Exit For
                Else
                    Call getChiledNode(subNode, intID, parentNode)
                End If
            Else
                If subNode.Tag = intID Then
                    parentNode = subNode
                    Exit For
                End If
            End If
        Next
        Return parentNode
    End Function
    Private Sub getChiledNode(ByVal Nodes As TreeNode, ByVal intID As Integer, ByRef reNode As TreeNode)
        Dim node As TreeNode
        ' The search never stops early, so with duplicate Tags reNode ends on the last match in
        ' depth-first order. With no match, reNode keeps the caller's value.
        For Each node In Nodes.Nodes
            If node.GetNodeCount(True) > 0 Then
                If node.Tag = intID Then
                    reNode = node

                End If
                Call getChiledNode(node, intID, reNode)
            Else
                If node.Tag = intID Then
                    reNode = node
                End If
            End If
        Next
    End Sub

End Class
