' Drives the message-list side of the main mail-simulator window. Clicking a folder in the tree
' loads that folder's messages, selecting a message fills the reading pane, and toolbar buttons
' open compose, reply or forward forms, delete messages or toggle their read state through
' OutlookDB. Each folder is an integer code (4–9 for the built-in folders, otherwise the tree
' node's Tag) kept in intMessageFolder, so later refreshes reload the same folder. Starting a drag
' in the list sends a semicolon-terminated ID string that the tree's drop handler splits and
' passes to OutlookDB.MoveMsg. bolActiveSelect is cleared by the drag-over handler and checked by
' the click handler before it reloads anything.
Imports System.Data.SqlServerCe
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Docking
Imports AgcaFile2
Imports System.Data
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports TAGDDBConnections
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports GlobalCash
Imports Ionic.Utils
Imports Ionic.Zip

Partial Public Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' List position of the message last opened by double-click.
    ''' </summary>
    Dim intMessageIndex As Integer
    ''' <summary>
    ''' Public flag; cleared when the contact detail buttons replace the message panel content.
    ''' </summary>
    Public bolSearhFolders As Boolean
    ''' <summary>
    ''' Becomes True after the first handled click, and from then on the click handler always reads
    ''' the folder name from treeViewMailFolders, even when it is raised for another control.
    ''' </summary>
    Dim bolTreeViewMailFolders As Boolean

    Private WithEvents cmsNewItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Also serves the favourites tree: before the first click, a sender other than
    ''' treeViewMailFolders makes the handler read treeViewMailFavs instead.
    ''' </summary>
    Private Sub treeViewMailFolders_Click(sender As Object, e As EventArgs) Handles treeViewMailFolders.Click

        txtFolderName.Visible = False
        Try
            ' When bolActiveSelect is False the reload is skipped, but the flag is still set back
            ' to True below, so the next click works normally.
            If bolActiveSelect = True Then
                Dim strFolderName As String
                If bolTreeViewMailFolders = True OrElse sender Is treeViewMailFolders Then
                    strFolderName = treeViewMailFolders.SelectedNode.Text
                Else
                    strFolderName = treeViewMailFavs.SelectedNode.Text
                End If

                Me.Text = "Microsoft OutLook-trainee@mailhost.example"
                lstViewMessages.Items.Clear()
                rtbMessageBody.Text = ""
                ' Builds the search prompt, e.g. folder "Inbox" gives "Search Inbox (Ctrl + E)".
                txtSearch.Text = "Search " & strFolderName & " (Ctrl + E)"

                ' English and Arabic captions map to the same folder code. The account root nodes
                ' load nothing but still get the folder name added to the title.
                Select Case strFolderName
                    Case "Outlook" ' join with email account

                    Case "Local Folders", "مجلدات محليه" ' join with pst

                    Case "Inbox", "علبة الوارد"
                        FillMessages(4, 0)
                        intMessageFolder = 4
                    Case "Outbox", "علبة الصادر" ' temporary folder to hold till it sent to SMTP mail server
                        FillMessages(5, 0)
                        intMessageFolder = 5
                    Case "Sent Items", "العناصر المرسلة"
                        FillMessages(6, 0)
                        intMessageFolder = 6
                    Case "Deleted Items", "العناصر المحذوفة"
                        FillMessages(7, 0)
                        intMessageFolder = 7
                    Case "Drafts", "المسودات" ' hold messages that opennd but not sent not converted to editor then should save due to save message button because close could not save message without prompt owner
                        FillMessages(8, 0)
                        intMessageFolder = 8
                    Case "Junk-Email", "بريد إلكتروني غير هام"
                        FillMessages(9, 0)
                        intMessageFolder = 9
                    Case Else
                        ' Custom folders use the node's Tag as their folder code, e.g. Tag "12"
                        ' runs FillMessages(12, 0) and sets intMessageFolder to 12.
                        FillMessages(CInt(treeViewMailFolders.SelectedNode.Tag), 0)
                        intMessageFolder = CInt(treeViewMailFolders.SelectedNode.Tag)
                End Select
                Me.Text = Me.Text + "-" + strFolderName
                checkToOpen()
            End If

            bolActiveSelect = True
            bolTreeViewMailFolders = True
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Selects and expands the node under the pointer while a drag passes over, so the drop target
    ''' is also the selected node when DragDrop runs.
    ''' </summary>
    Private Sub treeViewMailFolders_DragOver(sender As Object, e As DragEventArgs) Handles treeViewMailFolders.DragOver

        Try
            Dim objCurrentTreeNode As TreeNode
            objCurrentTreeNode = Nothing

            ' be sure it is point on Treeview
            Dim p As New Point(e.X, e.Y)
            ' DragEventArgs coordinates are screen-based and must be converted before GetNodeAt
            ' can use them.
            p = treeViewMailFolders.PointToClient(p)

            ' define variable of node to hold the node under the mouse
            Dim tN As TreeNode = treeViewMailFolders.GetNodeAt(p)

            ' so we need to turn bolActiveSelect to its oposite
            bolActiveSelect = False

            treeViewMailFolders.SelectedNode = tN
            If tN IsNot Nothing Then tN.Expand()

            ' The effect is set to Move only when the data is a string and a move is allowed;
            ' otherwise the effect is left unchanged.
            If (e.Data.GetDataPresent(DataFormats.StringFormat) And _
                e.AllowedEffect = DragDropEffects.Move) Then
                e.Effect = DragDropEffects.Move

            End If

            ' so we need to turn bolActiveSelect to its oposite
            bolActiveSelect = True


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Accepts only string drags that allow Move, and moves focus to the tree when such a drag
    ''' enters.
    ''' </summary>
    Private Sub treeViewMailFolders_DragEnter(sender As Object, e As DragEventArgs) Handles treeViewMailFolders.DragEnter
        Try
            If (e.Data.GetDataPresent(DataFormats.StringFormat) And _
                   e.AllowedEffect = DragDropEffects.Move) Then
                treeViewMailFolders.Focus()
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The Delete key in the folder tree is passed to DeleteFolderOrMessage rather than the list's
    ''' delete button handler.
    ''' </summary>
    Private Sub treeViewMailFolders_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles treeViewMailFolders.KeyDown
        Try
            If e.KeyData = Keys.Delete Then
                DeleteFolderOrMessage()
                Return
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub treeViewMailFolders_GotFocus(sender As Object, e As EventArgs) Handles treeViewMailFolders.GotFocus
        Try
            ' Records which pane last had focus, so shared commands can act on the right control.
            conActiveControl = treeViewMailFolders
        Catch ex As Exception

        End Try
    End Sub

    Private Sub treeViewMailFolders_LostFocus(sender As Object, e As EventArgs) Handles treeViewMailFolders.LostFocus

    End Sub


    ''' <summary>
    ''' Receives the ID string built in lstViewMessages_MouseDown, e.g. "12;15;", and moves each
    ''' listed message into the folder under the drop point.
    ''' </summary>
    Private Sub treeViewMailFolders_DragDrop(sender As Object, e As DragEventArgs) Handles treeViewMailFolders.DragDrop
        Try
            Dim strMsgIDs As String = ""
            If (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
                strMsgIDs = e.Data.GetData(DataFormats.Text).ToString
            End If

            ' An empty payload means nothing usable was dragged, so no node lookup or move is
            ' attempted.
            If strMsgIDs = "" Then Exit Sub

            Dim objCurrentTreeNode As TreeNode
            objCurrentTreeNode = Nothing
            Dim pt1 As New Point(e.X, e.Y)
            pt1 = Me.treeViewMailFolders.PointToClient(pt1)
            objCurrentTreeNode = Nothing


            objCurrentTreeNode = treeViewMailFolders.GetNodeAt(pt1) ' get the node which drop will occurred
            If objCurrentTreeNode Is Nothing Then Exit Sub

            ' Tag 5 (the outbox) refuses drops. Tags up to 3 are account roots, where a drop opens
            ' a new compose form instead of moving. Any other folder receives the messages.
            Select Case objCurrentTreeNode.Tag
                Case 5 ' temp outlook folder that has messages in it tto send not appear in GUI and could not drop in it or any other drop
                    e.Effect = DragDropEffects.None
                Case Is <= 3 'drop in root element which is email account other wise it is the drop node is email folder
                    Dim frm As New frmCreateMessageSimulator(eMessageState.New)
                    frm.Show()

                Case Else

                    ' Removes the trailing semicolon first, e.g. "12;15;" becomes "12;15" and
                    ' splits into {"12","15"}. Without this the last element would be empty and
                    ' CInt would throw after the earlier moves had already run.
                    strMsgIDs = Strings.Left(strMsgIDs, Len(strMsgIDs) - 1)
                    Dim strMsgID As String() = strMsgIDs.Split(";")
                    For Each strID As String In strMsgID
                        OutlookDB.MoveMsg(CInt(strID), CInt(objCurrentTreeNode.Tag))
                    Next

                    ' DragOver left the drop node selected, so this reloads the target folder and
                    ' makes it the current folder.
                    intMessageFolder = CInt(treeViewMailFolders.SelectedNode.Tag)
                    lstViewMessages.Focus()
                    FillMessages(CInt(treeViewMailFolders.SelectedNode.Tag), 0)
            End Select
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Picks the list's context menu by the column under the click: the third column (index 2) gets
    ''' the follow-up menu, every other column gets the message properties menu.
    ''' </summary>
    Private Sub lstViewMessages_MouseClick(sender As Object, e As MouseEventArgs) Handles lstViewMessages.MouseClick
        Try

            Dim intColumnIndex As Integer = getClickedColumn(lstViewMessages, e.X)
            Dim intItemIndex As Integer = lstViewMessages.SelectedIndices(0)
            Dim strItemText As String = lstViewMessages.Items(intItemIndex).SubItems(intColumnIndex).Text
            If intColumnIndex = 2 Then
                lstViewMessages.ContextMenuStrip = cmsHomeTagsFollowUp ' followup for button calculate location on screen
            Else
                lstViewMessages.ContextMenuStrip = cmnuItemMessageProperties
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the running right edge of each column and returns the first one the mouse X does not
    ''' pass. E.g. widths 100, 150, 80 give edges 100, 250, 330, so X = 180 returns 1. An X beyond
    ''' the last edge returns 0, and so does an exception, because the function then returns its
    ''' default value.
    ''' </summary>
    Private Function getClickedColumn(ByVal pListView As ListView, ByVal pMouseX As Integer) As Integer
        Try
            Dim intClickedColumn As Integer = 0
            Dim lstLBounds As New List(Of Integer)
            Dim lstColWidths As New List(Of Integer)
            Dim I As Integer
            For Each lstCol As ColumnHeader In pListView.Columns
                lstColWidths.Add(lstCol.Width)
                Dim lWidth As Integer = 0
                For l As Integer = 0 To lstColWidths.Count - 1
                    lWidth += lstColWidths(l)
                Next
                lstLBounds.Add(lWidth)
            Next
            I = 0
            For Each lWidth As Integer In lstLBounds
                If pMouseX <= lWidth Then
                    intClickedColumn = I
                    Exit For
                Else
                    I += 1
                End If
            Next
            Return intClickedColumn

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Fills the reading pane only when exactly one item is selected. A Tag of 0 is treated as no
    ''' message and stops the load.
    ''' </summary>
    Private Sub lstViewMessages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstViewMessages.SelectedIndexChanged
        Try
            checkToOpen()
            If lstViewMessages.SelectedItems.Count = 1 Then

                Dim intIndex As Integer
                Dim mydt As DataTable
                intIndex = CInt(lstViewMessages.SelectedItems(0).Tag)
                If intIndex = 0 Then Exit Sub
                mydt = OutlookDB.GetOneMessage(intIndex)

                ' Concatenating with "" turns a null column into empty text instead of failing.
                lblFrom.Text = "" & mydt.Rows(0)("msgFrom")
                lblTo.Text = "" & mydt.Rows(0)("msgTo")
                lblSubject.Text = "" & mydt.Rows(0)("msgSubject")
                ' The body needs an explicit DBNull check because it is assigned directly without
                ' concatenation.
                If mydt.Rows(0)("msgBody") IsNot DBNull.Value Then
                    rtbMessageBody.Text = mydt.Rows(0)("msgBody")
                Else
                    rtbMessageBody.Clear()
                End If
                ' Stores the shown message's ID in shared state for later commands.
                intMsgId = intIndex
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lstViewMessages_KeyDown(sender As Object, e As KeyEventArgs) Handles lstViewMessages.KeyDown
        Try
            If e.KeyData = Keys.Delete Then
                ' The Delete key in the list reuses the delete button's confirmation and refresh.
                btnDelete_Click(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstViewMessages_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstViewMessages.ColumnClick

        Try
            ' Sorts by the clicked column through ListViewComparer.
            ListViewComparer.ColSorter(lstViewMessages.Columns(e.Column), e.Column, Me.lstViewMessages, SortOrder.None)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstViewMessages_GotFocus(sender As Object, e As EventArgs) Handles lstViewMessages.GotFocus
        Try
            conActiveControl = lstViewMessages
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Marks the message read, reloads the folder so the read state shows, and records the message
    ''' ID in intMessageID and mdlVariables.intMsgId. Messages in folder 8 (drafts) get a compose
    ''' form in Update state; others get the open-message form with folder and ID.
    ''' </summary>
    Private Sub lstViewMessages_DoubleClick(sender As Object, e As EventArgs) Handles lstViewMessages.DoubleClick
        Try
            ' The handler is also called directly from MouseDown, so it acts only while the list
            ' has focus.
            If lstViewMessages.Focused = False Then Exit Sub
            If Me.lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsgId As Integer

                intMessageIndex = Me.lstViewMessages.SelectedItems(0).Index
                intMsgId = CInt(Me.lstViewMessages.SelectedItems(0).Tag)

                OutlookDB.ReadMsg(intMsgId)

                intMessageID = intMsgId

                FillMessages(intMessageFolder, 0)
                Me.lstViewMessages.Focus()

                If intMessageFolder = 8 Then
                    'draft
                    Dim frm As New frmCreateMessageSimulator(eMessageState.Update)
                Else
                    Dim frm As New frmOpenMessageSimulator(intMessageFolder, intMsgId)
                End If
                mdlVariables.intMsgId = intMsgId

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lstViewMessages_DragEnter(sender As Object, e As DragEventArgs) Handles lstViewMessages.DragEnter
        Try
            e.Effect = DragDropEffects.Move
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' A right click only reads the point. A single left click starts dragging the selected
    ''' messages, and a second click is treated as a double-click.
    ''' </summary>
    Private Sub lstViewMessages_MouseDown(sender As Object, e As MouseEventArgs) Handles lstViewMessages.MouseDown
        Try
            If lstViewMessages.SelectedItems.Count <= 0 Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Right Then   ' catch up right mouse clicks

                Dim p As New Point
                p.X = e.X
                p.Y = e.Y
            ElseIf e.Clicks = 1 AndAlso e.Button = MouseButtons.Left Then
                'catch up left mouse clicks
                Dim strIDs As String = ""
                For Each lstItem As ListViewItem In lstViewMessages.SelectedItems
                    ' Takes each message ID from the row's last column and ends it with ";", the
                    ' format the tree's drop handler trims and splits.
                    strIDs += lstItem.SubItems(lstItem.SubItems.Count - 1).Text + ";"
                Next

                ' Starts the drag operation with the collected ID string.
                lstViewMessages.DoDragDrop(strIDs, DragDropEffects.Move)

            ElseIf e.Clicks = 2 Then  ' double click
                lstViewMessages_DoubleClick(sender, e)


            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNewEmail_Click(sender As Object, e As EventArgs) Handles btnNewEmail.Click
        Try
            Dim frm3 As New frmCreateMessageSimulator(eMessageState.New)
            frm3.Show()
        Catch ex As Exception
            ' Each handler reports errors with its own numeric prefix, such as "37:", so reports
            ' can be traced back to the handler that raised them.
            objEx.DoMyExceptionEvent("37:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches by item position: 0 email, 1 appointment, 2 meeting, 3 contact, 4 task.
    ''' Reordering the menu items changes which action each one runs.
    ''' </summary>
    Private Sub cmsNewItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsNewItems.Click
        Try
            If cmsNewItems.Items(0).Selected = True Then
                btnNewEmail_Click(sender, e)
            ElseIf cmsNewItems.Items(1).Selected = True Then
                btnNewAppointment_Click(sender, e)
            ElseIf cmsNewItems.Items(2).Selected = True Then
                btnNewMeeting_Click(sender, e)
            ElseIf cmsNewItems.Items(3).Selected = True Then
                btnHomeContactNew_Click(sender, e)
            ElseIf cmsNewItems.Items(4).Selected = True Then
                btnNewTask_Click(sender, e)
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prefills the reply: the original sender is appended to the To box, and the subject gets "Re:
    ''' ", e.g. "Budget" becomes "Re: Budget".
    ''' </summary>
    Private Sub btnReply_Click(sender As Object, e As EventArgs) Handles btnReply.Click
        Try
            If Me.lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsgId As Integer
                intMsgId = CInt(Me.lstViewMessages.SelectedItems(0).Tag)

                Dim mydt As DataTable
                mydt = OutlookDB.GetOneMessage(intMsgId)
                ' The compose form reads the original message's ID from this shared field.
                intMessageID = intMsgId

                Dim frm4 As New frmCreateMessageSimulator(eMessageState.Reply)
                frm4.txtTo.Text &= mydt.Rows(0)("msgFrom")
                frm4.txtSubject.Text = "Re: " & mydt.Rows(0)("msgSubject")
                frm4.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("39:" & ex.Message)
        End Try
    End Sub

    Private Sub btnReplyAll_Click(sender As Object, e As EventArgs) Handles btnReplyAll.Click
        Try
            ' Reply-all currently behaves exactly like a single reply.
            btnReply_Click(sender, e)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prefixes the subject with "Fw: " and stores the source message ID for the compose form.
    ''' </summary>
    Private Sub btnForward_Click(sender As Object, e As EventArgs) Handles btnForward.Click
        Try
            If Me.lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsgId As Integer
                intMsgId = CInt(Me.lstViewMessages.SelectedItems(0).Tag)

                Dim mydt As DataTable
                mydt = OutlookDB.GetOneMessage(intMsgId)
                Dim frm5 As New frmCreateMessageSimulator(eMessageState.Forwared)
                intMessageID = intMsgId ' still need it to move 
                frm5.txtSubject.Text = "Fw: " & mydt.Rows(0)("msgSubject")
                frm5.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("41:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Messages in folder 7 (Deleted Items) get prompt key 41 and DeleteMsg(..., True). Messages in
    ''' any other folder get prompt key 19 and DeleteMsg(..., False). Either way every selected
    ''' message is processed after one confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, ToolStripcmsHomeTransfer1.Click
        Try
            ' Needs at least one selected item. With none, this line throws and the error is
            ' reported with prefix 42.
            Dim intIndexNext As Integer = lstViewMessages.SelectedItems(0).Index

            Dim intIndex As Integer = CInt(lstViewMessages.SelectedItems(0).Tag)

            If intMessageFolder = 7 Then
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(41, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                    For Each lstitem As ListViewItem In lstViewMessages.SelectedItems
                        Dim msgId As Integer = CInt(lstitem.Tag)
                        OutlookDB.DeleteMsg(msgId, True)
                    Next
                End If
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(19, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                    For Each lstitem As ListViewItem In lstViewMessages.SelectedItems
                        Dim msgId As Integer = CInt(lstitem.Tag)
                        OutlookDB.DeleteMsg(msgId, False)
                    Next
                End If
            End If

            ' Reloads the folder at the old position of the first selected item, so the selection
            ' stays near where it was.
            FillMessages(intMessageFolder, intIndexNext)
            checkToOpen()


            ' Deleting can change the set of follow-up messages, so their buttons are rebuilt.
            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub


    Private Sub btnAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click
        Try
            frmAddressBook.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears UserControls from the message panel and docks a fresh contact detail buttons control
    ''' in their place.
    ''' </summary>
    Public Shared Sub DeleteUserControlHomeContactDetailButtons()
        Try
            frmOutLookMainSimulator.bolSearhFolders = False
            frmOutLookMainSimulator.txtSearch.Visible = True
            ' Enumerates a copy of the Controls collection, because disposing a control removes it
            ' from the live collection during the loop.
            For Each ctrl As Object In New System.Collections.ArrayList(frmOutLookMainSimulator.pnlListViewMessages.Controls)
                If TypeOf ctrl Is UserControl Then
                    ctrl.dispose()
                End If
            Next

            Dim uc As New UserControlHomeContactDetailButtons
            uc.Dock = DockStyle.Fill
            frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(uc)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the follow-up list as a one-column scrolling panel with one low-profile check
    ''' button per follow-up message, labelled with its sender.
    ''' </summary>
    Public Shared Sub CreateToolsCalendarEmailsButtons()
        Try
            Dim intcount As Integer
            Dim dt As DataTable = OutlookDB.getFollowUpMessages()
            intcount = dt.Rows.Count
            Dim tlp As New TableLayoutPanel
            ' Earlier TableLayoutPanels are disposed, which detaches them from tlpToolsCalendar,
            ' before the new panel is added.
            For Each ctrl As Object In frmOutLookMainSimulator.tlpToolsCalendar.Controls
                If TypeOf ctrl Is TableLayoutPanel Then
                    ctrl.dispose()
                End If
            Next
            tlp.ColumnCount = 1
            ' One row per follow-up message. With zero rows the panel is still added but gets no
            ' buttons.
            tlp.RowCount = intcount
            tlp.Dock = DockStyle.Fill
            tlp.AutoScroll = True
            tlp.RightToLeft = RightToLeft.Yes
            frmOutLookMainSimulator.tlpToolsCalendar.Controls.Add(tlp)
            For i As Integer = 0 To intcount - 1
                Dim btn As New KryptonCheckButton
                btn.Name = "btnToolsCalendarEmails" & i
                btn.Dock = DockStyle.Fill
                ' The button's Tag is its row index in the follow-up DataTable, not a message ID.
                btn.Tag = i
                btn.Text() = dt.Rows(i)("msgFrom")
                btn.ButtonStyle() = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
                tlp.Controls.Add(btn)
            Next
        Catch ex As Exception
            frmOutLookMainSimulator.objEx.DoMyExceptionEvent("44:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Toggles the read state of exactly one selected message, then reloads the folder at the same
    ''' list position.
    ''' </summary>
    Private Sub btnUnreadRead_Click(sender As Object, e As EventArgs) Handles btnUnreadRead.Click
        Try
            If lstViewMessages.SelectedItems IsNot Nothing Then
                If lstViewMessages.SelectedItems.Count = 1 Then
                    Dim intIndexNext As Integer = lstViewMessages.SelectedItems(0).Index
                    Dim intIndex As Integer = CInt(lstViewMessages.SelectedItems(0).Tag)
                    Dim rows As DataTable = OutlookDB.GetOneMessage(intIndex)
                    ' The current state comes from the database row rather than the list, so the
                    ' toggle follows what is stored.
                    If rows.Rows(0)("msgRead") = True Then
                        OutlookDB.MarkAsUnread(intIndex)
                    Else
                        OutlookDB.ReadMsg(intIndex)
                    End If

                    FillMessages(intMessageFolder, intIndexNext)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("45:" & ex.Message)
        End Try
    End Sub


End Class
