' Handles folder and message commands on the main mail form: toggling a message's read state,
' blocking and unblocking a sender, marking a folder read, creating, renaming, deleting and
' inspecting folders, and shaping context menus just before they open. Most handlers read the
' selection from the message list or from one of the three folder trees (mail, favourites,
' contacts). They call OutlookDB to change stored data, then rebuild the view through
' FillMessages, LoadFolders, LoadContactsFolders or fillAddresses. The form fields
' intMessageFolder, intNodeID, intFolderID and strFolderName carry the current folder into the
' dialogs and reloads. Caught exceptions go to objEx, prefixed with a numeric code for the
' handler.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.IO, System.IO.Compression
Imports Ionic.Utils.Zip
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices

Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    ''' <summary>
    ''' Records which inline edit is pending; tsMailNewFolder_Click sets it to "NewFolder" just
    ''' before it shows txtFolderName.
    ''' </summary>
    Private SelectedFolderOperation As String

    ''' <summary>
    ''' Builds a one-column table holding one low-profile check button per follow-up message row.
    ''' The buttons are named btnToolsCalendarEmails0 upward and labelled with the sender; for
    ''' example, three rows give RowCount 3 and buttons 0, 1 and 2.
    ''' </summary>
    Public Shared Sub CreateToolsCalendarEmailsButtons()
        Try
            Dim VariablesCount As Integer
            Dim dtCalEmails As DataTable
            Dim TBLCalEmails As TableLayoutPanel
            Dim btnCalEmails As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
            Dim idx As Integer
            dtCalEmails = OutlookDB.getFollowUpMessages()
            VariablesCount = dtCalEmails.Rows.Count
            TBLCalEmails = New TableLayoutPanel

            TBLCalEmails.ColumnCount = 1
            TBLCalEmails.RowCount = VariablesCount
            TBLCalEmails.Dock = DockStyle.Fill
            TBLCalEmails.AutoScroll = True
            TBLCalEmails.RightToLeft = RightToLeft.No

            ' When there are no follow-up rows, VariablesCount is 0, the loop body never runs and
            ' the table stays empty.
            For idx = 0 To VariablesCount - 1
                btnCalEmails = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
                btnCalEmails.Name = "btnToolsCalendarEmails" & idx
                btnCalEmails.Dock = DockStyle.Fill
                ' Tag holds the row position in dtCalEmails, not a message ID.
                btnCalEmails.Tag = idx
                ' msgFrom is converted to String late-bound, so a DBNull value throws and ends up
                ' in the Catch below.
                btnCalEmails.Text = dtCalEmails.Rows(idx)("msgFrom")
                btnCalEmails.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
                TBLCalEmails.Controls.Add(btnCalEmails)

            Next
        Catch ex As Exception
            ' A Shared method has no Me, so it reaches objEx through the default form instance.
            My.Forms.frmOutLookMainSimulator_En.objEx.DoMyExceptionEvent("44:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the read flag of the single selected message. The current state is read from the
    ''' database rather than from the list row, and the list is then refilled.
    ''' </summary>
    Private Sub btnUnreadRead_Click(sender As System.Object, e As System.EventArgs) Handles btnUnreadRead.Click
        Try
            Dim itemIdx As Integer
            Dim MessageID As Integer
            Dim dtRead As DataTable

            ' With zero or several rows selected, nothing happens.
            If (lstViewMessages.SelectedItems IsNot Nothing) AndAlso (lstViewMessages.SelectedItems.Count = 1) Then
                itemIdx = lstViewMessages.SelectedItems(0).Index
                ' Each list row's Tag carries the message ID used for every database call.
                MessageID = lstViewMessages.SelectedItems(0).Tag

                dtRead = OutlookDB.GetOneMessage(MessageID)

                ' Rows(0) expects the ID to return a row; an empty table throws and is reported
                ' with code 45.
                If dtRead.Rows(0).Item("msgRead") = True Then
                    OutlookDB.MarkAsUnread(MessageID)
                Else
                    OutlookDB.ReadMsg(MessageID)
                End If

                ' Rebuilds the current folder's list and passes the row position the toggled
                ' message had.
                FillMessages(intMessageFolder, itemIdx)

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("45:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Blocks the sender of the selected message. After a Yes answer, the message and every other
    ''' listed message from the same sender move to folder 9, unless the selected message is already
    ''' there.
    ''' </summary>
    Private Sub ToolStripcmsHomeCleanJunk1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripcmsHomeCleanJunk1.Click
        Try
            Dim MessageID As Integer
            Dim dtDeAC As DataTable
            Dim strFrom As String
            Dim strMsg As String
            ' With no selected row, SelectedItems(0) throws and the error is reported with code
            ' 46.
            MessageID = lstViewMessages.SelectedItems(0).Tag
            dtDeAC = OutlookDB.GetOneMessage(MessageID)
            strFrom = dtDeAC.Rows(0).Item("msgFrom")
            ' Fills in the prompt template: with sender "Sales", a key text "Block @@@?###Sure"
            ' becomes "Block Sales?", a carriage return, then "Sure".
            strMsg = objGlobalKeys.GetKey(34, EVVENIXLanguage.[Nothing]).Replace("@@@", strFrom)
            strMsg = strMsg.Replace("###", vbCr)

            If EVVENIXMessage.Show(strMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                ' The folder is read again after the dialog closes, so the check sees the stored
                ' state at the moment of confirmation.
                Dim dtBlock As DataTable = OutlookDB.GetOneMessage(MessageID)
                ' Folder 9 is the state this handler treats as already blocked; it stops there
                ' without touching the list.
                If dtBlock.Rows(0).Item("msgFolder") = 9 Then
                    strMsg = "This sender is blocked previously"
                    EVVENIXMessage.Show(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False)
                    Exit Sub
                Else
                    OutlookDB.ChangeMsgFolder(9, MessageID)
                End If
                ' The selected row is removed first, so the backward sweep below only handles the
                ' sender's other rows.
                lstViewMessages.Items.RemoveAt(lstViewMessages.SelectedIndices(0))

                ' Walks backwards so that RemoveAt does not shift rows that are still to be
                ' checked. Each row whose first column matches the sender is moved to folder 9 by
                ' the ID held in its Tag, then taken out of the list.
                For i As Integer = lstViewMessages.Items.Count - 1 To 0 Step -1
                    If lstViewMessages.Items(i).SubItems(0).Text = strFrom Then
                        OutlookDB.ChangeMsgFolder(9, lstViewMessages.Items(i).Tag)
                        lstViewMessages.Items.RemoveAt(i)
                    End If
                Next

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("46:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Serves both unblock menu items: after confirmation, the selected message's folder becomes 4
    ''' and its row leaves the list.
    ''' </summary>
    Private Sub ToolStripcmsHomeCleanJunk2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripcmsHomeCleanJunk2.Click, ToolStripcmsHomeCleanJunk5.Click
        Try
            Dim MessageID As Integer
            Dim dtAC As DataTable
            Dim strFrom As String
            Dim strMsg As String
            MessageID = lstViewMessages.SelectedItems(0).Tag
            dtAC = OutlookDB.GetOneMessage(MessageID)
            strFrom = dtAC.Rows(0).Item("msgFrom")
            strMsg = objGlobalKeys.GetKey(34, EVVENIXLanguage.[Nothing]).Replace("@@@", strFrom)
            strMsg = strMsg.Replace("###", vbCr)

            strMsg = "When you unblock this message the program will return it to the Inbox"
            If EVVENIXMessage.Show(strMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                ' Folder 4 is the Inbox named in the prompt. Only the message's folder changes;
                ' intMessageFolder stays on the folder being shown.
                OutlookDB.ChangeMsgFolder(4, MessageID)
                ' Only the list row is removed; the list is not refilled, so the other rows stay
                ' as they were.
                lstViewMessages.Items.RemoveAt(lstViewMessages.SelectedIndices(0))

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the image shown in one cell of a native list view. For example, index 3, subItemIndex 2
    ''' and imageIndex 5 make row 3, column 2 show image 5 of the list's image list. Because of the
    ''' mask, only iImage is applied and the cell's text is left as it is.
    ''' </summary>
    Friend Shared Sub ListView_SetSubItemImageIndex(ByVal hwnd As IntPtr, ByVal index As Integer, _
     ByVal subItemIndex As Integer, ByVal imageIndex As Integer)
        Try
            Dim item As New LVITEM()

            item.iItem = index
            item.subItem = subItemIndex
            item.iImage = imageIndex
            item.mask = 2     'LVIF_IMAGE

            ListView_SetItem(hwnd, item)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends LVM_SETITEM to the list view window handle and returns True when SendMessage reports a
    ''' nonzero result. The structure is passed ByRef, so the message receives the caller's LVITEM.
    ''' </summary>
    Friend Shared Function ListView_SetItem(ByVal hwnd As IntPtr, ByRef lvi As LVITEM) As Boolean
        Try
            Return SendMessage(hwnd, LVM_SETITEM, IntPtr.Zero, lvi) <> 0
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Opens the new-folder dialog for whichever tree has a selection, checking the mail tree, then
    ''' favourites, then contacts; the first match wins. The dialog's contents type is preset, the
    ''' trees are reloaded afterwards, and the earlier node is selected again.
    ''' </summary>
    Private Sub btnNewFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnNewFolder.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim nodeSelected As New TreeNode

                ' intNodeID holds the parent folder for the dialog and the folder to refill
                ' afterwards.
                intNodeID = CInt(treeViewMailFolders.SelectedNode.Tag)
                nodeSelected = treeViewMailFolders.SelectedNode
                ' Index 3 is the preset for both mail trees; the contacts branch uses index 0.
                frmFolder.cmbFolderContentsType.SelectedIndex = 3

                frmFolder.ShowDialog()

                ' The tree is rebuilt after the modal dialog returns, so a newly created folder
                ' appears; the saved node reference is then reselected.
                LoadFolders(True)
                treeViewMailFolders.SelectedNode = nodeSelected
                FillMessages(intNodeID, 0)
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                Dim nodeSelected As New TreeNode
                intNodeID = CInt(treeViewMailFavs.SelectedNode.Tag)
                nodeSelected = treeViewMailFavs.SelectedNode
                frmFolder.cmbFolderContentsType.SelectedIndex = 3
                frmFolder.ShowDialog()
                LoadFolders(True)
                treeViewMailFavs.SelectedNode = nodeSelected
                FillMessages(intNodeID, 0)
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                Dim nodeSelected As New TreeNode
                intNodeID = CInt(trContactsFolders.SelectedNode.Tag)
                nodeSelected = trContactsFolders.SelectedNode
                frmFolder.cmbFolderContentsType.SelectedIndex = 0
                frmFolder.ShowDialog()
                LoadContactsFolders()

                trContactsFolders.SelectedNode = nodeSelected
                trContactsFolders.ExpandAll()
                fillAddresses()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("48:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renaming from the ribbon reuses the context-menu handler, so both paths share the rule that
    ''' protects folder IDs 9 and below.
    ''' </summary>
    Private Sub btnProcedureRenameFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnProcedureRenameFolder.Click
        Try
            Call cmnuItemRenameFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("49:" & ex.Message)
        End Try
    End Sub

    Private Sub btnProcedureDeleteFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnProcedureDeleteFolder.Click
        Try
            DeleteFolder()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("50:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks every unread message as read. It needs a node selected in the mail tree, but works on
    ''' intMessageFolder, the folder being shown, not on the selected node.
    ''' </summary>
    Private Sub btnCleanMarkRead_Click(sender As System.Object, e As System.EventArgs) Handles btnCleanMarkRead.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then

                Dim dtMarkAll As DataTable
                Dim drMarkAll As DataRow
                Dim iMarkAll As Integer
                Dim idMark As Integer

                dtMarkAll = OutlookDB.GetUnreadedMessages(intMessageFolder)

                For iMarkAll = 0 To dtMarkAll.Rows.Count - 1
                    drMarkAll = dtMarkAll.Rows(iMarkAll)
                    ' Column 0 of each unread row is taken as the message ID; for example, three
                    ' unread rows give three ReadMsg calls followed by one refill.
                    idMark = drMarkAll(0)
                    OutlookDB.ReadMsg(idMark)
                Next

                FillMessages(intMessageFolder, 0)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("51:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs as the favourites menu opens. If the right-click landed on a node, rename, delete and
    ''' move are disabled and the bulk actions are hidden.
    ''' </summary>
    Private Sub cmnuFolderOptions_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuFolderOptions.Opening
        ' Hides the inline name box, so any pending inline edit disappears once a menu opens.
        Me.txtFolderName.Visible = False
        Try
            Dim WhoIsFocused As System.Windows.Forms.TreeNode
            ' MousePosition is in screen coordinates; PointToClient converts it so GetNodeAt can
            ' hit-test the node under the cursor, not the selected one.
            Dim HitTestLocation As System.Drawing.Point = treeViewMailFavs.PointToClient(MousePosition)
            WhoIsFocused = treeViewMailFavs.GetNodeAt(HitTestLocation)

            If WhoIsFocused IsNot Nothing Then
                cmnuItemRenameFolder.Enabled = False
                cmnuItemDeleteFolder.Enabled = False
                cmnuItemMoveFolder.Enabled = False
                cmnuMarkAllAsRead.Visible = False
                cmnuCleanUp.Visible = False
                cmnuDeleteAll.Visible = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("52:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shapes the mail-folder menu in two passes for a node under the cursor: first visibility by
    ''' folder ID, then enabled state. When the cursor misses the mail tree, it falls back to
    ''' favourites and then to the contacts selection.
    ''' </summary>
    Private Sub cmsMailFolders_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsMailFolders.Opening
        Me.txtFolderName.Visible = False
        Me.txtContactFolderName.Visible = False
        Try
            Dim WhoIsFocused As System.Windows.Forms.TreeNode
            Dim HitTestLocation As System.Drawing.Point = treeViewMailFolders.PointToClient(MousePosition)
            WhoIsFocused = treeViewMailFolders.GetNodeAt(HitTestLocation)

            If WhoIsFocused IsNot Nothing Then
                tsMailRenameFolder.Visible = True
                tsMailDeleteFolder.Visible = True
                tsMailMoveFolder.Visible = True
                ' Tag is an Object, so these comparisons are late-bound numeric tests on the
                ' folder ID.
                If (WhoIsFocused.Tag = 2) Or (WhoIsFocused.Tag = 3) Then ' deleted or Drafts folder
                    tsMailRenameFolder.Visible = False
                    tsMailDeleteFolder.Visible = False
                    tsMailMoveFolder.Visible = False
                    tsMailNewFolder.Visible = True
                    tsMailNewFolder.Enabled = True
                    tsMailEmptyItems.Visible = False
                ElseIf (WhoIsFocused.Tag = 12) Then ' RSS Feeds root folder
                    tsMailRenameFolder.Visible = False
                    tsMailDeleteFolder.Visible = False
                    tsMailMoveFolder.Visible = False
                    tsMailCopyFolder.Visible = False
                    tsMailNewFolder.Visible = False
                    tsMailEmptyItems.Visible = False
                Else
                    ' For ordinary folders the parent is looked up: children of folder 12 cannot
                    ' get subfolders, move or copy, while other folders get all three.
                    Dim dtOF As DataTable = OutlookDB.GetOutFolders(WhoIsFocused.Tag)
                    If dtOF IsNot Nothing Then
                        ' A non-null table with no rows makes Rows(0) throw, and the menu setup
                        ' stops in the Catch.
                        If dtOF.Rows(0).Item("fld_Parent") = 12 Then ' RSS Feeds child folders 
                            tsMailNewFolder.Enabled = False
                            tsMailMoveFolder.Visible = False
                            tsMailCopyFolder.Visible = False
                        Else
                            tsMailNewFolder.Enabled = True
                            tsMailNewFolder.Visible = True
                            tsMailMoveFolder.Visible = True
                            tsMailCopyFolder.Visible = True
                        End If
                    End If
                    tsMailRenameFolder.Visible = True
                    tsMailDeleteFolder.Visible = True
                End If

                If WhoIsFocused IsNot Nothing Then
                    ' Folders 9 and below keep their visible items disabled. Folder 7 shows
                    ' empty-items, for example, while folder 5 hides it. Folders 2 and 3 reach
                    ' this after being hidden, and folder 12 is enabled here but stays hidden.
                    If WhoIsFocused.Tag <= 9 Then

                        tsMailRenameFolder.Enabled = False
                        tsMailDeleteFolder.Enabled = False
                        tsMailMoveFolder.Enabled = False
                        If WhoIsFocused.Tag = 7 Then ' junk folder
                            tsMailEmptyItems.Visible = True
                        Else
                            tsMailEmptyItems.Visible = False
                        End If
                    Else
                        tsMailRenameFolder.Enabled = True
                        tsMailDeleteFolder.Enabled = True
                        tsMailMoveFolder.Enabled = True
                    End If
                End If

            Else
                ' The favourites tree is hit-tested only when it has a selected node; a miss there
                ' changes nothing.
                If treeViewMailFavs.SelectedNode IsNot Nothing Then
                    Dim HitTestLocation2 As System.Drawing.Point = treeViewMailFavs.PointToClient(MousePosition)
                    WhoIsFocused = treeViewMailFavs.GetNodeAt(HitTestLocation2)

                    If WhoIsFocused IsNot Nothing Then
                        tsMailRenameFolder.Visible = False
                        tsMailDeleteFolder.Visible = False
                        tsMailMoveFolder.Visible = False
                        tsMailCopyFolder.Visible = True
                        tsMailNewFolder.Visible = True
                        tsMailNewFolder.Enabled = True
                        tsMailEmptyItems.Visible = False
                    End If
                    'contacts folders lost focus when right click occur
                ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                    ' The contacts tree uses its selected node, not a hit test, and a node with no
                    ' Tag leaves the menu unchanged.
                    WhoIsFocused = trContactsFolders.SelectedNode
                    If trContactsFolders.SelectedNode.Tag IsNot Nothing Then
                        If (WhoIsFocused.Tag = 2) Or (WhoIsFocused.Tag = 1) Then 'deleted and contact folders
                            tsMailRenameFolder.Visible = False
                            tsMailDeleteFolder.Visible = False
                            tsMailMoveFolder.Visible = False
                            tsMailCopyFolder.Visible = True
                            tsMailNewFolder.Visible = True
                            tsMailNewFolder.Enabled = True
                            tsMailEmptyItems.Visible = False
                        ElseIf WhoIsFocused.Tag = 12 Then
                            tsMailNewFolder.Visible = False
                            tsMailEmptyItems.Visible = False
                        Else
                            tsMailRenameFolder.Visible = True
                            tsMailDeleteFolder.Visible = True
                            tsMailMoveFolder.Visible = True
                            tsMailCopyFolder.Visible = True
                            tsMailRenameFolder.Enabled = True
                            tsMailDeleteFolder.Enabled = True
                            ' Contact subfolders can be renamed and deleted but not moved.
                            tsMailMoveFolder.Enabled = False
                            tsMailNewFolder.Visible = True
                            tsMailNewFolder.Enabled = True
                            tsMailEmptyItems.Visible = False
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("52:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows every message-menu item, hides all of them when nothing is selected, and with exactly
    ''' one selection swaps items 8 and 9 by read state.
    ''' </summary>
    Private Sub cmnuItemMessageProperties_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuItemMessageProperties.Opening
        Try
            Dim MousePosition As Point
            MousePosition = New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
            MousePosition = lstViewMessages.PointToClient(MousePosition)

            Dim item As Object
            For Each item In cmnuItemMessageProperties.Items
                item.Visible = True
            Next

            If lstViewMessages.SelectedItems.Count = 0 Then
                Dim Nitem As Object
                For Each Nitem In cmnuItemMessageProperties.Items
                    Nitem.Visible = False
                Next
            End If

            ' With several rows selected, every item stays visible, both 8 and 9 included.
            If (lstViewMessages.SelectedItems IsNot Nothing) AndAlso (lstViewMessages.SelectedItems.Count = 1) Then
                Dim itemIdx As Integer
                Dim MessageID As Integer
                Dim dtMark As DataTable

                itemIdx = lstViewMessages.SelectedItems(0).Index
                MessageID = lstViewMessages.SelectedItems(0).Tag
                dtMark = OutlookDB.GetOneMessage(MessageID)

                If (dtMark.Rows(0).Item("msgRead") = True) Then
                    ' The items are addressed by position: a read message hides item 8 and shows
                    ' item 9. Reordering the menu changes which entries toggle.
                    cmnuItemMessageProperties.Items(8).Visible = False
                    cmnuItemMessageProperties.Items(9).Visible = True
                Else
                    cmnuItemMessageProperties.Items(8).Visible = True
                    cmnuItemMessageProperties.Items(9).Visible = False
                End If
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" & ex.Message)
        End Try
    End Sub
    Private Sub cmnuItemOpenFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemOpenFolder.Click

    End Sub

    ''' <summary>
    ''' Shows the find dialog modally; the folder view is not refreshed afterwards.
    ''' </summary>
    Private Sub cmnuItemFindFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemFindFolder.Click
        Try
            frmFindMessage.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("55:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemNewFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemNewFolder.Click
        Try
            ' Shares the new-folder logic and tree order of the ribbon button.
            Call btnNewFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the mail folder selected in the tree. The dialog is preloaded with the current name,
    ''' and the name it returns is then read back. An empty result means no change, and IDs 9 and
    ''' below are refused with the message for key 28.
    ''' </summary>
    Private Sub cmnuItemRenameFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemRenameFolder.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim strFolderName As String
                intFolderID = CInt(treeViewMailFolders.SelectedNode.Tag)
                frmNewOutlookFolder.txtFolderName.Text = treeViewMailFolders.SelectedNode.Text
                frmNewOutlookFolder.txtFolderName.SelectAll()
                frmNewOutlookFolder.txtFolderName.Focus()
                frmNewOutlookFolder.bolflag = True
                frmNewOutlookFolder.ShowDialog()
                strFolderName = frmNewOutlookFolder.strFolderName
                If strFolderName <> "" Then
                    ' The ID check runs only after the dialog closes, so a protected folder still
                    ' shows the dialog before the refusal.
                    If CInt(treeViewMailFolders.SelectedNode.Tag) <= 9 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        ' Stores the new name, then rebuilds the tree so the new text appears.
                        OutlookDB.RenameFolder(CInt(treeViewMailFolders.SelectedNode.Tag), strFolderName)
                        LoadFolders(True)
                    End If
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemDeleteFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemDeleteFolder.Click
        Try
            Call btnProcedureDeleteFolder_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" & ex.Message)
        End Try
    End Sub

    Private Sub cmnuItemPropertiesFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmnuItemPropertiesFolder.Click
        Try
            ' With no mail node selected, SelectedNode is Nothing, and the error is reported with
            ' code 59.
            intFolderID = CInt(treeViewMailFolders.SelectedNode.Tag)
            ' intFolderID and strFolderName are set before frmEditProperties opens; the tree is
            ' reloaded once it closes.
            strFolderName = treeViewMailFolders.SelectedNode.Text
            frmEditProperties.ShowDialog()
            LoadFolders(True)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For the mail tree, places the inline name box near the clicked node instead of opening a
    ''' dialog. Favourites go through btnNewFolder_Click, and contacts open frmFolder directly.
    ''' </summary>
    Private Sub tsMailNewFolder_Click(sender As System.Object, e As System.EventArgs) Handles tsMailNewFolder.Click
        Dim FolderXPosition As New Point
        Dim FolderYPosition As New Point
        ' Both inline boxes are cleared first, so no stale name carries into the new folder.
        txtFolderName.Text = ""
        txtContactFolderName.Text = ""
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                SelectedFolderOperation = "NewFolder"
                Dim WX As Integer
                WX = treeViewMailFolders.SelectedNode.Bounds.X
                Dim WY As Integer
                WY = treeViewMailFolders.PointToClient(MousePosition).Y
                FolderXPosition.X = WX
                ' The box goes to the node's X and 40 pixels below the mouse Y; a node at X 20
                ' with the mouse at Y 100 puts it at (20, 140).
                FolderXPosition.Y = WY + 40
                txtFolderName.Location = FolderXPosition
                ' Folders 2 and 12 get no inline box, though SelectedFolderOperation has already
                ' been set.
                If (treeViewMailFolders.SelectedNode.Tag = 2) Or (treeViewMailFolders.SelectedNode.Tag = 12) Then
                    txtFolderName.Visible = False
                Else
                    txtFolderName.Visible = True
                End If
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                Call btnNewFolder_Click(sender, e)
            Else
                If trContactsFolders.SelectedNode IsNot Nothing Then
                    Dim nodeSelected As New TreeNode
                    intNodeID = CInt(trContactsFolders.SelectedNode.Tag)
                    nodeSelected = trContactsFolders.SelectedNode
                    ' Same contacts path as the new-folder button: contents type 0, then the
                    ' contacts tree and address list are reloaded.
                    frmFolder.cmbFolderContentsType.SelectedIndex = 0
                    frmFolder.ShowDialog()
                    LoadContactsFolders()
                    trContactsFolders.SelectedNode = nodeSelected
                    trContactsFolders.ExpandAll()
                    fillAddresses()
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" & ex.Message)
        End Try
    End Sub


End Class
