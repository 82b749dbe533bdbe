' Handles the main mail form's folder and message commands from menus and buttons. These move a
' message to folder 9 or 4, create, rename, delete and inspect folders, mark a folder's unread
' messages as read, and shape context menus around the node or message under the cursor. Most
' handlers pick a tree by checking the mail folders, favourites and contacts trees in that order
' for a selected node. They pass that node's Tag, a folder ID, to OutlookDB or to form-level
' fields before opening a modal dialog, then reload the tree and refill the list. Event handler
' exceptions go to objEx with a numeric prefix, and two shared helpers send LVM_SETITEM to set a
' list view sub-item's image.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Ribbon
Imports System.Drawing.Text
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.SqlServerCe
Imports ComponentFactory.Krypton.Navigator
Imports GARRIVELSmartMessageBox.Core

Partial Public Class frmOutLookMainSimulator
    Inherits KryptonForm


    ''' <summary>
    ''' Moves the selected message to folder 9, along with every other listed row whose first column
    ''' equals its sender. With no selection, SelectedItems(0) throws and the error is reported with
    ''' prefix 46.
    ''' </summary>
    Private Sub ToolStripcmsHomeCleanJunk1_Click(sender As Object, e As EventArgs) Handles ToolStripcmsHomeCleanJunk1.Click
        Try

            Dim intID As Integer = lstViewMessages.SelectedItems(0).Tag
            Dim dtMessageInfo As DataTable
            dtMessageInfo = OutlookDB.GetOneMessage(intID)
            ' The sender is read from the database row, not the list text. The later loop compares
            ' it against the first column, so both must hold the same string.
            Dim strAddressee As String = dtMessageInfo.Rows(0)("msgFrom")
            ' Key 34 is a template: @@@ is replaced with the sender and each ### becomes a
            ' carriage return, giving a multi-line confirmation.
            Dim strBlockMessage As String = objGlobalKeys.GetKey(34, EVVENIXLanguage.[Nothing]).Replace("@@@", strAddressee)
            strBlockMessage = strBlockMessage.Replace("###", vbCr)
            Dim DR As DialogResult = EVVENIXMessage.Show(strBlockMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False)

            If DR = Windows.Forms.DialogResult.Yes Then
                Dim dtMessageInfo2 As DataTable
                ' The message is read again after the modal prompt, so the folder check sees the
                ' state at the moment of confirmation.
                dtMessageInfo2 = OutlookDB.GetOneMessage(intID)
                ' If the message is already in folder 9, a fixed notice is shown and nothing is
                ' moved or removed.
                If dtMessageInfo2.Rows(0)("msgFolder") = 9 Then
                    strBlockMessage = "هذا المرسل محظور سابقا"
                    EVVENIXMessage.Show(strBlockMessage, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterParent, False)
                    Exit Sub
                End If
                OutlookDB.ChangeMsgFolder(9, intID)
                ' The selected row goes first, and the sweep below then finds only the remaining
                ' rows from the same sender.
                lstViewMessages.Items.RemoveAt(lstViewMessages.SelectedIndices.Item(0))

                ' The loop walks backwards because RemoveAt shifts later rows up. For example,
                ' removing row 2 of rows 0..4 leaves rows 0 and 1 still to visit, at unchanged
                ' indices.
                For n As Integer = lstViewMessages.Items.Count - 1 To 0 Step -1
                    ' This is an exact, case-sensitive match on the first column. The message ID
                    ' is taken from the row's Tag, where FillMessages keeps it.
                    If lstViewMessages.Items.Item(n).SubItems(0).Text = strAddressee Then
                        OutlookDB.ChangeMsgFolder(9, lstViewMessages.Items.Item(n).Tag)
                        lstViewMessages.Items.RemoveAt(n)
                    End If

                Next
            End If


        Catch ex As Exception
            objEx.DoMyExceptionEvent("46:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves only the selected message to folder 4 after a yes/no prompt, and removes its row.
    ''' Other rows from the same sender are left in place. The handler is shared by two menu items.
    ''' </summary>
    Private Sub ToolStripcmsHomeCleanJunk2_Click(sender As Object, e As EventArgs) Handles ToolStripcmsHomeCleanJunk2.Click, ToolStripcmsHomeCleanJunk5.Click
        Try
            Dim intID As Integer = lstViewMessages.SelectedItems(0).Tag
            Dim dtMessageInfo As DataTable
            dtMessageInfo = OutlookDB.GetOneMessage(intID)
            Dim strAddressee As String = dtMessageInfo.Rows(0)("msgFrom")
            Dim strBlockMessage As String = objGlobalKeys.GetKey(34, EVVENIXLanguage.[Nothing]).Replace("@@@", strAddressee)
            strBlockMessage = strBlockMessage.Replace("###", vbCr)
            ' The text shown to the user is this fixed notice, which replaces the key-34 text
            ' built on the two lines above.
            strBlockMessage = "عند فك الحظر سيقوم البرنامج باعادة هذه الرسالة إلى علبة الوارد"
            Dim DR As DialogResult = EVVENIXMessage.Show(strBlockMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False)
            If DR = Windows.Forms.DialogResult.Yes Then
                OutlookDB.ChangeMsgFolder(4, intID)
                lstViewMessages.Items.RemoveAt(lstViewMessages.SelectedIndices.Item(0))
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("47:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an LVITEM for one cell and hands it to ListView_SetItem. Any exception is swallowed,
    ''' so a failure leaves the image unchanged without any report.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Interoperability", "CA1401")>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Portability", "CA1901")>
    Friend Shared Sub ListView_SetSubItemImageIndex(ByVal hwnd As IntPtr,
                                                    ByVal index As Integer,
                                                    ByVal subItemIndex As Integer,
                                                    ByVal imageIndex As Integer)
        Try
            Dim lvi As LVITEM
            lvi = New LVITEM()
            lvi.iItem = index
            lvi.subItem = subItemIndex
            lvi.iImage = imageIndex
            ' LVIF_IMAGE limits the update to iImage, so the cell's text and state fields in the
            ' zeroed structure are ignored.
            lvi.mask = LVIF_IMAGE
            ListView_SetItem(hwnd, lvi)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sends LVM_SETITEM to the list view window and returns True when the result is nonzero. If
    ''' the call throws, the Catch falls through and the function returns its default, False.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Interoperability", "CA1401")>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Portability", "CA1901")>
    Friend Shared Function ListView_SetItem(ByVal hwnd As IntPtr, ByRef lvi As LVITEM) As Boolean
        Try
            Return SendMessage(hwnd, LVM_SETITEM, IntPtr.Zero, lvi) <> 0
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the new-folder dialog for whichever tree has a selection, then rebuilds that tree and
    ''' restores the previous selection. The captured node is put back after the reload so the same
    ''' folder stays selected and its contents are shown again.
    ''' </summary>
    Private Sub btnNewFolder_Click(sender As Object, e As EventArgs) Handles btnNewFolder.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim SelectedNode As New TreeNode
                ' intNodeID is a form-level field set before the dialog, so code that runs while
                ' the dialog is open can read the parent folder ID.
                intNodeID = treeViewMailFolders.SelectedNode.Tag
                SelectedNode = treeViewMailFolders.SelectedNode
                ' The content type is preset before the modal dialog opens: index 3 for mail
                ' folders, index 0 for contacts, as in tsMailNewFolder_Click.
                frmFolder.cmbFolderContentsType.SelectedIndex = 3

                frmFolder.ShowDialog()
                ' The reload must follow ShowDialog, which blocks until the dialog closes, so a
                ' folder just created appears in the tree.
                LoadFolders(True)
                treeViewMailFolders.SelectedNode = SelectedNode
                ' The list is refilled for the folder ID captured before the dialog, not for
                ' whatever node the reload may have selected.
                FillMessages(intNodeID, 0)
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                Dim SelectedNode As New TreeNode
                intNodeID = treeViewMailFavs.SelectedNode.Tag
                SelectedNode = treeViewMailFavs.SelectedNode
                frmFolder.cmbFolderContentsType.SelectedIndex = 3

                frmFolder.ShowDialog()
                LoadFolders(True)
                treeViewMailFavs.SelectedNode = SelectedNode
                FillMessages(intNodeID, 0)
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                Dim SelectedNode As New TreeNode
                intNodeID = trContactsFolders.SelectedNode.Tag
                SelectedNode = trContactsFolders.SelectedNode

                frmFolder.cmbFolderContentsType.SelectedIndex = 0
                frmFolder.ShowDialog()
                ' Contacts use their own loader and address list, and the tree is fully expanded
                ' so a new subfolder is visible under its parent.
                LoadContactsFolders()

                trContactsFolders.SelectedNode = SelectedNode
                trContactsFolders.ExpandAll()
                fillAddresses()
            End If

        Catch Ex As Exception
            objEx.DoMyExceptionEvent("48:" + Ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Delegates to the context-menu rename handler, so both entry points share the same checks and
    ''' dialog.
    ''' </summary>
    Private Sub btnProcedureRenameFolder_Click(sender As Object, e As EventArgs) Handles btnProcedureRenameFolder.Click
        Try
            cmnuItemRenameFolder_Click(sender, e)
        Catch Ex As Exception
            objEx.DoMyExceptionEvent("49:" + Ex.Message)
        End Try

    End Sub
    Private Sub btnProcedureDeleteFolder_Click(sender As Object, e As EventArgs) Handles btnProcedureDeleteFolder.Click
        Try
            DeleteFolder()
        Catch Ex As Exception
            objEx.DoMyExceptionEvent("50:" + Ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Marks every unread message of the current folder as read, one database call per message,
    ''' then refills the list once at the end.
    ''' </summary>
    Private Sub btnCleanMarkRead_Click(sender As Object, e As EventArgs) Handles btnCleanMarkRead.Click

        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim dtUnreadedMsgs As DataTable
                ' The folder comes from the form field intMessageFolder, not from the selected
                ' node's Tag; the selected node only gates whether anything runs.
                dtUnreadedMsgs = OutlookDB.GetUnreadedMessages(intMessageFolder)
                Dim rowMsg As DataRow
                Dim intMsgID As Integer
                For rowIndex As Integer = 0 To dtUnreadedMsgs.Rows.Count - 1
                    rowMsg = dtUnreadedMsgs.Rows(rowIndex)
                    ' Column 0 of each returned row is taken as the message ID passed to ReadMsg.
                    intMsgID = rowMsg(0)
                    OutlookDB.ReadMsg(intMsgID)
                Next
                FillMessages(intMessageFolder, 0)
            End If

        Catch Ex As Exception
            objEx.DoMyExceptionEvent("51:" + Ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' When the right-click lands on a favourites node, the rename, delete and move items are
    ''' disabled. This handler never re-enables them.
    ''' </summary>
    Private Sub cmnuFolderOptions_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuFolderOptions.Opening
        Try
            Dim MousePosition As Point = treeViewMailFavs.PointToClient(Windows.Forms.Control.MousePosition)

            Dim clickedNode As TreeNode = treeViewMailFavs.GetNodeAt(MousePosition)
            If (Not (clickedNode) Is Nothing) Then
                cmnuItemRenameFolder.Enabled = False
                cmnuItemDeleteFolder.Enabled = False
                cmnuItemMoveFolder.Enabled = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("52:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shapes the folder context menu just before it opens. The inline name boxes are hidden first
    ''' so an unfinished edit does not stay on screen.
    ''' </summary>
    Private Sub cmsMailFolders_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsMailFolders.Opening
        txtFolderName.Visible = False
        txtContactFolderName.Visible = False
        Try
            ' The node under the mouse, not the selected node, decides the menu for the mail
            ' folders tree. If no node is there, the favourites and contacts branches are tried
            ' instead.
            Dim MousePosition As Point = treeViewMailFolders.PointToClient(Windows.Forms.Control.MousePosition)

            Dim clickedNode As TreeNode = treeViewMailFolders.GetNodeAt(MousePosition)
            If (Not (clickedNode) Is Nothing) Then
                tsMailRenameFolder.Visible = True
                tsMailDeleteFolder.Visible = True
                tsMailMoveFolder.Visible = True

                ' For tags 2 and 3, only New Folder is offered.
                If clickedNode.Tag = 2 Or clickedNode.Tag = 3 Then
                    tsMailRenameFolder.Visible = False
                    tsMailDeleteFolder.Visible = False
                    tsMailMoveFolder.Visible = False
                    tsMailNewFolder.Visible = True
                    tsMailNewFolder.Enabled = True
                    tsMailEmptyItems.Visible = False

                ElseIf clickedNode.Tag = 12 Then
                    tsMailRenameFolder.Visible = False
                    tsMailDeleteFolder.Visible = False
                    tsMailMoveFolder.Visible = False
                    tsMailCopyFolder.Visible = False
                    tsMailNewFolder.Visible = False
                    tsMailEmptyItems.Visible = False

                Else
                    Dim dtCurrentFolder As DataTable
                    ' For any other folder, its database row decides whether child or move/copy
                    ' actions apply. If it returns no rows, Rows(0) throws and the error is
                    ' reported with prefix 52.
                    dtCurrentFolder = OutlookDB.GetOutFolders(clickedNode.Tag)
                    If dtCurrentFolder IsNot Nothing Then
                        ' A folder whose parent is 12 cannot get subfolders or be moved or copied,
                        ' but can still be renamed or deleted.
                        If dtCurrentFolder.Rows(0)("fld_Parent") = 12 Then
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
                If (Not (clickedNode) Is Nothing) Then
                    ' A second pass applies across all branches: tags up to 9 keep Rename, Delete
                    ' and Move disabled, and only tag 7 shows Empty Items. For example, tag 7
                    ' reaches the Else branch above, has Rename and Delete made visible there, and
                    ' here has them disabled while Empty Items appears. Tag 15 gets them enabled.
                    If clickedNode.Tag <= 9 Then
                        tsMailRenameFolder.Enabled = False
                        tsMailDeleteFolder.Enabled = False
                        tsMailMoveFolder.Enabled = False
                        If clickedNode.Tag = 7 Then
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
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                ' In favourites, a node under the cursor gets only Copy and New Folder; rename,
                ' delete and move are hidden.
                MousePosition = treeViewMailFavs.PointToClient(Windows.Forms.Control.MousePosition)

                clickedNode = treeViewMailFavs.GetNodeAt(MousePosition)
                If (Not (clickedNode) Is Nothing) Then
                    tsMailRenameFolder.Visible = False
                    tsMailDeleteFolder.Visible = False
                    tsMailMoveFolder.Visible = False
                    tsMailCopyFolder.Visible = True
                    tsMailNewFolder.Visible = True
                    tsMailNewFolder.Enabled = True
                    tsMailEmptyItems.Visible = False
                End If
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                ' The contacts branch uses the selected node rather than the node under the mouse,
                ' and checks that its Tag is set before comparing it.
                Dim clickeContactdNode As TreeNode = trContactsFolders.SelectedNode
                If (Not (clickeContactdNode) Is Nothing) Then
                    If trContactsFolders.SelectedNode.Tag IsNot Nothing Then
                        ' Contact folder tags 1 and 2 allow only New Folder and Copy. Other tags,
                        ' except 12, allow Rename and Delete, while Move stays disabled.
                        If clickeContactdNode.Tag = 2 Or clickeContactdNode.Tag = 1 Then
                            tsMailRenameFolder.Visible = False
                            tsMailDeleteFolder.Visible = False
                            tsMailMoveFolder.Visible = False
                            tsMailCopyFolder.Visible = True
                            tsMailNewFolder.Visible = True
                            tsMailNewFolder.Enabled = True
                            tsMailEmptyItems.Visible = False
                        ElseIf clickeContactdNode.Tag = 12 Then
                            ' Tag 12 hides only New Folder and Empty Items; the other items keep
                            ' the visibility they had before this handler ran.
                            tsMailNewFolder.Visible = False
                            tsMailEmptyItems.Visible = False
                        Else
                            tsMailRenameFolder.Visible = True
                            tsMailDeleteFolder.Visible = True
                            tsMailMoveFolder.Visible = True
                            tsMailCopyFolder.Visible = True
                            tsMailRenameFolder.Enabled = True
                            tsMailDeleteFolder.Enabled = True
                            tsMailMoveFolder.Enabled = False
                            tsMailNewFolder.Visible = True
                            tsMailNewFolder.Enabled = True
                            tsMailEmptyItems.Visible = False

                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("52:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the message context menu: everything is shown, hidden again when nothing is selected,
    ''' and for a single selection the read state picks one of two toggle items.
    ''' </summary>
    Private Sub cmnuItemMessageProperties_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuItemMessageProperties.Opening
        Try
            Dim MousePosition As Point = New Point(Windows.Forms.Control.MousePosition.X, Windows.Forms.Control.MousePosition.Y)
            MousePosition = lstViewMessages.PointToClient(MousePosition)

            Dim cmnuItem As Object
            For Each cmnuItem In cmnuItemMessageProperties.Items
                cmnuItem.Visible = True
            Next

            If lstViewMessages.SelectedItems.Count = 0 Then
                Dim cmnuItemsub As Object
                For Each cmnuItemsub In cmnuItemMessageProperties.Items
                    cmnuItemsub.Visible = False
                Next

            End If
            If (Not (lstViewMessages.SelectedItems) Is Nothing) Then
                If lstViewMessages.SelectedItems.Count = 1 Then
                    Dim intPos As Integer = lstViewMessages.SelectedItems.Item(0).Index
                    Dim intID As Integer = lstViewMessages.SelectedItems(0).Tag
                    Dim dTmessage As DataTable
                    dTmessage = OutlookDB.GetOneMessage(intID)

                    ' Items 8 and 9 are picked by position, so reordering the menu changes which
                    ' entries this toggles. A read message shows item 9 and hides item 8; an
                    ' unread one does the opposite.
                    If dTmessage.Rows(0)("msgRead") = True Then
                        cmnuItemMessageProperties.Items.Item(8).Visible = False
                        cmnuItemMessageProperties.Items.Item(9).Visible = True
                    Else
                        cmnuItemMessageProperties.Items.Item(8).Visible = True
                        cmnuItemMessageProperties.Items.Item(9).Visible = False

                    End If
                End If


            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("53:" + ex.Message)

        End Try

    End Sub
    Private Sub cmnuItemOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemOpenFolder.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                treeViewMailFolders.SelectedNode.Expand()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("54:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the find dialog modally; the method has no Handles clause, so it runs only when called
    ''' or wired elsewhere.
    ''' </summary>
    Private Sub cmnuItemFindFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            frmFindMessage.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("55:" + ex.Message)
        End Try
    End Sub
    Private Sub cmnuItemNewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemNewFolder.Click
        Try
            btnNewFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected mail folder through a modal dialog. The current name is preloaded and
    ''' selected so typing replaces it, and bolflag is set before the dialog opens.
    ''' </summary>
    Private Sub cmnuItemRenameFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemRenameFolder.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                intFolderID = treeViewMailFolders.SelectedNode.Tag
                Dim strName As String
                frmNewOutlookFolder.txtFolderName.Text = treeViewMailFolders.SelectedNode.Text
                frmNewOutlookFolder.txtFolderName.SelectAll()
                frmNewOutlookFolder.txtFolderName.Focus()
                frmNewOutlookFolder.bolflag = True
                frmNewOutlookFolder.ShowDialog()
                strName = frmNewOutlookFolder.strFolderName

                ' An empty result leaves the folder unchanged.
                If strName <> "" Then
                    ' Folders with IDs up to 9 are refused only after the dialog closes. For
                    ' example, tag 5 with the new name "X" shows the key-28 warning and never
                    ' reaches RenameFolder.
                    If CInt(treeViewMailFolders.SelectedNode.Tag) <= 9 Then
                        MessageBox.Show(objGlobalKeys.GetKey(28, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2010", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    OutlookDB.RenameFolder(treeViewMailFolders.SelectedNode.Tag, strName)
                    ' The tree is rebuilt from the database so the new name appears.
                    LoadFolders(True)
                End If
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("57:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Delegates to the delete button handler, which calls DeleteFolder. A failure inside is
    ''' reported with prefix 50 by the inner handler, not 58.
    ''' </summary>
    Private Sub cmnuItemDeleteFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemDeleteFolder.Click
        Try
            btnProcedureDeleteFolder_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("58:" + ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the selected folder's ID and name into the form fields intFolderID and strFolderName,
    ''' opens the properties dialog modally, then reloads the tree. Mail folders are checked before
    ''' favourites, and contacts are not handled.
    ''' </summary>
    Private Sub cmnuItemPropertiesFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuItemProperties.Click
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then

                intFolderID = treeViewMailFolders.SelectedNode.Tag
                strFolderName = treeViewMailFolders.SelectedNode.Text
                frmEditProperties.ShowDialog()

                LoadFolders(True)

            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                intFolderID = treeViewMailFavs.SelectedNode.Tag
                strFolderName = treeViewMailFavs.SelectedNode.Text
                frmEditProperties.ShowDialog()

                LoadFolders(True)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("59:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new folder. In the mail folders tree this is an inline text box; in favourites and
    ''' contacts it is the dialog. Both name boxes are cleared first so a previous entry does not
    ''' carry over.
    ''' </summary>
    Private Sub tsMailNewFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMailNewFolder.Click
        Dim pos As Point = New Point()
        Dim pos2 As Point = New Point()
        txtFolderName.Text = ""
        txtContactFolderName.Text = ""
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                ' SelectedFolderOperation records which inline action the box is for, so the same
                ' text box can serve both new and rename.
                SelectedFolderOperation = "NewFolder"
                Dim X As Integer = treeViewMailFolders.SelectedNode.Bounds.X
                Dim Y As Integer = treeViewMailFolders.PointToClient(Windows.Forms.Control.MousePosition).Y
                pos.X = X
                ' The box goes 40 pixels below the cursor row at the node's left edge, leaving
                ' room under the parent. For example, a cursor at Y=100 places it at Y=140.
                pos.Y = Y + 40
                txtFolderName.Location = pos
                ' Tags 2 and 12 take no inline new folder; the box is hidden and nothing else
                ' happens.
                If treeViewMailFolders.SelectedNode.Tag = 2 Or treeViewMailFolders.SelectedNode.Tag = 12 Then
                    txtFolderName.Visible = False
                    Exit Sub
                Else
                    txtFolderName.Visible = True
                End If
            ElseIf treeViewMailFavs.SelectedNode IsNot Nothing Then
                ' Favourites have no inline box and use the dialog path of btnNewFolder_Click.
                btnNewFolder_Click(sender, e)
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                Dim SelectedNode As New TreeNode
                intNodeID = trContactsFolders.SelectedNode.Tag
                SelectedNode = trContactsFolders.SelectedNode

                frmFolder.cmbFolderContentsType.SelectedIndex = 0
                frmFolder.ShowDialog()
                Call LoadContactsFolders()
                trContactsFolders.SelectedNode = SelectedNode
                trContactsFolders.ExpandAll()
                fillAddresses()
            End If

        Catch ex As Exception
            ' This prefix, 56, is also used by cmnuItemNewFolder_Click and
            ' tsMailRenameFolder_Click.
            objEx.DoMyExceptionEvent("56:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts an inline rename. The box sits level with the cursor over the node, has the current
    ''' name selected, and records the folder ID in intFolderID for when the edit is committed.
    ''' </summary>
    Private Sub tsMailRenameFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMailRenameFolder.Click
        Dim pos As Point = New Point()
        Dim pos2 As Point = New Point()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                SelectedFolderOperation = "RenameFolder"
                intFolderID = treeViewMailFolders.SelectedNode.Tag
                txtFolderName.Text = treeViewMailFolders.SelectedNode.Text
                txtFolderName.SelectAll()
                txtFolderName.Focus()
                Dim X As Integer = treeViewMailFolders.SelectedNode.Bounds.X
                Dim Y As Integer = treeViewMailFolders.PointToClient(Windows.Forms.Control.MousePosition).Y
                pos.X = X
                pos.Y = Y
                txtFolderName.Location = pos
                ' Mail folder tags 2 and 12 cannot be renamed inline; the box is hidden after
                ' being filled and placed.
                If treeViewMailFolders.SelectedNode.Tag = 2 Or treeViewMailFolders.SelectedNode.Tag = 12 Then
                    txtFolderName.Visible = False
                    Exit Sub
                Else
                    txtFolderName.Visible = True
                End If
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                ' Contacts use their own box. Here tags 1 and 2 are the ones blocked from
                ' renaming.
                SelectedFolderOperation = "RenameFolder"
                intFolderID = trContactsFolders.SelectedNode.Tag
                txtContactFolderName.Text = trContactsFolders.SelectedNode.Text
                txtContactFolderName.SelectAll()
                txtContactFolderName.Focus()
                Dim X As Integer = trContactsFolders.SelectedNode.Bounds.X
                Dim Y As Integer = trContactsFolders.PointToClient(Windows.Forms.Control.MousePosition).Y
                pos.X = X
                pos.Y = Y
                txtContactFolderName.Location = pos
                If trContactsFolders.SelectedNode.Tag = 1 Or trContactsFolders.SelectedNode.Tag = 2 Then
                    txtContactFolderName.Visible = False
                    Exit Sub
                Else
                    txtContactFolderName.Visible = True
                End If
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("56:" + ex.Message)
        End Try
    End Sub
End Class
