' Drives the mail side of the Outlook-style form: it rebuilds the folder tree from OutlookDB
' folder rows, fills the message list for one folder, enables toolbar buttons from the current
' selection, and deletes folders or messages. Delete requests go through DeleteFolderOrMessage,
' which uses conActiveControl to choose between DeleteFolder and message deletion; both then
' redraw through LoadFolders or FillMessages. Node Tag values carry folder ids from fld_ID, and
' checkToOpen and DeleteFolder read them back to tell protected folders from user folders. Every
' method catches its own exceptions and hands the message to objEx.DoMyExceptionEvent with a
' numeric prefix that identifies the method.
Imports System.Data.SqlServerCe
Imports ComponentFactory.Krypton.Toolkit
Imports FenlaNia.UnhandledExceptionRegister
Partial Public Class frmOutLookMainSimulator_En
    Inherits KryptonForm

    ''' <summary>
    ''' Receives every exception caught in this part of the form, as a prefixed message such as
    ''' "19:" followed by the exception text.
    ''' </summary>
    Private objEx As cls_Exception
    ''' <summary>
    ''' DeleteFolderOrMessage compares this with treeViewMailFolders; any other value, including
    ''' Nothing, makes Delete act on the selected messages.
    ''' </summary>
    Dim conActiveControl As Control
    Dim SelectedNode As TreeNode

    ''' <summary>
    ''' checkToOpen enables these message toolbar buttons as a group; btnPrint is a check button
    ''' while the rest are plain or drop buttons.
    ''' </summary>
    Private WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnIgnore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReplyAll As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnForward As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMore As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMove As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnUnreadRead As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    ''' <summary>
    ''' These three folder buttons are enabled only when the selected mail folder's id falls outside
    ''' 2 to 9.
    ''' </summary>
    Private WithEvents btnProcedureRenameFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnProcedureMoveFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnProcedureDeleteFolder As ComponentFactory.Krypton.Toolkit.KryptonButton

#Region "Functions"
    ''' <summary>
    ''' Makes two independent decisions. Folder buttons: a selected node with Tag 5 disables them
    ''' and Tag 12 enables them; with no node selected they keep their current state. Message
    ''' buttons: all fourteen are enabled only when at least one message is selected and
    ''' intMessageFolder is above 2, so a selection in folder 2 still disables them all.
    ''' </summary>
    Private Sub checkToOpen()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                If treeViewMailFolders.SelectedNode.Tag >= 2 And treeViewMailFolders.SelectedNode.Tag <= 9 Then
                    btnProcedureRenameFolder.Enabled = False
                    btnProcedureMoveFolder.Enabled = False
                    btnProcedureDeleteFolder.Enabled = False
                Else
                    btnProcedureRenameFolder.Enabled = True
                    btnProcedureMoveFolder.Enabled = True
                    btnProcedureDeleteFolder.Enabled = True
                End If
            End If
            If lstViewMessages.SelectedItems.Count > 0 And intMessageFolder > 2 Then
                btnIgnore.Enabled = True
                btnDelete.Enabled = True
                btnReply.Enabled = True
                btnReplyAll.Enabled = True
                btnForward.Enabled = True
                btnMeeting.Enabled = True
                btnMore.Enabled = True
                btnMove.Enabled = True
                btnOneNote.Enabled = True
                btnUnreadRead.Enabled = True
                btnCategorize.Enabled = True
                btnFollowUp.Enabled = True
                btnSaveAs.Enabled = True
                btnPrint.Enabled = True
            Else
                btnIgnore.Enabled = False
                btnDelete.Enabled = False
                btnReply.Enabled = False
                btnReplyAll.Enabled = False
                btnForward.Enabled = False
                btnMeeting.Enabled = False
                btnMore.Enabled = False
                btnMove.Enabled = False
                btnOneNote.Enabled = False
                btnUnreadRead.Enabled = False
                btnCategorize.Enabled = False
                btnFollowUp.Enabled = False
                btnSaveAs.Enabled = False
                btnPrint.Enabled = False
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("18:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With bCheckEmpty False the mail tree is always rebuilt. With True it rebuilds whichever tree
    ''' has a selected node, checking the mail tree first, and does nothing if neither has a
    ''' selection. The parameter is ByRef but is only read here.
    ''' </summary>
    Public Sub LoadFolders(Optional ByRef bCheckEmpty As Boolean = True)
        If bCheckEmpty = False Then
            Try
                treeViewMailFolders.Nodes.Clear()
                Dim tbl As DataTable
                Dim i As Integer
                ' Rows whose fld_Parent is 0 become top-level nodes; each other row is added under
                ' the node that InternetDB.GetParentNode returns for its parent id, given the tree
                ' as it stands when that row is reached.
                tbl = OutlookDB.GetOutFolders(0)
                For i = 0 To tbl.Rows.Count - 1
                    If tbl.Rows(i).Item("fld_Parent") = 0 Then
                        Dim Parentnode As New TreeNode
                        Parentnode = treeViewMailFolders.Nodes.Add(tbl.Rows(i).Item("fld_Name"))
                        ' The folder id stored in Tag is what checkToOpen and DeleteFolder compare
                        ' against 2, 7 and 9.
                        Parentnode.Tag = tbl.Rows(i).Item("fld_ID")
                        Parentnode.ImageIndex = tbl.Rows(i).Item("fld_img")
                        Parentnode.SelectedImageIndex = tbl.Rows(i).Item("fld_img")
                    Else
                        Dim Parentnode As New TreeNode
                        Parentnode = InternetDB.GetParentNode(tbl.Rows(i).Item("fld_Parent"), treeViewMailFolders)
                        Dim childnode As New TreeNode
                        childnode = Parentnode.Nodes.Add(CStr(tbl.Rows(i).Item("fld_Name")))
                        childnode.Tag = tbl.Rows(i).Item("fld_ID")
                        childnode.ImageIndex = tbl.Rows(i).Item("fld_img")
                        childnode.SelectedImageIndex = tbl.Rows(i).Item("fld_img")
                    End If
                Next i
                If treeViewMailFolders.Nodes IsNot Nothing Then treeViewMailFolders.ExpandAll()
            Catch ex As Exception
                objEx.DoMyExceptionEvent("19:" + ex.Message)
            End Try
        Else
            ' This branch repeats the unconditional rebuild above, but only when the mail tree has
            ' a selection.
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Try
                    treeViewMailFolders.Nodes.Clear()
                    Dim tbl As DataTable
                    Dim i As Integer
                    tbl = OutlookDB.GetOutFolders(0)
                    For i = 0 To tbl.Rows.Count - 1
                        If tbl.Rows(i).Item("fld_Parent") = 0 Then
                            Dim Parentnode As New TreeNode
                            Parentnode = treeViewMailFolders.Nodes.Add(tbl.Rows(i).Item("fld_Name"))
                            Parentnode.Tag = tbl.Rows(i).Item("fld_ID")
                            Parentnode.ImageIndex = tbl.Rows(i).Item("fld_img")
                            Parentnode.SelectedImageIndex = tbl.Rows(i).Item("fld_img")
                        Else
                            Dim Parentnode As New TreeNode
                            Parentnode = InternetDB.GetParentNode(tbl.Rows(i).Item("fld_Parent"), treeViewMailFolders)
                            Dim childnode As New TreeNode
                            childnode = Parentnode.Nodes.Add(CStr(tbl.Rows(i).Item("fld_Name")))
                            childnode.Tag = tbl.Rows(i).Item("fld_ID")
                            childnode.ImageIndex = tbl.Rows(i).Item("fld_img")
                            childnode.SelectedImageIndex = tbl.Rows(i).Item("fld_img")
                        End If
                    Next i
                    If treeViewMailFolders.Nodes IsNot Nothing Then treeViewMailFolders.ExpandAll()
                Catch ex As Exception
                    objEx.DoMyExceptionEvent("19:" + ex.Message)
                End Try
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                Try
                    trContactsFolders.Nodes.Clear()
                    Call LoadContactsFolders()
                    If trContactsFolders.Nodes IsNot Nothing Then trContactsFolders.ExpandAll()
                Catch ex As Exception
                    objEx.DoMyExceptionEvent("19:" + ex.Message)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only mail folders with id above 9 and contact folders with id above 2 can be removed. A mail
    ''' folder directly under folder 7 is deleted outright after confirmation; any other user mail
    ''' folder is moved under folder 7. Example: folder 12 under parent 7 calls DeleteOutFolder(12),
    ''' while folder 12 under parent 3 calls MoveFolder(12, 7). Contact folders are deleted
    ''' directly.
    ''' </summary>
    Private Sub DeleteFolder()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim FolderName As String = treeViewMailFolders.SelectedNode.Text
                Dim intFolderId As Integer = treeViewMailFolders.SelectedNode.Tag
                If intFolderId > 9 Then
                    If treeViewMailFolders.SelectedNode.Parent.Tag = 7 Then
                        ' Key 36 is split at each "@"; the folder name goes between the first two
                        ' pieces and any later pieces are dropped. Example: "Delete @?" with
                        ' folder "Work" gives "Delete Work?"; with no "@" the text is shown as is.
                        Dim myMessage As String() = objGlobalKeys.GetKey(36, EVVENIXLanguage.[Nothing]).Split("@")
                        Dim strMessage As String
                        If myMessage.Length > 1 Then
                            strMessage = myMessage(0) + FolderName + myMessage(1)
                        Else
                            strMessage = myMessage(0)
                        End If
                        ' Each "###" in the text becomes a line break.
                        strMessage = strMessage.Replace("###", vbNewLine)
                        ' vbYes has the same value as DialogResult.Yes, so this test matches the
                        ' Yes button.
                        If MessageBox.Show(strMessage, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = vbYes Then
                            OutlookDB.DeleteOutFolder(intFolderId)

                            ' Rebuilding the tree reloads it from the database so the deleted
                            ' folder disappears; because the mail tree still has a selection, the
                            ' True argument takes the mail branch.
                            Call LoadFolders(True)
                        End If
                    Else
                        ' Key 37 marks the folder name with "@@@" instead of the single "@" used
                        ' by key 36.
                        Dim strMessage As String = objGlobalKeys.GetKey(37, EVVENIXLanguage.[Nothing]).Replace("@@@", FolderName)
                        strMessage = strMessage.Replace("###", vbNewLine)
                        If MessageBox.Show(strMessage, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = vbYes Then
                            OutlookDB.MoveFolder(intFolderId, 7)
                            Call LoadFolders(True)
                        End If
                    End If
                End If
            ElseIf trContactsFolders.SelectedNode IsNot Nothing Then
                Dim FolderName As String = trContactsFolders.SelectedNode.Text
                Dim intFolderId As Integer = trContactsFolders.SelectedNode.Tag
                ' Contact folder ids 1 and 2 are never deleted.
                If intFolderId > 2 Then
                    Dim myMessage As String() = objGlobalKeys.GetKey(36, EVVENIXLanguage.[Nothing]).Split("@")
                    Dim strMessage As String
                    If myMessage.Length > 1 Then
                        strMessage = myMessage(0) + FolderName + myMessage(1)
                    Else
                        strMessage = myMessage(0)
                    End If
                    strMessage = strMessage.Replace("###", vbNewLine)
                    If MessageBox.Show(strMessage, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = vbYes Then
                        OutlookDB.DeleteContactFolder(intFolderId)
                        Call LoadFolders(True)
                    End If
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("20:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the list and the To, From and Subject labels, then adds one item per row from
    ''' getMessages. Each visible column's header text is mapped by getColHeder to a table field.
    ''' Column 0 creates the item, column 2 also gets a follow-up icon, and every item ends with an
    ''' extra subitem and Tag holding msgID. Afterwards the item at intSelectedItem is selected,
    ''' clamped to the last item.
    ''' </summary>
    Public Sub FillMessages(ByVal intFolderID As Integer, Optional ByVal intSelectedItem As Integer = 0)
        Try
            lstViewMessages.Items.Clear()
            lblTo.Text = Nothing
            lblFrom.Text = Nothing
            lblSubject.Text = Nothing
            ' Both image lists are set to imgListMessages, so the indices 3 to 8 below refer to
            ' that list.
            lstViewMessages.LargeImageList = imgListMessages
            lstViewMessages.SmallImageList = imgListMessages
            Dim tbl As DataTable
            Dim i As Integer, j As Integer
            Dim ColumnText As String
            Dim NewItem As ListViewItem
            Dim itemRow As Integer
            tbl = OutlookDB.getMessages(intFolderID)
            For i = 0 To tbl.Rows.Count - 1
                For j = 0 To lstViewMessages.Columns.Count - 1
                    ColumnText = lstViewMessages.Columns.Item(j).Text
                    If j = 0 Then
                        ' Prefixing "" turns a DBNull field into an empty string instead of
                        ' failing on the conversion.
                        NewItem = lstViewMessages.Items.Add("" & tbl.Rows(i).Item(getColHeder(ColumnText).Item(1)))
                        ' Read messages get image 4 and unread ones image 5.
                        If CBool(tbl.Rows(i).Item("msgRead")) Then
                            NewItem.ImageIndex = 4
                        Else
                            NewItem.ImageIndex = 5
                        End If
                    ElseIf j = 2 Then
                        lstViewMessages.Items(i).SubItems.Add("" & tbl.Rows(i).Item(getColHeder(ColumnText).Item(1)))
                        ' A null or zero follow-up id is changed to 1 in the loaded table before
                        ' the comparisons below.
                        If CheckNull(tbl.Rows(i).Item("msgfollowup_ID")) = 0 Then
                            tbl.Rows(i).Item("msgfollowup_ID") = 1
                        End If
                        ' FollowUpClear maps to image 3; Today, WithoutDate and Special map to 6;
                        ' Tomorow to 7; ThisWeek and NextWeek to 8; any other value keeps 0.
                        itemRow = 0
                        If tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpClear Then
                            itemRow = 3
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpToday Then
                            itemRow = 6
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpTomorow Then
                            itemRow = 7
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpThisWeek Then
                            itemRow = 8
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpNextWeek Then
                            itemRow = 8
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpWithoutDate Then
                            itemRow = 6
                        ElseIf tbl.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpSpecial Then
                            itemRow = 6
                        End If
                        ' Row i is both the table row and the list item index, because the list
                        ' was cleared first and items are added in row order.
                        Call ListView_SetSubItemImageIndex(lstViewMessages.Handle, i, lstViewMessages.Columns.Item(j).Index, itemRow)
                    Else
                        lstViewMessages.Items(i).SubItems.Add("" & tbl.Rows(i).Item(getColHeder(ColumnText).Item(1)))
                    End If
                Next j
                ' This subitem comes after all the columns, so it is stored even when there is no
                ' visible msgID column.
                lstViewMessages.Items(i).SubItems.Add("" & tbl.Rows(i).Item("msgID"))
                lstViewMessages.Items(i).Tag = tbl.Rows(i).Item("msgID")
            Next i
            If lstViewMessages.Items.Count > 0 Then
                ' Math.Min keeps the requested index in range. Example: with 5 items and
                ' intSelectedItem 7, the item at index 4 is selected.
                lstViewMessages.Items.Item(Math.Min(intSelectedItem, lstViewMessages.Items.Count - 1)).Selected = True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("21:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes "&lt; " and "&gt; " from the header text, then matches the English caption or its
    ''' Arabic counterpart. It returns a two-item ArrayList: item 0 is the column header control and
    ''' item 1 is the table field name. Text that matches no case returns a new empty ColumnHeader
    ''' and an empty field name. On an exception it returns Nothing.
    ''' </summary>
    Public Function getColHeder(ByVal strColText As String) As ArrayList
        Try
            Dim colHeader As New ColumnHeader
            Dim strColName As String = ""
            strColText = strColText.Replace("< ", "")
            strColText = strColText.Replace("> ", "")
            Select Case strColText
                Case "Follow Up", "متابعة"
                    colHeader = Me.colPriority
                    strColName = "msgProirity"
                Case "Attachment", "&"
                    colHeader = Me.colAttachment
                    strColName = "msgAttachment"
                Case "Flag", "%"
                    colHeader = Me.colFlag
                    strColName = "msfFalg"
                Case "From", "من"
                    colHeader = Me.colFrom
                    strColName = "msgFrom"
                Case "Subject", "الموضوع"
                    colHeader = Me.colSubject
                    strColName = "msgSubject"
                Case "Received", "إستلام"
                    colHeader = Me.colRecevied
                    strColName = "msgRecieved"
                Case "Accounts", "حساب"
                    colHeader = Me.colAccounts
                    strColName = "msgAccount"
                Case "Size", "حجم"
                    colHeader = Me.colSize
                    strColName = "msgSize"
                Case "Sent", "تاريخ الارسال"
                    colHeader = Me.colSent
                    strColName = "msgSent"
                Case "To", "إلى"
                    colHeader = Me.colTo
                    strColName = "msgTo"
                Case "Watch/Ignore", "مراقبة و تجاهل"
                    colHeader = Me.colWatchIgnore
                    strColName = "msgWatchIgnor"
                Case "msgID"
                    colHeader = Me.colMsgId
                    strColName = "msgID"
            End Select
            Dim arrlst As New ArrayList
            arrlst.Add(colHeader)
            arrlst.Add(strColName)
            Return arrlst
        Catch ex As Exception
            objEx.DoMyExceptionEvent("22:" + ex.Message)
            Return Nothing
        End Try
    End Function
    Public Sub LoadContacts()
        Try

        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Delete goes to DeleteFolder when the mail tree was the active control, and DeleteFolder then
    ''' handles whichever tree has a selection. Otherwise, after the key 41 confirmation, every
    ''' selected message is deleted. In folder 7 DeleteMsg gets True and elsewhere False. The same
    ''' folder is then refilled.
    ''' </summary>
    Public Sub DeleteFolderOrMessage()
        Try
            If conActiveControl Is treeViewMailFolders Then
                Call DeleteFolder()
            Else
                If EVVENIXMessage.Show(objGlobalKeys.GetKey(41, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = DialogResult.Yes Then
                    ' The index of the first selected item is kept so the refill selects whatever
                    ' item moves into that position. Example: deleting index 3 of 6 selects the
                    ' former index 4; deleting the last item selects the new last item through the
                    ' clamp in FillMessages.
                    Dim intCurIndex As Integer = lstViewMessages.SelectedItems.Item(0).Index
                    Dim intMsgId As Integer = lstViewMessages.SelectedItems.Item(0).Tag
                    If intMessageFolder = 7 Then
                        ' Every selected item's Tag, which holds its msgID from FillMessages, is
                        ' passed to DeleteMsg.
                        For Each item As ListViewItem In lstViewMessages.SelectedItems
                            OutlookDB.DeleteMsg(item.Tag, True)
                        Next
                    Else
                        For Each item As ListViewItem In lstViewMessages.SelectedItems
                            OutlookDB.DeleteMsg(item.Tag, False)
                        Next
                    End If
                    FillMessages(intMessageFolder, intCurIndex)
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" + ex.Message)
        End Try
    End Sub
#End Region
End Class
