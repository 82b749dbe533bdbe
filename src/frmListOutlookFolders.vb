''' <summary>
''' Shows the stored mail-folder hierarchy as a tree so the user can choose the target folder for a
''' rule's move action. LoadFolders builds the tree from OutlookDB rows, and each node's Tag carries
''' the row's fld_ID, which every handler reads back as the folder id. OK copies the chosen name to
''' frmCreateRule and the id to intNodeID. New opens frmFolder, then rebuilds the tree and reselects
''' the previous folder. Cancel resets the choice. Selecting a node maps it to a folder code in
''' intMessageFolder.
''' </summary>
Public Class frmListOutlookFolders
    '//------- Create Object of Class Exception
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    ' The name of the folder chosen for the rule's move action.
    Private strGroupeName As String
    Private Sub frmListOutlookFolders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFolders()
    End Sub
    Public Sub LoadFolders()
        Try
            ' The tree is cleared because btnNew calls this again after a folder is added. Without
            ' the clear, every node would appear twice.
            treeViewMailFolders.Nodes.Clear()
            Dim dtblFolders As DataTable
            dtblFolders = OutlookDB.GetOutFolders(0)

            For i As Integer = 0 To dtblFolders.Rows.Count - 1
                ' A row with fld_Parent 0 becomes a root. Any other row is added under the node
                ' whose Tag matches its fld_Parent, so that parent must already be in the tree
                ' when the child row is reached.
                If dtblFolders.Rows(i).Item("fld_Parent") = 0 Then
                    Dim newNode As New System.Windows.Forms.TreeNode
                    newNode = treeViewMailFolders.Nodes.Add(dtblFolders.Rows(i).Item("fld_Name"))
                    newNode.Tag = dtblFolders.Rows(i).Item("fld_ID")
                    newNode.ImageIndex = dtblFolders.Rows(i).Item("fld_img")
                    newNode.SelectedImageIndex = dtblFolders.Rows(i).Item("fld_img")
                Else
                    Dim ParentctrlsTree As New TreeNode
                    ParentctrlsTree = InternetDB.GetParentNode(dtblFolders.Rows(i).Item("fld_Parent"), treeViewMailFolders)

                    Dim childNode As New TreeNode
                    childNode = ParentctrlsTree.Nodes.Add(CStr(dtblFolders.Rows(i).Item("fld_Name")))
                    childNode.Tag = dtblFolders.Rows(i).Item("fld_ID")
                    childNode.ImageIndex = dtblFolders.Rows(i).Item("fld_img")
                    childNode.SelectedImageIndex = dtblFolders.Rows(i).Item("fld_img")
                End If
            Next
            If Not treeViewMailFolders.Nodes Is Nothing Then
                treeViewMailFolders.ExpandAll()
            End If
        Catch ex As Exception
            ' The number prefix tells which routine failed: 1 for loading, 2 for OK, 3 for New.
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The values are copied only when a node is selected. The form closes either way, so
            ' OK with no selection leaves any earlier choice in place.
            If (treeViewMailFolders.SelectedNode Is Nothing = False) Then
                strGroupeName = treeViewMailFolders.SelectedNode.Text
                intNodeID = CInt(treeViewMailFolders.SelectedNode.Tag)
                frmCreateRule.chkbMoveItemFolder.Checked = True
                frmCreateRule.lblMoveToFolder.Text = strGroupeName
            End If
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            If treeViewMailFolders.SelectedNode Is Nothing = False Then
                Dim strLastSelectedNode As New System.Windows.Forms.TreeNode
                intNodeID = CInt(treeViewMailFolders.SelectedNode.Tag)
                strLastSelectedNode = treeViewMailFolders.SelectedNode
                ' Content type index 3 is preselected before the folder dialog opens. intNodeID
                ' was set from the selected node just above.
                frmFolder.cmbFolderContentsType.SelectedIndex = 3
                frmFolder.ShowDialog()
                LoadFolders()

                ' The saved node object was removed by the Clear in LoadFolders. Its Tag id is
                ' used to find the matching node in the rebuilt tree.
                treeViewMailFolders.SelectedNode = InternetDB.GetParentNode(strLastSelectedNode.Tag, treeViewMailFolders)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The name is set to Nothing and the id to 0, so no folder choice remains after Cancel.
        strGroupeName = Nothing
        intNodeID = 0
        Me.Close()
    End Sub


    Private Sub treeViewMailFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewMailFolders.AfterSelect
        Try
            ' The title is reset first so node names don't pile up across selections.
            Me.Text = "Microsoft OutLook-mailuser@mail.example"
            ' Each well-known folder matches either of its two listed names and gets a fixed code
            ' from 4 to 9. "Outlook" and "Local Folders" leave intMessageFolder unchanged.
            Select Case e.Node.Text
                Case "Outlook"
                Case "Local Folders", "مجلدات محليه"
                Case "Inbox", "علبة الوارد"
                    intMessageFolder = 4
                Case "Outbox", "علبة الصادر"
                    intMessageFolder = 5
                Case "Sent Items", "العناصر المرسلة"
                    intMessageFolder = 6
                Case "Deleted Items", "العناصر المحذوفة"
                    intMessageFolder = 7
                Case "Drafts", "المسودات"
                    intMessageFolder = 8
                Case "Junk-Email", "بريد إلكتروني غير هام"
                    intMessageFolder = 9
                Case Else
                    ' Any other folder uses its fld_ID from the Tag. For example, a node tagged 12
                    ' sets intMessageFolder to 12.
                    intMessageFolder = CInt(treeViewMailFolders.SelectedNode.Tag)
            End Select
            Me.Text = Me.Text & "-" & e.Node.Text
        Catch ex As Exception

        End Try
    End Sub
End Class
