' Handles the main mail window's context-menu and ribbon commands for folders and messages; most
' forward to existing button or tree handlers inside a Try that reports failures through objEx
' with a numbered prefix. The follow-up flag works in two steps: opening the menu highlights the
' item that matches the stored flag, and clicking reads which item is highlighted. The click sets
' the form-level intFollowUp, and FollowUpStatus then paints the icon and passes intFollowUp on
' for each affected message. Renaming shares SelectedFolderOperation and intFolderID with the rest
' of the form, and the contact folder tree is rebuilt from getFolders through a recursive search
' by tag. Two shared routines replace the content area with a calendar or the tasks toolbar on the
' form's default instance.
Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Prepares an in-place rename. The mail folder tree wins whenever it has a selection, and the
    ''' contact tree is used only when it has none. The mode "RenameFolder" and the folder ID from
    ''' the node's Tag go into form-level fields for whatever commits the edit. The text box is
    ''' filled, selected and focused before its visibility is decided, so for system folders the
    ''' fields are still set but the box stays hidden.
    ''' </summary>
    Private Sub tsMailRenameFolder_Click(sender As Object, e As EventArgs) Handles tsMailRenameFolder.Click
        Dim p As New Point
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                SelectedFolderOperation = "RenameFolder"
                intFolderID = treeViewMailFolders.SelectedNode.Tag
                txtFolderName.Text = treeViewMailFolders.SelectedNode.Text
                txtFolderName.SelectAll()
                txtFolderName.Focus()
                ' The box is placed at the node's left edge but at the pointer's current height,
                ' converted to tree client coordinates, so its vertical position follows where the
                ' pointer is when the command runs.
                Dim _x As Int32 = treeViewMailFolders.SelectedNode.Bounds.X
                Dim _y As Int32 = treeViewMailFolders.PointToClient(MousePosition).Y
                Dim _Location As Point
                _Location.X = _x
                _Location.Y = _y
                txtFolderName.Location = _Location
                If treeViewMailFolders.SelectedNode.Tag = 2 Or treeViewMailFolders.SelectedNode.Tag = 12 Then 'System folder
                    txtFolderName.Visible = False
                Else 'Not system folder
                    txtFolderName.Visible = True
                End If
            Else
                If trContactsFolders.SelectedNode IsNot Nothing Then
                    SelectedFolderOperation = "RenameFolder"
                    intFolderID = trContactsFolders.SelectedNode.Tag
                    txtContactFolderName.Text = trContactsFolders.SelectedNode.Text
                    txtContactFolderName.SelectAll()
                    txtContactFolderName.Focus()
                    Dim _x As Int32 = trContactsFolders.SelectedNode.Bounds.X
                    Dim _y As Int32 = trContactsFolders.PointToClient(MousePosition).Y
                    Dim _Location As Point
                    _Location.X = _x
                    _Location.Y = _y
                    txtContactFolderName.Location = _Location
                    ' Contact folders use a different pair of reserved tags (1 and 2) than mail
                    ' folders (2 and 12).
                    If trContactsFolders.SelectedNode.Tag = 1 Or trContactsFolders.SelectedNode.Tag = 2 Then 'System folder
                        txtContactFolderName.Visible = False
                    Else 'Not system folder
                        txtContactFolderName.Visible = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' The number before the colon differs for each handler in this file (56 to 74), so a
            ' reported message shows which command failed.
            objEx.DoMyExceptionEvent("56:" & ex.Message)
        End Try
    End Sub
    Private Sub tsMailDeleteFolder_Click(sender As Object, e As EventArgs) Handles tsMailDeleteFolder.Click
        Try
            btnProcedureDeleteFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" & ex.Message)
        End Try
    End Sub
    Private Sub tsMailProperties_Click(sender As Object, e As EventArgs) Handles tsMailProperties.Click
        Try
            ' No check for a selected node here: with none, reading Tag throws, the error is
            ' reported as 59 and the dialog never opens. The folder ID and name reach
            ' frmEditProperties through form-level fields, and the folder list is reloaded after
            ' the modal dialog closes.
            intFolderID = treeViewMailFolders.SelectedNode.Tag
            strFolderName = treeViewMailFolders.SelectedNode.Text
            frmEditProperties.ShowDialog()
            LoadFolders(True)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This and the context-menu items below reuse the toolbar and list handlers, passing the menu
    ''' item as sender.
    ''' </summary>
    Private Sub cmnuItemOpenMessage_Click(sender As Object, e As EventArgs) Handles cmnuItemOpenMessage.Click
        Try
            lstViewMessages_DoubleClick(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("60:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemPrint_Click(sender As Object, e As EventArgs) Handles cmnuItemPrint.Click
        Try
            frmOutlookPrint.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("61:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemReplyToSender_Click(sender As Object, e As EventArgs) Handles cmnuItemReplyToSender.Click
        Try
            btnReply_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("62:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemReplyToAll_Click(sender As Object, e As EventArgs) Handles cmnuItemReplyToAll.Click
        Try
            btnReplyAll_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("63:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemForward_Click(sender As Object, e As EventArgs) Handles cmnuItemForward.Click
        Try
            btnForward_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("64:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when exactly one message is selected; with none or several, nothing happens. The
    ''' row's Tag goes into the form-level intMessageID before a non-modal compose window is opened
    ''' in the Forwared state.
    ''' </summary>
    Private Sub cmnuItemForwardAsAttachment_Click(sender As Object, e As EventArgs) Handles cmnuItemForwardAsAttachment.Click
        Try
            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsg As Integer = lstViewMessages.SelectedItems(0).Tag
                intMessageID = intMsg
                Dim _frmCreateMessageSimulator As New frmCreateMessageSimulator_En(eMessageState.Forwared)
                _frmCreateMessageSimulator.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("65:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mark as read and mark as unread both call the same handler, so the resulting state is
    ''' decided inside btnUnreadRead_Click and not by which item was clicked.
    ''' </summary>
    Private Sub cmnuItemMarkAsRead_Click(sender As Object, e As EventArgs) Handles cmnuItemMarkAsRead.Click
        Try
            btnUnreadRead_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("66:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemMarkAsUnread_Click(sender As Object, e As EventArgs) Handles cmnuItemMarkAsUnread.Click
        Try
            btnUnreadRead_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("67:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemMoveToFolder_Click(sender As Object, e As EventArgs) Handles cmnuItemMoveToFolder.Click
        Try
            btnProcedureMoveFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemCopyToFolder_Click(sender As Object, e As EventArgs) Handles cmnuItemCopyToFolder.Click
        Try
            btnProcedureCopyFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemDeleteMessage_Click(sender As Object, e As EventArgs) Handles cmnuItemDeleteMessage.Click
        Try
            btnDelete_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads which menu item is highlighted at click time, either the one set by the Opened handler
    ''' or the one under the pointer. Items 6 to 8 have no branch. If none of the listed items is
    ''' highlighted, intFollowUp keeps its previous value and no icon changes, but the toolbar
    ''' buttons are still rebuilt.
    ''' </summary>
    Private Sub cmsHomeTagsFollowUp_Click(sender As Object, e As EventArgs) Handles cmsHomeTagsFollowUp.Click
        Try

            If cmsHomeTagsFollowUp.Items(0).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpToday
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, -1)
            ElseIf cmsHomeTagsFollowUp.Items(1).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpTomorow
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpTomorow, -1)
            ElseIf cmsHomeTagsFollowUp.Items(2).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpThisWeek
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpThisweek, -1)
            ElseIf cmsHomeTagsFollowUp.Items(3).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpNextWeek
                ' Next week shares the This week icon, and Without date and Special share the
                ' Today icon, so the icon alone does not tell these flags apart.
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpThisweek, -1)
            ElseIf cmsHomeTagsFollowUp.Items(4).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpWithoutDate
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, -1)
            ElseIf cmsHomeTagsFollowUp.Items(5).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpSpecial
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpToday, -1)
            ElseIf cmsHomeTagsFollowUp.Items(9).Selected = True Then
                intFollowUp = FollowUpMessage.FollowUpClear
                FollowUpStatus(eImageType.ImgHomeTagsFollowUpClear, -1)
            End If

            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" & ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Paints the follow-up icon and records the flag, which comes from the form-level intFollowUp,
    ''' so callers must set it first. MsgIndex = -1 applies to every selected row. Any other value
    ''' only selects the second branch, which takes its row from the form-level intMessageIndex
    ''' rather than from MsgIndex. An empty list does nothing in either branch.
    ''' </summary>
    Public Sub FollowUpStatus(ByVal ImageIndex As Integer, Optional ByVal MsgIndex As Integer = -1)

        Try
            If MsgIndex = -1 Then
                If lstViewMessages.Items.Count > 0 Then
                    If lstViewMessages.SelectedItems.Count > 0 Then
                        Dim i As Integer
                        Dim intListViewIndex As Integer
                        Dim intListViewMsgID As Integer

                        For i = 0 To lstViewMessages.SelectedItems.Count - 1
                            intListViewIndex = lstViewMessages.SelectedItems(i).Index
                            ' The icon goes into the MsgImportant column's subitem through the
                            ' native list view handle, then FollowUpMsg gets that row's message ID
                            ' from its Tag.
                            ListView_SetSubItemImageIndex(lstViewMessages.Handle,
                                 intListViewIndex, lstViewMessages.Columns(eMessageList.MsgImportant).Index, ImageIndex)

                            intListViewMsgID = lstViewMessages.SelectedItems(i).Tag
                            FollowUpMsg(intListViewMsgID, intFollowUp)
                        Next
                    End If
                End If
            Else
                If lstViewMessages.Items.Count > 0 Then
                    ListView_SetSubItemImageIndex(lstViewMessages.Handle,
                                 intMessageIndex, lstViewMessages.Columns(eMessageList.MsgImportant).Index, ImageIndex)

                    ' If intMessageIndex is out of range, Items throws here and the error is
                    ' reported as 72, so FollowUpMsg is not called for that row.
                    Dim intMsgID As Integer = lstViewMessages.Items(intMessageIndex).Tag
                    FollowUpMsg(intMsgID, intFollowUp)
                End If


            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("72:" & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Highlights the item matching the stored flag so that the Click handler, which reads
    ''' Selected, picks it up. Only a single selection is handled. A message ID of 0 stops early,
    ''' and a DBNull flag or the Clear value leaves nothing highlighted. GetOneMessage must return
    ''' at least one row; an empty table makes Rows(0) throw, reported as 73.
    ''' </summary>
    Private Sub cmsHomeTagsFollowUp_Opened(sender As Object, e As EventArgs) Handles cmsHomeTagsFollowUp.Opened
        Try
            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsgID As Integer = lstViewMessages.SelectedItems(0).Tag
                If intMsgID = 0 Then Exit Sub

                Dim objDTMsgs As DataTable = GetOneMessage(intMsgID)
                If Not objDTMsgs.Rows(0)("msgfollowup_ID") Is DBNull.Value Then
                    Select Case objDTMsgs.Rows(0)("msgfollowup_ID")
                        Case FollowUpMessage.FollowUpClear
                        Case FollowUpMessage.FollowUpToday
                            cmsHomeTagsFollowUp.Items(0).Select()
                        Case FollowUpMessage.FollowUpTomorow
                            cmsHomeTagsFollowUp.Items(1).Select()
                        Case FollowUpMessage.FollowUpThisWeek
                            cmsHomeTagsFollowUp.Items(2).Select()
                        Case FollowUpMessage.FollowUpNextWeek
                            cmsHomeTagsFollowUp.Items(3).Select()
                        Case FollowUpMessage.FollowUpWithoutDate
                            cmsHomeTagsFollowUp.Items(4).Select()
                        Case FollowUpMessage.FollowUpSpecial
                            cmsHomeTagsFollowUp.Items(5).Select()
                    End Select
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("73:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' New groups go under the selected contact folder, or under the folder with ID 2 when nothing
    ''' is selected. The tree is rebuilt after the modal dialog closes so the new group shows.
    ''' </summary>
    Private Sub btnHomeContactNewGroup_Click(sender As Object, e As EventArgs) Handles btnHomeContactNewGroup.Click
        Try
            If trContactsFolders.SelectedNode IsNot Nothing Then
                frmCreateNewContactGroupSimulator_En.intParentNode = trContactsFolders.SelectedNode.Tag
            Else
                frmCreateNewContactGroupSimulator_En.intParentNode = 2
            End If

            frmCreateNewContactGroupSimulator_En.ShowDialog()
            LoadContactsFolders()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("74:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The favourites tree reuses the mail folder tree's handlers with its own sender and event
    ''' args, so those handlers see treeViewMailFavs as sender. Any exception from them is dropped
    ''' without a report.
    ''' </summary>
    Private Sub treeViewMailFavs_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeViewMailFavs.AfterSelect
        Try
            treeViewMailFolders_AfterSelect(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_Click(sender As Object, e As EventArgs) Handles treeViewMailFavs.Click
        Try
            ' bolTreeViewMailFolders is set to False before the shared click handler runs; the
            ' other forwarded events leave it unchanged.
            bolTreeViewMailFolders = False
            treeViewMailFolders_Click(sender, e)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub treeViewMailFavs_DragOver(sender As Object, e As DragEventArgs) Handles treeViewMailFavs.DragOver
        Try
            treeViewMailFolders_DragOver(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_DragEnter(sender As Object, e As DragEventArgs) Handles treeViewMailFavs.DragEnter
        Try
            treeViewMailFolders_DragEnter(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_KeyDown(sender As Object, e As KeyEventArgs) Handles treeViewMailFavs.KeyDown
        Try
            treeViewMailFolders_KeyDown(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_GotFocus(sender As Object, e As EventArgs) Handles treeViewMailFavs.GotFocus
        Try
            treeViewMailFolders_GotFocus(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_DragDrop(sender As Object, e As DragEventArgs) Handles treeViewMailFavs.DragDrop
        Try
            treeViewMailFolders_DragDrop(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click


    End Sub
    ''' <summary>
    ''' Works on the form's default instance through the class name, since a Shared method has no
    ''' Me. The Controls collection is copied into an ArrayList first because disposing a control
    ''' removes it from its parent, which would change the collection during enumeration. Every
    ''' UserControl in the panel is removed this way before a new calendar is docked to fill it;
    ''' failures are ignored.
    ''' </summary>
    Public Shared Sub DrawCalender()
        Try
            For Each ctrl In New System.Collections.ArrayList(frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                If TypeOf (ctrl) Is UserControl Then
                    ctrl.dispose()
                End If
            Next


            Dim ctrlCalender As New UserControlCalendar
            ctrlCalender.Dock = DockStyle.Fill
            frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(ctrlCalender)
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Sub DrawTasksPage()
        Try
            ' Every control in the left panel and the message layout are hidden. Adding tlbTasks
            ' to the other panel moves it there, since a control has only one parent. Errors at
            ' either Try level are ignored without a report.
            frmOutLookMainSimulator_En.tlbTasks.Visible = True
            frmOutLookMainSimulator_En.txtSearch.Visible = False
            Try
                For Each c As Object In frmOutLookMainSimulator_En.SplitContainer1.Panel1.Controls
                    If TypeOf c Is Control Then
                        c.visible = False
                    End If
                Next
                frmOutLookMainSimulator_En.tlpMessageMain.Visible = False
                frmOutLookMainSimulator_En.tlbTasks.Dock = DockStyle.Top
                frmOutLookMainSimulator_En.SplitContainerToolsInboxMessage.Panel1.Controls.Add(frmOutLookMainSimulator_En.tlbTasks)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try


    End Sub
    Private Sub LoadContactsFolders()
        Try
            Dim _dt As DataTable
            trContactsFolders.Nodes.Clear()
            ' Rows with fld_parent_id 0 become root nodes. Every node stores fld_id in its Tag,
            ' which getParentNode later matches against.
            _dt = getFolders()
            For i = 0 To _dt.Rows.Count - 1
                If _dt.Rows(i).Item("fld_parent_id") = 0 Then
                    Dim nodX As New TreeNode
                    nodX = trContactsFolders.Nodes.Add(_dt.Rows(i).Item("fld_name"))
                    nodX.Tag = _dt.Rows(i).Item("fld_id")
                Else
                    Dim nxP As New TreeNode
                    ' The parent must already be in the tree, so getFolders must list parents
                    ' before their children. If not, getParentNode returns Nothing, the exception
                    ' is reported and the tree stays partly built.
                    nxP = getParentNode(_dt.Rows(i).Item("fld_parent_id"))
                    Dim nxC As TreeNode
                    nxC = nxP.Nodes.Add(_dt.Rows(i).Item("fld_name"))
                    nxC.Tag = _dt.Rows(i).Item("fld_id")
                End If
            Next
            ' The groups go under their folders, as the drag and drop and the card list expect.
            LoadGroups()
            If Not trContactsFolders.Nodes Is Nothing Then
                trContactsFolders.ExpandAll()
            End If
        Catch ex As Exception
            ' Unlike the other handlers, errors here are reported without a numeric prefix.
            objEx.DoMyExceptionEvent(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Searches root nodes in order, and a matching root ends the search at once. For a
    ''' non-matching root with children, getChiledNode searches its whole subtree and the loop goes
    ''' on, so a match under a later root replaces an earlier one. With unique folder IDs there is
    ''' at most one match; no match returns Nothing, as does any exception.
    ''' </summary>
    Private Function getParentNode(ByVal intID As Integer) As TreeNode
        Try
            Dim nxR As TreeNode = Nothing
            For Each nx As TreeNode In trContactsFolders.Nodes
                If nx.GetNodeCount(True) > 0 Then
                    If nx.Tag = intID Then
                        nxR = nx
                        Exit For
                    Else
                        getChiledNode(nx, intID, nxR)
                    End If
                Else
                    If nx.Tag = intID Then
                        nxR = nx
                        Exit For
                    End If
                End If
            Next
            Return nxR
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Depth-first search of all descendants that writes each match into the ByRef reNode. With
    ''' duplicate tags the last match in traversal order wins, and reNode keeps its incoming value
    ''' when nothing matches. Example: with Tag 7 at depth 1 and again at depth 3 under a later
    ''' sibling, reNode ends as the depth-3 node. An exception stops the walk and leaves reNode as
    ''' it was at that point.
    ''' </summary>
    Private Sub getChiledNode(ByVal Nodes As TreeNode, ByVal intID As Integer, ByRef reNode As TreeNode)
        Try
            For Each nx As TreeNode In Nodes.Nodes
                If nx.GetNodeCount(True) > 0 Then
                    If nx.Tag = intID Then
                        reNode = nx

                    End If

                    getChiledNode(nx, intID, reNode)
                Else
                    If nx.Tag = intID Then
                        reNode = nx
                    End If
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub


End Class
