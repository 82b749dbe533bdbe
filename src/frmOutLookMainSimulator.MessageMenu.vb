' Handles the main window's context menus and buttons for mail messages, folders and contacts,
' mostly by forwarding to other handlers of the same form and reporting any exception through
' objEx with a numeric prefix per handler. Follow-up flags flow from the follow-up menu into
' FollowUpStatus, which changes the flag icon in the message list's third column and writes the
' value to OutlookDB for each message it touches. The favourites tree forwards its selection,
' click, drag, key and focus events to the mail-folder tree's handlers. The contacts tree is
' rebuilt from OutlookDB in two passes, folders first and then groups; node tags carry the ids,
' positive for folders and negated for groups, which AfterSelect turns back into the current
' folder and group. The shared Draw methods swap the content of the default form instance's panels
' for the calendar and the tasks view.
Imports System.Windows.Forms
Imports System.Drawing
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Docking
Imports System.Threading
Imports System.Data.OleDb
Imports System.Timers.Timer
Imports System.Media
Imports System.Globalization.DateTimeFormatInfo
Imports System.Runtime.InteropServices

Partial Public Class frmOutLookMainSimulator
    Inherits KryptonForm

    ''' <summary>
    ''' Set True at the end of each contacts tree selection that completes without an exception;
    ''' nothing in this file sets it back to False.
    ''' </summary>
    Private bolActiveSelectFolder As Boolean
    ''' <summary>
    ''' Folder id of the last contacts tree selection; for a group node it holds the id of the
    ''' group's parent folder.
    ''' </summary>
    Public intCurrentContactsFolder As Integer
    ''' <summary>
    ''' Declared as String, so the integer ids assigned to it are stored as text, e.g. a group tag
    ''' of -5 is kept as "5" and a folder selection stores "0".
    ''' </summary>
    Public intCurrentContactsGroup As String

#Region "Outlook "

#Region "Home"

    'click event for mnuitem Delete folders
    Private Sub tsMailDeleteFolder_Click(sender As Object, e As EventArgs) Handles tsMailDeleteFolder.Click
        Try
            ' Shares the folder deletion path with the procedure button, so both entry points
            ' behave the same; the prefix 58 only tags where the error was reported.
            btnProcedureDeleteFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" & ex.Message)
        End Try
    End Sub
    'click event for mnuitem Properties Folders
    Private Sub tsMailProperties_Click(sender As Object, e As EventArgs) Handles tsMailProperties.Click
        Dim bol As Boolean
        Try
            ' The mail folder tree is checked first, so when both trees have a selected node the
            ' folder tree's node is the one edited.
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                ' intFolderID and strFolderName are set before the modal dialog opens, so they
                ' already hold the chosen node's id and name while it is shown.
                intFolderID = treeViewMailFolders.SelectedNode.Tag
                strFolderName = treeViewMailFolders.SelectedNode.Text
                frmEditProperties.ShowDialog()
                bol = True
                ' ShowDialog blocks until the dialog closes, so the folder list is reloaded only
                ' after any edit is done.
                LoadFolders(bol)
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                intFolderID = treeViewMailFavs.SelectedNode.Tag
                strFolderName = treeViewMailFavs.SelectedNode.Text
                frmEditProperties.ShowDialog()
                bol = True
                LoadFolders(bol)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub
    'click event for Open Message from cmenu tab Inbox | Sent... 
    Private Sub cmnuItemOpenMessage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemOpenMessage.Click
        Try
            ' Reuses the list's double-click handler so opening from the menu matches
            ' double-clicking a message.
            lstViewMessages_DoubleClick(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("60:" & ex.Message)
        End Try
    End Sub
    'click event for Print message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemPrint.Click
        Try
            frmOutlookPrint.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("61:" & ex.Message)
        End Try
    End Sub
    'click event for Reply to sender message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemReplyToSender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemReplyToSender.Click
        Try
            btnReply_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("62:" & ex.Message)
        End Try
    End Sub
    'click event for Reply to all message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemReplyToAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemReplyToAll.Click
        Try
            btnReplyAll_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("63:" & ex.Message)
        End Try
    End Sub
    'click event for Forward message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemForward.Click
        Try
            btnForward_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("64:" & ex.Message)
        End Try
    End Sub
    'click event for Forward As attachment message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemForwardAsAttachment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemForwardAsAttachment.Click
        Dim IndexMessage As Integer
        Try
            ' Only a single selection is forwarded; with zero or several messages selected the
            ' menu item does nothing.
            If lstViewMessages.SelectedItems.Count = 1 Then
                IndexMessage = lstViewMessages.SelectedItems.Item(0).Tag
                ' The form-level message id is set before the new window is constructed, so it
                ' already holds the selected message's tag when the forward form is created.
                intMessageID = IndexMessage
                'Create a New frmCreateMessage to forward this message As attachment.
                Dim frmMessage As New frmCreateMessageSimulator(eMessageState.Forwared)
                ' Show rather than ShowDialog, so the forward window stays open alongside the main
                ' window without blocking it.
                frmMessage.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("65:" & ex.Message)
        End Try
    End Sub
    'click event for Mark as read message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemMarkAsRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemMarkAsRead.Click
        Try
            ' Both the Mark as read and Mark as unread items route to the same handler, so the
            ' resulting state is decided there, not by which item was clicked.
            btnUnreadRead_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("66:" & ex.Message)
        End Try
    End Sub
    'click event for Mark as Unread message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemMarkAsUnread_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemMarkAsUnread.Click
        Try
            btnUnreadRead_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("67:" & ex.Message)
        End Try
    End Sub
    'click event for Move to  message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemMoveToFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemMoveToFolder.Click
        Try
            btnProcedureMoveFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("68:" & ex.Message)
        End Try
    End Sub
    'click event for Copy to Folder message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemCopyToFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemCopyToFolder.Click
        Try
            btnProcedureCopyFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("69:" & ex.Message)
        End Try
    End Sub
    'click event for Delete message from cmenu tab Inbox | Sent...
    Private Sub cmnuItemDeleteMessage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuItemDeleteMessage.Click
        Try
            btnDelete_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("70:" & ex.Message)
        End Try
    End Sub
    'click event for tabPage Inbox |Sent | ... cmenu FollowUp message
    Private Sub cmsHomeTagsFollowUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsHomeTagsFollowUp.Click
        Try
            ' The menu item's Selected state picks the flag. Each branch sets intFollowUp, which
            ' is stored in the database, and an image index for the icon, e.g. Tomorrow stores 3
            ' and shows image 7, while This week and Next week share image 8.
            If cmsHomeTagsFollowUp.Items(0).Selected = True Then
                intFollowUp = 2 'Followup TODAY
                FollowUpStatus(6)
            ElseIf cmsHomeTagsFollowUp.Items(1).Selected = True Then
                intFollowUp = 3 'Followup Tormorrow
                FollowUpStatus(7)
            ElseIf cmsHomeTagsFollowUp.Items(2).Selected = True Then
                intFollowUp = 4 'Followup This week
                FollowUpStatus(8)
            ElseIf cmsHomeTagsFollowUp.Items(3).Selected = True Then
                intFollowUp = 5 'Followup Next week
                FollowUpStatus(8)
            ElseIf cmsHomeTagsFollowUp.Items(4).Selected = True Then
                intFollowUp = 6 'Followup remove
                FollowUpStatus(6)
            ElseIf cmsHomeTagsFollowUp.Items(5).Selected = True Then
                intFollowUp = 7 'Followup Custom
                FollowUpStatus(6)
            ElseIf cmsHomeTagsFollowUp.Items(9).Selected = True Then
                intFollowUp = 1 'Followup Clear Flag
                FollowUpStatus(3)
            End If
            'Precess For Loading Tools and Report
            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("71:" & ex.Message)
        End Try
    End Sub
    'Procces for changing the Image Status FollowUp
    Public Sub FollowUpStatus(ByVal ImageIndex As Integer, Optional ByVal MsgIndex As Integer = -1)
        ' The local intMessageID shadows the form-level field of the same name, so updating flags
        ' here never changes the message id used by other handlers.
        Dim i, IntMsgList, intMessageID, IntSelectMesg As Integer
        Try
            ' With the default MsgIndex of -1 the whole current selection is updated; any other
            ' value takes the single-message path.
            If MsgIndex = -1 Then
                ' An empty list or an empty selection changes nothing and writes nothing to the
                ' database.
                If lstViewMessages.Items.Count > 0 Then
                    If lstViewMessages.SelectedItems.Count > 0 Then
                        ' Each selected row gets the icon and the database update in the same
                        ' pass, using the row's Tag as the message id, so the shown flag and the
                        ' stored flag change together row by row.
                        For i = 0 To lstViewMessages.SelectedItems.Count - 1
                            'Select all Messages in ListView
                            IntSelectMesg = lstViewMessages.SelectedItems.Item(i).Index
                            '***************UPDATE LISTVIEW Index Message Selected ***********************
                            'Change Image list selected
                            ListView_SetSubItemImageIndex(Me.lstViewMessages.Handle, IntSelectMesg, Me.lstViewMessages.Columns(2).Index, ImageIndex)

                            'Procces for updating folow up in database
                            intMessageID = lstViewMessages.SelectedItems.Item(i).Tag
                            ' intFollowUp is read from the form field, so the caller must set it
                            ' before calling, as the follow-up menu handler does.
                            OutlookDB.FollowUpMsg(intMessageID, intFollowUp)
                        Next
                    Else
                        Exit Sub
                    End If
                End If
            Else
                If lstViewMessages.Items.Count > 0 Then
                    ' This path uses the form's intMessageIndex both for the icon row and for the
                    ' message lookup; the MsgIndex argument only chooses the path.
                    IntMsgList = intMessageIndex
                    'Change Image list selected
                    ListView_SetSubItemImageIndex(Me.lstViewMessages.Handle, IntMsgList, Me.lstViewMessages.Columns(2).Index, ImageIndex)
                    'Procces for updating folow up in database
                    intMessageID = lstViewMessages.Items.Item(intMessageIndex).Tag
                    OutlookDB.FollowUpMsg(intMessageID, intFollowUp)
                End If
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("72:" & ex.Message)
        End Try
    End Sub
    Private Sub cmsHomeTagsFollowUp_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsHomeTagsFollowUp.Opened
        Dim lngMsgID As Integer
        Dim dt As DataTable
        Dim followup As Object
        Try
            ' Preselection happens only for a single selected message; otherwise the menu opens
            ' with no item marked.
            If lstViewMessages.SelectedItems.Count = 1 Then
                lngMsgID = CInt(lstViewMessages.SelectedItems.Item(0).Tag)
                ' A tag of 0 is treated as no stored message and skips the database lookup.
                If lngMsgID = 0 Then Exit Sub
                dt = OutlookDB.GetOneMessage(lngMsgID)
                ' Reads the first row of the lookup; a null follow-up leaves the menu unmarked.
                If dt.Rows(0)("msgfollowup_ID") IsNot DBNull.Value Then
                    followup = dt.Rows(0)("msgfollowup_ID")
                    ' Each stored value maps to the item index the Click handler reads back, e.g.
                    ' FollowUpThisWeek selects item 2, which Click turns into intFollowUp 4;
                    ' FollowUpClear exits without selecting anything.
                    Select Case followup
                        Case FollowUpMessage.FollowUpClear
                            Exit Sub
                        Case FollowUpMessage.FollowUpToday
                            Me.cmsHomeTagsFollowUp.Items(0).Select()
                        Case FollowUpMessage.FollowUpTomorow
                            Me.cmsHomeTagsFollowUp.Items(1).Select()
                        Case FollowUpMessage.FollowUpThisWeek
                            Me.cmsHomeTagsFollowUp.Items(2).Select()
                        Case FollowUpMessage.FollowUpNextWeek
                            Me.cmsHomeTagsFollowUp.Items(3).Select()
                        Case FollowUpMessage.FollowUpWithoutDate
                            Me.cmsHomeTagsFollowUp.Items(4).Select()
                        Case FollowUpMessage.FollowUpSpecial
                            Me.cmsHomeTagsFollowUp.Items(5).Select()
                    End Select
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("73:" & ex.Message)
        End Try
    End Sub

#End Region

#Region " Contacts  "

    Private Sub btnHomeContactNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeContactNewGroup.Click
        Try
            ' The new group's parent is the selected contacts node's tag as it stands, or the
            ' fixed id 2 when nothing is selected.
            If Me.trContactsFolders.SelectedNode IsNot Nothing Then
                frmCreateNewContactGroupSimulator.intParentNode = Me.trContactsFolders.SelectedNode.Tag
            Else
                frmCreateNewContactGroupSimulator.intParentNode = 2
            End If
            frmCreateNewContactGroupSimulator.ShowDialog()
            ' Rebuilds the whole contacts tree after the modal dialog closes, so a newly added
            ' group appears.
            LoadContactsFolders()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("74:" & ex.Message)
        End Try
    End Sub


#End Region

#End Region

#Region "Method DraWCalendar,Tasks "

    Private Sub treeViewMailFavs_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewMailFavs.AfterSelect
        Try
            ' The favourites tree has no behaviour of its own: each of its handlers forwards the
            ' same sender and event args to the mail-folder tree's handler, and exceptions are
            ' swallowed here.
            treeViewMailFolders_AfterSelect(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFavs_Click(sender As Object, e As EventArgs) Handles treeViewMailFavs.Click
        Try
            ' Cleared before forwarding, so the shared click handler runs with
            ' bolTreeViewMailFolders False for clicks on the favourites tree.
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

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

    End Sub

    Public Shared Sub DrawCalender()
        Dim CE As UserControlCalendar
        Dim Pc As Object
        Try
            ' Shared, so it works on the form's default instance through the class name rather
            ' than on Me.
            frmOutLookMainSimulator.txtSearch.Visible = True
            ' The controls are copied into an ArrayList first because disposing a control removes
            ' it from the panel's Controls collection, which would change the collection under a
            ' direct loop.
            For Each Pc In New System.Collections.ArrayList(frmOutLookMainSimulator.pnlListViewMessages.Controls)
                ' Only UserControls are disposed, so any previously shown calendar or other user
                ' control is removed before the new calendar is added, while other controls stay.
                If TypeOf Pc Is UserControl Then
                    Pc.dispose()
                End If
            Next
            CE = New UserControlCalendar()
            ' Fill docking makes the calendar take the whole message panel.
            CE.Dock = DockStyle.Fill
            frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(CE)
        Catch ex As Exception

        End Try

    End Sub
    Public Shared Sub DrawTasksPage()
        Dim objC As Object
        Dim exC As Exception
        Try
            ' Shows the tasks toolbar and hides the search box, the reverse of DrawCalender, which
            ' makes the search box visible.
            frmOutLookMainSimulator.tlbTasks.Visible = True
            frmOutLookMainSimulator.txtSearch.Visible = False
            Try
                ' Every control in the left split panel is hidden rather than disposed, so they
                ' all stay in the panel.
                For Each objC In frmOutLookMainSimulator.SplitContainer1.Panel1.Controls
                    If TypeOf objC Is Control Then
                        objC.visible = False
                    End If
                Next
                frmOutLookMainSimulator.tlpMessageMain.Visible = False
                frmOutLookMainSimulator.tlbTasks.Dock = DockStyle.Top
                ' Adding the toolbar to this panel moves it there, since a Windows Forms control
                ' has one parent; docked to the top it sits above that panel's other content.
                ' Errors in this inner block are swallowed without reaching the outer handler.
                frmOutLookMainSimulator.SplitContainerToolsInboxMessage.Panel1.Controls.Add(frmOutLookMainSimulator.tlbTasks)
            Catch exC
            End Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoadContactsFolders()
        Dim dt As DataTable
        Dim i As Integer
        Dim nodeP, nodeB, nodeG As TreeNode
        Dim ex As Exception

        Try
            ' The tree is cleared first so each reload rebuilds it rather than adding duplicate
            ' nodes.
            Me.trContactsFolders.Nodes.Clear()
            dt = OutlookDB.getFolders
            For i = 0 To dt.Rows.Count - 1
                ' Rows with parent id 0 become root nodes; every other row is hung under the node
                ' whose tag equals its parent id. A parent must already be in the tree when its
                ' child row is read, e.g. folder 7 under 3 needs folder 3 in an earlier row;
                ' otherwise the lookup returns Nothing, the Add throws and loading stops at the
                ' catch below.
                If dt.Rows(i)("fld_parent_id") = 0 Then
                    nodeP = New TreeNode
                    nodeP = Me.trContactsFolders.Nodes.Add(dt.Rows(i)("fld_name"))
                    nodeP.Tag = dt.Rows(i)("fld_id")
                Else
                    nodeB = New TreeNode

                    nodeB = getParentNode(dt.Rows(i)("fld_parent_id"))
                    nodeG = nodeB.Nodes.Add(CStr(dt.Rows(i)("fld_name")))
                    nodeG.Tag = dt.Rows(i)("fld_id")
                End If
                If i = 0 Then
                End If
            Next
            ' The groups go under their folders, as the drag and drop and the card list expect.
            LoadGroups()
            If Me.trContactsFolders.Nodes IsNot Nothing Then
                ' ExpandAll shows every folder and group at once after both passes.
                Me.trContactsFolders.ExpandAll()
            End If
        Catch ex
            objEx.DoMyExceptionEvent(ex.Message)
        End Try
    End Sub
    Private Function getParentNode(ByVal intID As Integer) As TreeNode
        Dim oneNode, reNode As TreeNode
        Dim ex As Exception
        Try
            ' Starts as Nothing, which is what the caller gets when no node carries the id.
            reNode = Nothing
            For Each oneNode In Me.trContactsFolders.Nodes
                ' Roots are compared directly; for a root with descendants that does not match,
                ' the search goes down through getChiledNode, which writes any match into reNode
                ' by reference.
                If oneNode.GetNodeCount(True) > 0 Then
                    If oneNode.Tag = intID Then
                        reNode = oneNode
                        Exit For
                    Else
                        ' The loop does not stop after this recursive call, so later roots are
                        ' still compared and a later match overwrites reNode.
                        Call getChiledNode(oneNode, intID, reNode)
                    End If
                Else
                    If oneNode.Tag = intID Then
                        reNode = oneNode
                        Exit For
                    End If
                End If
            Next
            Return reNode
        Catch ex
            Return Nothing
        End Try
    End Function
    Private Sub getChiledNode(ByVal Nodes As TreeNode, ByVal intID As Integer, ByRef reNode As TreeNode)
        Dim oneNode As TreeNode
        Dim ex As Exception
        Try
            ' Visits the whole subtree depth first without stopping at a match, so when more than
            ' one node has the same tag the last one visited is returned. Group nodes carry
            ' negative tags, so a positive folder id never matches them.
            For Each oneNode In Nodes.Nodes
                If oneNode.GetNodeCount(True) > 0 Then
                    If oneNode.Tag = intID Then
                        reNode = oneNode
                    End If
                    Call getChiledNode(oneNode, intID, reNode)
                Else
                    If oneNode.Tag = intID Then
                        reNode = oneNode
                    End If
                End If
            Next
        Catch ex

        End Try

    End Sub
    Private Sub LoadGroups()
        Dim i As Integer
        Dim dt As DataTable
        Dim nodeG, refNode As TreeNode
        Dim ex As Exception

        Try
            ' Runs after the folder pass, since each group is placed under the folder found by its
            ' grp_fld_id.
            dt = OutlookDB.getGroups
            For i = 0 To dt.Rows.Count - 1
                nodeG = New TreeNode
                nodeG = getParentNode(dt.Rows(i)("grp_fld_id"))
                refNode = nodeG.Nodes.Add(dt.Rows(i)("grp_name"))
                ' Negating the id marks the node as a group, e.g. grp_id 5 becomes tag -5, which
                ' AfterSelect tells apart from folders by its sign and turns back into 5 with
                ' Math.Abs.
                refNode.Tag = CInt(dt.Rows(i)("grp_id")) * -1
            Next
            ' ExpandAll runs here only when the tree has visible nodes.
            If Me.trContactsFolders.VisibleCount > 0 Then
                Me.trContactsFolders.ExpandAll()
            End If
        Catch ex

        End Try

    End Sub
    Public Sub trContactsFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trContactsFolders.AfterSelect
        Try
            ' Folders (positive tags, a new subfolder too) take the folder path. Groups, with
            ' negative tags, take the Else branch.
            If CInt(e.Node.Tag) > 0 Then
                ' A folder selection resets the group to 0 and enables Delete.
                intCurrentContactsFolder = e.Node.Tag
                intCurrentContactsGroup = 0
                SelectedNode = e.Node
                Me.btnHomeContactDelete.Enabled = True
            Else
                ' A group node's tag is its negated group id; its parent is the group's folder.
                intCurrentContactsGroup = Math.Abs(CInt(e.Node.Tag))
                intCurrentContactsFolder = e.Node.Parent.Tag
                SelectedNode = e.Node
                ' Delete is disabled while a group is selected, so that button is enabled only for
                ' folder nodes.
                Me.btnHomeContactDelete.Enabled = False
            End If

            ' Called after the folder, the group and SelectedNode have been updated, so it runs
            ' against the new selection; the flag below is set only if it returns without
            ' throwing.
            fillAddresses()
            bolActiveSelectFolder = True
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
