' Runs the folder tree and message list of the main mail window. Choosing a folder loads its
' messages by folder number, selecting one row fills the preview pane, and double-click, drag,
' delete and the toolbar buttons act on the selected rows. Tree selection stores the folder number
' in intMessageFolder, and delete, double-click and drop later pass it back to FillMessages to
' reload that folder. Drags carry a semicolon-ended string of row keys, which the tree's drop
' handler splits and moves. bolActiveSelect gates the tree handlers so that the first selection
' event, and selections made while hovering a drag, do not reload the list.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.SqlServerCe

Imports AgcaFile2

Imports System.Resources

Partial Public Class frmOutLookMainSimulator_En
    Inherits KryptonForm

    ''' <summary>
    ''' Cleared by DeleteUserControlHomeContactDetailButtons when it shows the search box again.
    ''' </summary>
    Public bolSearhFolders As Boolean

    ''' <summary>
    ''' Starts False, so the first tree selection event only arms it. DragOver sets it False before
    ''' changing SelectedNode, so the AfterSelect that follows skips the reload.
    ''' </summary>
    Private bolActiveSelect As Boolean
    ''' <summary>
    ''' Index of the row last opened by lstViewMessages_DoubleClick.
    ''' </summary>
    Dim intMessageIndex As Integer
    Dim bolTreeViewMailFolders As Boolean

    ''' <summary>
    ''' Declared WithEvents so cmsNewItems_Click is wired. Its items 0 to 4 map to new email,
    ''' appointment, meeting, contact and task.
    ''' </summary>
    Private WithEvents cmsNewItems As ContextMenuStrip

#Region "Tree view"

    ''' <summary>
    ''' Resets the title, list, preview and search prompt, then maps the node label, English or
    ''' Arabic, to a fixed folder number and loads it with FillMessages(number, 0). For example,
    ''' Sent Items loads folder 6 and the title ends in "-Sent Items". Labels not listed are treated
    ''' as other folders whose number is read from the node Tag.
    ''' </summary>
    Private Sub treeViewMailFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewMailFolders.AfterSelect
        Try
            If bolActiveSelect Then
                Me.Text = "Microsoft OutLook-student@mail.example"
                lstViewMessages.Items.Clear()
                rtbMessageBody.Text = ""
                txtSearch.Text = "Search " & e.Node.Text & " (Ctrl + E)"

                Select Case e.Node.Text
                    ' Root and group nodes hold no messages, so the list stays empty, but the
                    ' title and search prompt are still updated.
                    Case "Outlook", "Local Folders", "مجلدات محليه"
                        'do nothing
                    Case "Inbox", "علبة الوارد"
                        FillMessages(4, 0)
                        intMessageFolder = 4
                    Case "Outbox", "علبة الصادر"
                        FillMessages(5, 0)
                        intMessageFolder = 5
                    Case "Sent Items", "العناصر المرسلة"
                        FillMessages(6, 0)
                        intMessageFolder = 6
                    Case "Deleted Items", "العناصر المحذوفة"
                        FillMessages(7, 0)
                        intMessageFolder = 7
                    Case "Drafts", "المسودات"
                        FillMessages(8, 0)
                        intMessageFolder = 8
                    Case "Junk-Email", "بريد إلكتروني غير هام"
                        FillMessages(9, 0)
                        intMessageFolder = 9
                    Case Else
                        ' Tag is an Object converted implicitly to the folder number. A Tag that
                        ' cannot convert throws, and the Catch leaves the list empty.
                        FillMessages(treeViewMailFolders.SelectedNode.Tag, 0)
                        intMessageFolder = treeViewMailFolders.SelectedNode.Tag
                End Select
                Me.Text = Me.Text & "-" & e.Node.Text
                Call checkToOpen()
            End If
            ' Set after the check, not before, so the very first event only arms the handler. It
            ' also runs when the body was skipped, which re-enables selection after DragOver.
            bolActiveSelect = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors AfterSelect. A click on this tree takes the name from it; otherwise the name
    ''' comes from the favourites tree until bolTreeViewMailFolders is set. This handler sets it
    ''' True and never clears it.
    ''' </summary>
    Private Sub treeViewMailFolders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeViewMailFolders.Click
        ' Hidden first, even on the first call when the rest of the handler is skipped.
        txtFolderName.Visible = False
        Try
            If bolActiveSelect Then
                Dim strFolderName As String
                If bolTreeViewMailFolders OrElse sender Is treeViewMailFolders Then
                    strFolderName = treeViewMailFolders.SelectedNode.Text
                Else
                    strFolderName = treeViewMailFavs.SelectedNode.Text
                End If

                Me.Text = "Microsoft OutLook-student@mail.example"
                lstViewMessages.Items.Clear()
                rtbMessageBody.Text = ""
                txtSearch.Text = "Search " & strFolderName & " (Ctrl + E)"
                Select Case strFolderName
                    Case "Outlook", "Local Folders", "مجلدات محليه"
                        'do nothing
                    Case "Inbox", "علبة الوارد"
                        FillMessages(4, 0)
                        intMessageFolder = 4
                    Case "Outbox", "علبة الصادر"
                        FillMessages(5, 0)
                        intMessageFolder = 5
                    Case "Sent Items", "العناصر المرسلة"
                        FillMessages(6, 0)
                        intMessageFolder = 6
                    Case "Deleted Items", "العناصر المحذوفة"
                        FillMessages(7, 0)
                        intMessageFolder = 7
                    Case "Drafts", "المسودات"
                        FillMessages(8, 0)
                        intMessageFolder = 8
                    Case "Junk-Email", "بريد إلكتروني غير هام"
                        FillMessages(9, 0)
                        intMessageFolder = 9
                    Case Else
                        ' Tag is always read from the mail tree, even when the name came from the
                        ' favourites tree. A favourites entry with an unlisted name therefore
                        ' loads whatever folder the mail tree has selected.
                        FillMessages(treeViewMailFolders.SelectedNode.Tag, 0)
                        intMessageFolder = treeViewMailFolders.SelectedNode.Tag
                End Select
                Me.Text = Me.Text & "-" & strFolderName
                Call checkToOpen()
            End If
            bolActiveSelect = True
            bolTreeViewMailFolders = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs repeatedly while a drag hovers. It converts screen coordinates to tree coordinates,
    ''' then selects and expands the node under the pointer so the target is visible. It reports
    ''' Move only for text data whose source allows exactly Move, which the list's DoDragDrop call
    ''' satisfies.
    ''' </summary>
    Private Sub treeViewMailFolders_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treeViewMailFolders.DragOver
        Try
            ' Obtain the screen point relative to the TreeView client window
            Dim ObjPoint As New Point(e.X, e.Y)
            Dim objNode As TreeNode
            ObjPoint = treeViewMailFolders.PointToClient(ObjPoint)

            objNode = treeViewMailFolders.GetNodeAt(ObjPoint)

            ' Disable AfterSelect Event
            bolActiveSelect = False
            ' Because bolActiveSelect is False here, the AfterSelect raised by setting
            ' SelectedNode skips the reload and itself sets the flag back to True.
            If objNode IsNot Nothing Then
                ' Select the node to be present to the client
                treeViewMailFolders.SelectedNode = objNode
                ' Expand the node
                objNode.Expand()
            End If

            ' If the dragged data is text and a move is allowed, the mousepointer is shown as a Move.
            If e.Data.GetDataPresent(DataFormats.StringFormat) And e.AllowedEffect = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            End If
            ' Enable the AfterSelect Event
            bolActiveSelect = True
        Catch ex As Exception
        End Try



    End Sub

    ''' <summary>
    ''' On entry of a text drag allowing exactly Move, focus moves to the tree and Move is reported.
    ''' Other drags get no effect from this handler.
    ''' </summary>
    Private Sub treeViewMailFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treeViewMailFolders.DragEnter

        Try
            ' If the data format is the desired one, and the DragDropEffects is allowing Move effect on folders, then the focus is given to the TreeView and the best effect is setted.
            If e.Data.GetDataPresent(DataFormats.StringFormat) And e.AllowedEffect = DragDropEffects.Move Then
                treeViewMailFolders.Focus()
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' KeyData includes modifiers, so only the bare Delete key matches. Shift+Delete does not call
    ''' DeleteFolderOrMessage.
    ''' </summary>
    Private Sub treeViewMailFolders_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles treeViewMailFolders.KeyDown

        Try
            ' If the delete key is pressed, the DeleteFolderOrMessage procedure is called
            If e.KeyData = Keys.Delete Then
                DeleteFolderOrMessage()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub treeViewMailFolders_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeViewMailFolders.GotFocus
        Try
            ' Records the tree as the pane that last took focus; the list's GotFocus does the same
            ' for the list.
            conActiveControl = treeViewMailFolders
        Catch ex As Exception
        End Try
    End Sub

    Private Sub treeViewMailFolders_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeViewMailFolders.LostFocus
    End Sub

    ''' <summary>
    ''' Completes a drop from the message list. The payload is the key string built in
    ''' lstViewMessages_MouseDown. The target node's Tag picks the action: 5 refuses the drop, 3 or
    ''' less opens a new-message window, and any other folder receives each dragged key through
    ''' OutlookDB.MoveMsg before the list reloads.
    ''' </summary>
    Private Sub treeViewMailFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treeViewMailFolders.DragDrop
        Try
            Dim strData As String = ""
            ' The mousepointer finished his dragging operation. Now the appropriate folder or element is selected.
            If e.Data.GetDataPresent(DataFormats.StringFormat) Then strData = e.Data.GetData(DataFormats.Text).ToString

            ' If there is no object to drag' exit
            If strData = "" Then Exit Sub

            ' Obtain the screen point relative to the TreeView client window
            Dim ObjPoint As New Point(e.X, e.Y)
            Dim objNode As TreeNode
            ObjPoint = treeViewMailFolders.PointToClient(ObjPoint)

            objNode = treeViewMailFolders.GetNodeAt(ObjPoint)

            If Not objNode Is Nothing Then
                ' Tag 5 is the Outbox number used in AfterSelect, so dropping on Outbox sets the
                ' effect to None and nothing moves.
                If objNode.Tag = 5 Then
                    e.Effect = DragDropEffects.None
                ElseIf objNode.Tag <= 3 Then
                    Dim frmNewEditC As New frmCreateMessageSimulator_En(eMessageState.[New])
                    frmNewEditC.Show()
                Else
                    'move selected items
                    strData = Strings.Left(strData, Len(strData) - 1)
                    Dim arrDragData() As String = strData.Split(";"c)
                    For Each itm As String In arrDragData
                        OutlookDB.MoveMsg(itm, objNode.Tag)
                    Next

                    ' SelectedNode is normally the drop target, since DragOver selected the node
                    ' under the pointer. The target becomes the current folder and is reloaded.
                    intMessageFolder = treeViewMailFolders.SelectedNode.Tag
                    lstViewMessages.Focus()
                    FillMessages(treeViewMailFolders.SelectedNode.Tag, 0)

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "List view"

    ''' <summary>
    ''' Chooses the context menu by the column under the pointer: column 2 gets the follow-up tags
    ''' menu, and any other column gets the message-properties menu. SelectedIndices(0) throws when
    ''' nothing is selected, and the Catch then keeps the previous menu.
    ''' </summary>
    Private Sub lstViewMessages_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstViewMessages.MouseClick
        Try
            Dim intColumn As Integer = getClickedColumn(Me.lstViewMessages, e.X)
            Dim intRow As Integer = lstViewMessages.SelectedIndices(0)
            Dim strValue As String = lstViewMessages.Items.Item(intRow).SubItems(intColumn).Text

            If intColumn = 2 Then ' Attach Icon
                lstViewMessages.ContextMenuStrip = cmsHomeTagsFollowUp
            Else
                lstViewMessages.ContextMenuStrip = cmnuItemMessageProperties
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Maps a client X coordinate to a column index. It builds running totals of the column widths
    ''' and returns the first column whose right edge is at or past X. Example: widths 20, 20 and
    ''' 150 give edges 20, 40 and 190, so X = 35 returns 1. An X beyond the last edge, or a list
    ''' without columns, returns 0.
    ''' </summary>
    Private Function getClickedColumn( _
        ByVal pListView As ListView, _
        ByVal pMouseX As Integer) _
    As Integer

        Try
            Dim i_TargetColumnIndex As Integer = 0
            Dim li_SumWidth As List(Of Integer) = New List(Of Integer)
            Dim li_WidthCol As List(Of Integer) = New List(Of Integer)

            Dim ch As ColumnHeader
            For Each ch In pListView.Columns
                li_WidthCol.Add(ch.Width)
                Dim i_WidthSum As Integer = 0
                Dim i As Integer
                ' Re-sums every width seen so far, so li_SumWidth(k) ends up as the right edge of
                ' column k.
                For i = 0 To li_WidthCol.Count - 1
                    i_WidthSum += li_WidthCol(i)
                Next
                li_SumWidth.Add(i_WidthSum)
            Next

            Dim counter = 0
            For Each i_colWidth As Integer In li_SumWidth
                If pMouseX <= i_colWidth Then
                    i_TargetColumnIndex = counter
                    Exit For
                Else
                    counter += 1
                End If
            Next

            Return i_TargetColumnIndex
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Calls checkToOpen on every change. With exactly one row selected, it fills sender,
    ''' recipient, subject and body from GetOneMessage and stores the id in intMsgId. With no rows
    ''' or several rows, the preview keeps its last content. A row whose Tag is 0 leaves both the
    ''' preview and intMsgId unchanged.
    ''' </summary>
    Private Sub lstViewMessages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewMessages.SelectedIndexChanged
        Try
            Call checkToOpen()

            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intId As Integer = lstViewMessages.SelectedItems(0).Tag
                If intId = 0 Then Exit Sub
                Dim dt As DataTable = GetOneMessage(intId)
                ' Concatenating with "" turns a DBNull field into empty text. The body is instead
                ' tested for DBNull before it is assigned.
                lblFrom.Text = "" & dt.Rows(0).Item("msgFrom")
                lblTo.Text = "" & dt.Rows(0).Item("msgTo")
                lblSubject.Text = "" & dt.Rows(0).Item("msgSubject")

                If dt.Rows(0).Item("msgBody") IsNot DBNull.Value Then
                    rtbMessageBody.Text = dt.Rows(0).Item("msgBody")
                Else
                    rtbMessageBody.Clear()
                End If

                intMsgId = intId
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub lstViewMessages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstViewMessages.KeyDown
        Try
            ' Routes to btnDelete_Click, which asks for confirmation and then deletes every
            ' selected row.
            If e.KeyData = Keys.Delete Then btnDelete_Click(sender, e)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lstViewMessages_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstViewMessages.ColumnClick
        Try
            ListViewComparer.ColSorter(lstViewMessages.Columns(e.Column), e.Column, lstViewMessages, SortOrder.None)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lstViewMessages_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewMessages.GotFocus
        Try
            ' Records the list as the pane that last took focus.
            conActiveControl = lstViewMessages
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs only while the list has focus, which also applies when MouseDown forwards a second
    ''' click here. It passes the id to ReadMsg, reloads the current folder with 0 as the second
    ''' argument, and constructs an edit form for Drafts (folder 8) or an open-message form for any
    ''' other folder.
    ''' </summary>
    Private Sub lstViewMessages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewMessages.DoubleClick
        Try
            If lstViewMessages.Focused = False Then Exit Sub

            If lstViewMessages.SelectedItems.Count = 1 Then
                ' Index and id are read before FillMessages rebuilds the list, because the reload
                ' replaces the selected items.
                intMessageIndex = lstViewMessages.SelectedItems(0).Index
                Dim intId As Integer = lstViewMessages.SelectedItems(0).Tag
                Call ReadMsg(intId)
                intMessageID = intId
                Call FillMessages(intMessageFolder, 0)
                lstViewMessages.Focus()
                If intMessageFolder = 8 Then ' drafts
                    Dim frmNewEditC As New frmCreateMessageSimulator_En(eMessageState.Update)
                Else
                    Dim frmOpenMessageC As New frmOpenMessageSimulator_En(intMessageFolder, intId)
                End If
                intMsgId = intId
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Accepts any drag over the list as a Move, whatever its data format.
    ''' </summary>
    Private Sub lstViewMessages_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstViewMessages.DragEnter
        Try
            ' The Move effect is setted for elements dragged over the list.
            e.Effect = DragDropEffects.Move
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Acts only when at least one row is selected. A right click returns before any drag starts. A
    ''' left single click starts a drag, and a second click is forwarded to the double-click
    ''' handler. Example: selected rows whose last columns read 12 and 15 produce the drag text
    ''' "12;15;".
    ''' </summary>
    Private Sub lstViewMessages_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstViewMessages.MouseDown
        Try
            If lstViewMessages.SelectedItems.Count > 0 Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim myPos As Point
                    myPos = New Point
                    myPos.X = e.X
                    myPos.Y = e.Y

                    Exit Sub
                End If

                Select Case e.Clicks
                    Case 1  ' single click to drag and drop

                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            Dim strData As String = ""
                            For Each itm As ListViewItem In lstViewMessages.SelectedItems
                                ' The last subitem holds the key that the tree's drop handler
                                ' passes to OutlookDB.MoveMsg, so that column must stay last in
                                ' the list layout.
                                strData &= itm.SubItems(itm.SubItems.Count - 1).Text & ";"
                            Next

                            ' DoDragDrop blocks until the drop ends. Offering only Move matches
                            ' the tree's exact AllowedEffect test.
                            lstViewMessages.DoDragDrop(strData, DragDropEffects.Move)
                        End If

                    Case 2 ' double click to open the message
                        lstViewMessages_DoubleClick(sender, e)

                End Select

            End If
        Catch ex As Exception
        End Try

    End Sub


#End Region


#Region "New"

    ''' <summary>
    ''' Errors are reported through objEx with code 37; the handlers below use codes 38 to 43 in
    ''' order.
    ''' </summary>
    Private Sub btnNewEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEmail.Click
        Try

            Dim frmNew As New frmCreateMessageSimulator_En(eMessageState.[New])
            frmNew.Show()

        Catch ex As Exception
            objEx.DoMyExceptionEvent("37:" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Fires on any click on the strip and dispatches on the first item whose Selected flag is set,
    ''' checking items 0 to 4 in order. If none is selected, nothing happens.
    ''' </summary>
    Private Sub cmsNewItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsNewItems.Click
        Try
            If cmsNewItems.Items(0).Selected Then
                btnNewEmail_Click(sender, e)
            ElseIf cmsNewItems.Items(1).Selected Then
                btnNewAppointment_Click(sender, e)
            ElseIf cmsNewItems.Items(2).Selected Then
                btnNewMeeting_Click(sender, e)
            ElseIf cmsNewItems.Items(3).Selected Then
                btnHomeContactNew_Click(sender, e)
            ElseIf cmsNewItems.Items(4).Selected Then
                btnNewTask_Click(sender, e)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("38:" & ex.Message)

        End Try
    End Sub

#End Region

#Region "Reply, Reply All, Forward"

    ''' <summary>
    ''' Acts only with exactly one row selected. The reply form's To box gets the original sender
    ''' appended, and its subject gets a "Re: " prefix. Here intMessageID is stored before the form
    ''' is created, whereas Forward stores it after creation but before Show.
    ''' </summary>
    Private Sub btnReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReply.Click

        Try

            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intId As Integer = lstViewMessages.SelectedItems(0).Tag
                Dim dt As DataTable = GetOneMessage(intId)
                intMessageID = intId
                Dim frmNewReply As New frmCreateMessageSimulator_En(eMessageState.Reply)
                ' &= appends to whatever text the new form's To box already holds.
                frmNewReply.txtTo.Text &= dt.Rows(0).Item("msgFrom")
                frmNewReply.txtSubject.Text = "Re: " & dt.Rows(0).Item("msgSubject")
                frmNewReply.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("39:" & ex.Message)

        End Try

    End Sub
    Private Sub btnReplyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplyAll.Click
        Try
            ' Reuses the single-reply path, so the form receives only the original sender.
            btnReply_Click(sender, e)

        Catch ex As Exception
            objEx.DoMyExceptionEvent("40:" & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Copies only the subject, with a "Fw: " prefix; the recipient boxes are not filled here.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        Try
            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intId As Integer = lstViewMessages.SelectedItems(0).Tag
                Dim dt As DataTable = GetOneMessage(intId)
                Dim frmNewForward As New frmCreateMessageSimulator_En(eMessageState.Forwared)
                intMessageID = intId
                frmNewForward.txtSubject.Text = "Fw: " & dt.Rows(0).Item("msgSubject")

                frmNewForward.Show()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("41:" & ex.Message)

        End Try

    End Sub

#End Region

#Region "Delete"

    ''' <summary>
    ''' Reads the first selected row's index before any deletion and passes it to FillMessages
    ''' afterwards. With no selection, SelectedItems(0) throws and the error is reported as code 42.
    ''' In Deleted Items (folder 7), the prompt uses key 41 and DeleteMsg gets True; elsewhere it
    ''' uses key 19 and False.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intCurrentRow As Integer
        Try
            intCurrentRow = lstViewMessages.SelectedItems(0).Index
            Dim intId As Integer = lstViewMessages.SelectedItems(0).Tag
            If intMessageFolder = 7 Then 'deleted folder

                If EVVENIXMessage.Show(objGlobalKeys.GetKey(41, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then

                    ' SelectedItems is not rebuilt until FillMessages runs below, so every
                    ' selected row is visited.
                    For Each lvitm As ListViewItem In lstViewMessages.SelectedItems
                        DeleteMsg(lvitm.Tag, True)
                    Next
                End If
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(19, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = Windows.Forms.DialogResult.Yes Then
                    For Each lvitm As ListViewItem In lstViewMessages.SelectedItems
                        DeleteMsg(lvitm.Tag, False)
                    Next
                End If
            End If

            ' The folder is reloaded, and the buttons below rebuilt, even when the user answers
            ' No.
            Call FillMessages(intMessageFolder, intCurrentRow)
            Call checkToOpen()
            CreateToolsCalendarEmailsButtons()


        Catch ex As Exception
            objEx.DoMyExceptionEvent("42:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "Address book"

    Private Sub btnAddressBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click
        Try
            ' frmAddressBook is the form's default instance, so repeated clicks show the same
            ' window.
            frmAddressBook.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("43:" & ex.Message)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Shared, so it reaches the window through the default instance
    ''' My.Forms.frmOutLookMainSimulator_En rather than Me. It clears bolSearhFolders, shows the
    ''' search box, disposes every UserControl in the message panel, and docks a new contact-buttons
    ''' control to fill the panel.
    ''' </summary>
    Public Shared Sub DeleteUserControlHomeContactDetailButtons()
        Try
            My.Forms.frmOutLookMainSimulator_En.bolSearhFolders = False
            My.Forms.frmOutLookMainSimulator_En.txtSearch.Visible = True
            ' Iterates a copy of Controls because Dispose removes each control from the panel,
            ' which would otherwise change the collection during enumeration.
            For Each ctl As Object In New System.Collections.ArrayList(My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls)
                If TypeOf ctl Is UserControl Then
                    ctl.dispose()
                End If
            Next
            Dim ucContactButtons As New UserControlHomeContactDetailButtons_En
            ucContactButtons.Dock = DockStyle.Fill
            My.Forms.frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(ucContactButtons)
        Catch ex As Exception
        End Try
    End Sub

End Class
