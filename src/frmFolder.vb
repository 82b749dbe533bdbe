''' <summary>
''' Dialog that lets the user pick a parent folder in a tree and create a named subfolder under it.
''' LoadFolders fills the tree from two tables. Rows from GetOutFoldersSearch keep their numeric id
''' as the tag, while rows from getFolders get a "cf" prefix, and that prefix decides which insert
''' routine OK calls. On first activation the node for intNodeID is preselected; this class reads
''' intNodeID but never sets it. The chosen parent and the name are passed on through
''' intParentFolder and strFolderName.
''' </summary>
Public Class frmFolder

    ''' <summary>
    ''' Tag of the node preselected on first activation.
    ''' </summary>
    Private OrginalNode As String
    ''' <summary>
    ''' Activated and Shown both run the preset handler, so this flag makes the preselection happen
    ''' once per load.
    ''' </summary>
    Private blnPresetDone As Boolean
    Private Sub frmFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtFolderName.Text = ""
        blnPresetDone = False

        LoadFolders()

    End Sub

    Private Sub frmFolder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        Dim pnode As New TreeNode
        If blnPresetDone Then Exit Sub
        blnPresetDone = True

        ' Index 0 looks the id up among "cf" nodes in this tree and index 3 uses the InternetDB
        ' lookup; any other index keeps the new detached node.
        If Me.cmbFolderContentsType.SelectedIndex = 0 Then
            pnode = getParentNode(intNodeID)

        ElseIf Me.cmbFolderContentsType.SelectedIndex = 3 Then
            pnode = InternetDB.GetParentNode(intNodeID, trFolderSelect)

        End If
        Me.trFolderSelect.SelectedNode = pnode
        OrginalNode = pnode.Tag
        Me.trFolderSelect.Focus()

    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' Closed before it is disposed: a modal dialog disposed first leaves its owner disabled (Mono).
        Me.Close()
        Dispose(True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The name is trimmed, so a name of only spaces counts as empty and is rejected by the
        ' next check.
        strFolderName = Me.txtFolderName.Text.Trim

        If strFolderName = "" Then
            MessageBox.Show(GlobalDeclarations.objGlobalKeys.GetKey(32, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Only direct children of the selected node are compared, so the same name is still
        ' allowed elsewhere in the tree.
        If checkExisting(Me.trFolderSelect.SelectedNode, strFolderName) = False Then
            MessageBox.Show(GlobalDeclarations.objGlobalKeys.GetKey(33, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If cmbFolderContentsType.SelectedIndex = 0 Then
            ' Both branches of the index check route the same way: a "cf" tag goes to insertFolder
            ' with the prefix removed, and a bare numeric tag goes to InsertOutlookFolder.
            If Me.trFolderSelect.SelectedNode.Tag.ToString.Contains("cf") Then
                intParentFolder = CInt(Me.trFolderSelect.SelectedNode.Tag.ToString.Substring(2))
                insertFolder(strFolderName, intParentFolder)
            Else
                intParentFolder = CInt((Me.trFolderSelect.SelectedNode.Tag))

                InsertOutlookFolder(strFolderName, intParentFolder, False)
            End If
        Else
            If Me.trFolderSelect.SelectedNode.Tag.ToString.Contains("cf") Then
                intParentFolder = CInt(Me.trFolderSelect.SelectedNode.Tag.ToString.Substring(2))
                insertFolder(strFolderName, intParentFolder)
            Else
                intParentFolder = CInt(Me.trFolderSelect.SelectedNode.Tag)

                InsertOutlookFolder(strFolderName, intParentFolder, False)
            End If

        End If

        LoadFolders()
        Me.Close()

    End Sub


    Private Sub LoadFolders()
        Dim Odt, dt As DataTable
        Dim i, j As Integer
        ' Clearing first lets this be called again after an insert without duplicating nodes.
        Me.trFolderSelect.Nodes.Clear()

        Odt = GetOutFoldersSearch(False, 0)
        dt = getFolders()

        ' Outlook-side rows: parent 0 means a root node, and the tag keeps the raw fld_ID.
        For i = 0 To Odt.Rows.Count - 1
            If Odt.Rows(i).Item("fld_Parent") = 0 Then
                Dim node As New TreeNode
                node = Me.trFolderSelect.Nodes.Add(Odt.Rows(i).Item("fld_Name"))

                node.Tag = Odt.Rows(i).Item("fld_ID")
                node.ImageIndex = Odt.Rows(i).Item("fld_img")
                node.SelectedImageIndex = Odt.Rows(i).Item("fld_img")
            Else
                Dim Rnode, node As New TreeNode

                Rnode = InternetDB.GetParentNode(CInt(Odt.Rows(i).Item("fld_Parent")), Me.trFolderSelect)

                node = Rnode.Nodes.Add(CStr(Odt.Rows(i).Item("fld_Name")))
                node.Tag = Odt.Rows(i).Item("fld_ID")
                node.ImageIndex = Odt.Rows(i).Item("fld_img")
                node.SelectedImageIndex = Odt.Rows(i).Item("fld_img")
            End If
        Next

        ' Custom rows are tagged "cf" plus the id, so id 12 becomes "cf12". They always use image
        ' 8.
        For j = 0 To dt.Rows.Count - 1
            If dt.Rows(j).Item("fld_parent_id") = 0 Then
                Dim node As New TreeNode
                node = Me.trFolderSelect.Nodes.Add(dt.Rows(j).Item("fld_name"))
                node.Tag = "cf" & dt.Rows(j).Item("fld_id")

                node.ImageIndex = 8
                node.SelectedImageIndex = 8
            Else
                Dim Rnode As New TreeNode
                Dim node As TreeNode

                ' getParentNode only finds nodes already in the tree, so each row must come after
                ' its parent's row or Rnode is Nothing.
                Rnode = getParentNode(CInt(dt.Rows(j).Item("fld_parent_id")))

                node = Rnode.Nodes.Add(CStr(dt.Rows(j).Item("fld_name")))
                node.Tag = "cf" & dt.Rows(j).Item("fld_id")
                node.ImageIndex = 8
                node.SelectedImageIndex = 8
            End If
        Next

        If Me.trFolderSelect.Nodes Is Nothing = False Then Me.trFolderSelect.ExpandAll()

    End Sub

    Private Sub trFolderSelect_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trFolderSelect.AfterSelect
        ' The node whose tag is the plain id 2 cannot be chosen as a parent.
        If CStr(e.Node.Tag) = "2" Then
            Me.btnOK.Enabled = False
        Else
            btnOK.Enabled = True
        End If
        ' "cf12".Substring(2) gives "12", so intParentFolder becomes 12; a numeric tag is
        ' converted directly.
        If trFolderSelect.SelectedNode.Tag.ToString.Contains("cf") Then
            intParentFolder = CInt(Me.trFolderSelect.SelectedNode.Tag.ToString.Substring(2))
        Else
            intParentFolder = CInt(Me.trFolderSelect.SelectedNode.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no direct child has exactly this text; the comparison is case-sensitive.
    ''' </summary>
    Private Function checkExisting(ByVal node As TreeNode, ByVal strName As String) As Boolean
        Dim bchk As Boolean = True

        For Each tNode As TreeNode In node.Nodes
            If tNode.Text = strName Then
                bchk = False
                Exit For
            End If
        Next

        Return bchk

    End Function


    ''' <summary>
    ''' Searches the whole tree for the tag "cf" plus intID. It returns Nothing when there is no
    ''' match or when an exception occurs.
    ''' </summary>
    Private Function getParentNode(ByVal intID As Integer) As TreeNode
        Try
            Dim reNode As TreeNode = Nothing

            For Each node As TreeNode In trFolderSelect.Nodes
                If node.GetNodeCount(True) > 0 Then
                    If CStr(node.Tag) = "cf" & CStr(intID) Then
                        reNode = node
                        Exit For
                    Else
                        ' The search continues after recursing, so a later root whose tag matches
                        ' replaces any match found deeper.
                        getChiledNode(node, intID, reNode)
                    End If
                Else
                    If CStr(node.Tag) = "cf" & CStr(intID) Then
                        reNode = node
                        Exit For
                    End If
                End If
            Next

            Return reNode
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Depth-first search that writes a match to reNode without stopping, so the last match visited
    ''' wins. Exceptions end the scan silently and leave reNode as it was.
    ''' </summary>
    Private Sub getChiledNode(ByVal Nodes As TreeNode, ByVal intID As Integer, ByRef reNode As TreeNode)

        Dim node As TreeNode

        Try
            For Each node In Nodes.Nodes
                If node.GetNodeCount(True) > 0 Then
                    If node.Tag = "cf" & CStr(intID) Then
                        reNode = node

                    End If

                    getChiledNode(node, intID, reNode)
                Else
                    If node.Tag = "cf" & CStr(intID) Then

                        reNode = node

                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
