' Builds and maintains the mail folder tree and message list of a form that imitates a mail
' client, reading folders and messages from OutlookDB tables. LoadFolders rebuilds the tree from
' folder rows. The AfterSelect handler maps the chosen node to a folder ID, keeps it in
' intMessageFolder and calls FillMessages, which fills the list column by column, using
' getColHeder to turn each header caption into a table field name. DeleteFolderOrMessage sends
' work to DeleteFolder when the folder tree is the active control; otherwise it deletes the
' selected messages and refills the list at the old position. Errors go to objEx with a numeric
' prefix for each method.
Imports System.Resources
Imports System.Collections
Imports System.Resources.ResourceManager
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data.OleDb
Partial Public Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Image list shared by the message list's large and small views. FillMessages uses image 4 for
    ''' read and 5 for unread rows, and images 3, 6, 7 and 8 for follow-up flags.
    ''' </summary>
    Friend WithEvents imgListMessages As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Column headers that getColHeder returns, paired with the table field for each caption.
    ''' </summary>
    Friend WithEvents colPriority As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAttachment As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFlag As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFrom As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSubject As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRecevied As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAccounts As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSent As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWatchIgnore As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMsgId As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Stays False until the first AfterSelect event has passed, so that first selection loads no
    ''' messages; after that it stays True.
    ''' </summary>
    Dim bolActiveSelect As Boolean
    ''' <summary>
    ''' Compared with treeViewMailFolders in DeleteFolderOrMessage to decide whether a delete
    ''' targets a folder or messages.
    ''' </summary>
    Dim conActiveControl As Control

    ''' <summary>
    ''' With bCheckEmpty False the mail tree is always rebuilt. With True, the mail tree is rebuilt
    ''' only when it has a selected node; otherwise the contacts tree is rebuilt if it has one, and
    ''' if neither has a selection nothing happens.
    ''' </summary>
    Public Sub LoadFolders(Optional ByRef bCheckEmpty As Boolean = True)
        If bCheckEmpty = False Then
            Try
                treeViewMailFolders.Nodes.Clear()
                ' Each row gives a folder's ID, parent ID, caption and image index.
                Dim tblFolders As DataTable = OutlookDB.GetOutFolders(0)

                For intFolder As Integer = 0 To tblFolders.Rows.Count - 1

                    ' A parent ID of 0 marks a top-level folder.
                    If tblFolders.Rows(intFolder).Item("fld_Parent") = 0 Then

                        Dim newNode1 As TreeNode = New TreeNode()
                        Dim newNode11 As TreeNode = treeViewMailFolders.Nodes.Add(tblFolders.Rows(intFolder).Item("fld_Name"))
                        ' The Tag keeps the folder ID, which DeleteFolder and the AfterSelect
                        ' handler read back.
                        newNode11.Tag = tblFolders.Rows(intFolder).Item("fld_ID")
                        newNode11.ImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))
                        newNode11.SelectedImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))

                    Else

                        Dim newNode As TreeNode = New TreeNode()
                        ' The parent is looked up in the tree as it has been built so far, so the
                        ' parent's row must come before its children in the table.
                        newNode = InternetDB.GetParentNode(CInt(tblFolders.Rows(intFolder).Item("fld_Parent")), treeViewMailFolders)
                        Dim setNode As TreeNode = New TreeNode()
                        setNode = newNode.Nodes.Add(CStr(tblFolders.Rows(intFolder).Item("fld_Name")))
                        setNode.Tag = tblFolders.Rows(intFolder).Item("fld_ID")
                        ' Both image indexes get the same value, so the icon does not change when
                        ' the node is selected.
                        setNode.ImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))
                        setNode.SelectedImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))


                    End If
                Next


                ' ExpandAll opens every level, so nested folders show without clicking.
                If treeViewMailFolders.Nodes IsNot Nothing Then treeViewMailFolders.ExpandAll()
            Catch ex As Exception
                objEx.DoMyExceptionEvent("19:" & ex.Message)
            End Try
        Else
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Try
                    treeViewMailFolders.Nodes.Clear()
                    Dim tblFolders As DataTable = OutlookDB.GetOutFolders(0)

                    For intFolder As Integer = 0 To tblFolders.Rows.Count - 1

                        If tblFolders.Rows(intFolder).Item("fld_Parent") = 0 Then

                            Dim newNode1 As TreeNode = New TreeNode()
                            Dim newNode11 As TreeNode = treeViewMailFolders.Nodes.Add(tblFolders.Rows(intFolder).Item("fld_Name"))
                            newNode11.Tag = tblFolders.Rows(intFolder).Item("fld_ID")
                            newNode11.ImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))
                            newNode11.SelectedImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))

                        Else

                            Dim newNode As TreeNode = New TreeNode()
                            newNode = InternetDB.GetParentNode(CInt(tblFolders.Rows(intFolder).Item("fld_Parent")), treeViewMailFolders)
                            Dim setNode As TreeNode = New TreeNode()
                            setNode = newNode.Nodes.Add(CStr(tblFolders.Rows(intFolder).Item("fld_Name")))
                            setNode.Tag = tblFolders.Rows(intFolder).Item("fld_ID")
                            setNode.ImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))
                            setNode.SelectedImageIndex = CInt(tblFolders.Rows(intFolder).Item("fld_img"))


                        End If
                    Next
                    If treeViewMailFolders.Nodes IsNot Nothing Then treeViewMailFolders.ExpandAll()
                Catch ex As Exception
                    objEx.DoMyExceptionEvent("19:" & ex.Message)
                End Try
            Else

                ' Reached only when no mail folder is selected, which is how a delete in the
                ' contacts tree gets its contacts tree rebuilt.
                If trContactsFolders.SelectedNode IsNot Nothing Then
                    Try
                        trContactsFolders.Nodes.Clear()
                        LoadContactsFolders()
                        If trContactsFolders.Nodes IsNot Nothing Then trContactsFolders.ExpandAll()
                    Catch ex As Exception
                        objEx.DoMyExceptionEvent("19:" & ex.Message)
                    End Try

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A mail folder is deleted only when one is selected. Otherwise the selected contacts folder
    ''' is the target.
    ''' </summary>
    Private Sub DeleteFolder()
        Try
            If treeViewMailFolders.SelectedNode IsNot Nothing Then
                Dim strText As String = treeViewMailFolders.SelectedNode.Text
                Dim intID As Integer = treeViewMailFolders.SelectedNode.Tag

                ' IDs up to 9 are never deleted or moved; the AfterSelect handler shows that 4 to
                ' 9 are the fixed folders Inbox through Junk-Email.
                If intID > 9 Then
                    ' Folder 7 is Deleted Items. A folder already under it is removed for good,
                    ' and any other folder is moved there.
                    If treeViewMailFolders.SelectedNode.Parent.Tag = 7 Then

                        ' The caption for key 36 is split on "@" so the folder name can go between
                        ' its two parts. For example "Delete @ now?" with folder "Old" gives
                        ' "Delete Old now?". With no "@", only the caption is shown.
                        Dim arrText() As String = objGlobalKeys.GetKey(36, EVVENIXLanguage.[Nothing]).Split("@")
                        Dim strToDisplay As String

                        If arrText.Length > 1 Then
                            strToDisplay = arrText(0) & strText & arrText(1)
                        Else
                            strToDisplay = arrText(0)
                        End If

                        ' "###" in the caption marks a line break.
                        strToDisplay = strToDisplay.Replace("###", vbCrLf)

                        If MessageBox.Show(strToDisplay, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            OutlookDB.DeleteOutFolder(intID)
                            ' The mail tree still has its selection here, so LoadFolders(True)
                            ' rebuilds the mail tree.
                            LoadFolders(True)
                        End If

                    Else
                        ' Key 37 uses "@@@" as the place for the folder name, not a split.
                        Dim strToDisplay As String = objGlobalKeys.GetKey(37, EVVENIXLanguage.[Nothing]).Replace("@@@", strText)

                        strToDisplay = strToDisplay.Replace("###", vbCrLf)
                        If MessageBox.Show(strToDisplay, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            ' Moves the folder under Deleted Items (ID 7) and keeps the folder
                            ' itself.
                            OutlookDB.MoveFolder(intID, 7)
                            LoadFolders(True)
                        End If

                    End If
                End If
            Else
                If trContactsFolders.SelectedNode IsNot Nothing Then
                    Dim strText As String = trContactsFolders.SelectedNode.Text
                    Dim intID As Integer = trContactsFolders.SelectedNode.Tag

                    ' Contacts folder IDs 1 and 2 cannot be deleted.
                    If intID > 2 Then

                        Dim arrText() As String = objGlobalKeys.GetKey(36, EVVENIXLanguage.[Nothing]).Split("@")
                        Dim strToDisplay As String

                        If arrText.Length > 1 Then
                            strToDisplay = arrText(0) & strText & arrText(1)
                        Else
                            strToDisplay = arrText(0)
                        End If

                        strToDisplay = strToDisplay.Replace("###", vbCrLf)

                        If MessageBox.Show(strToDisplay, "Microsoft Outlook 2013", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            OutlookDB.DeleteContactFolder(intID)
                            ' The mail tree has no selection in this branch, so LoadFolders(True)
                            ' rebuilds the contacts tree.
                            LoadFolders(True)
                        End If

                    End If

                End If

            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("20:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' intSelectedItem is the row to select once the list is filled. A value past the end selects
    ''' the last row.
    ''' </summary>
    Public Sub FillMessages(ByVal intFolderID As Integer, Optional ByVal intSelectedItem As Integer = 0)
        Try
            ' Clearing first keeps item index i equal to table row i, and Items(i) below depends
            ' on that.
            lstViewMessages.Items.Clear()
            Me.lblTo.Text = Nothing
            Me.lblFrom.Text = Nothing
            Me.lblSubject.Text = Nothing
            Dim tmpLstItem As ListViewItem
            Dim i As Integer
            Dim k As Integer
            Dim strClnName As String
            lstViewMessages.LargeImageList = imgListMessages
            lstViewMessages.SmallImageList = imgListMessages


            Dim tblMessages As DataTable = OutlookDB.getMessages(intFolderID)
            For i = 0 To tblMessages.Rows.Count - 1

                ' Each column's header caption picks its field through getColHeder, so the column
                ' order on screen sets the sub-item order.
                For k = 0 To lstViewMessages.Columns.Count - 1
                    strClnName = lstViewMessages.Columns(k).Text

                    If k = 0 Then

                        ' Column 0 creates the list item; every later column adds a sub-item to
                        ' it.
                        tmpLstItem = lstViewMessages.Items.Add("" & tblMessages.Rows(i).Item(getColHeder(strClnName).Item(1)))

                        If tblMessages.Rows(i).Item("msgRead") Then
                            tmpLstItem.ImageIndex = 4
                        Else

                            tmpLstItem.ImageIndex = 5
                        End If

                    ElseIf k = 2 Then

                        lstViewMessages.Items(i).SubItems.Add("" & tblMessages.Rows(i).Item(getColHeder(strClnName).Item(1)))

                        Dim intColIndex As Integer = 0

                        ' A follow-up ID for which CheckNull gives 0 is written back as 1 in the
                        ' table row before the flag image is chosen.
                        If CheckNull(tblMessages.Rows(i).Item("msgfollowup_ID")) = 0 Then
                            tblMessages.Rows(i).Item("msgfollowup_ID") = 1
                        End If

                        ' Flag images: clear gives 3; today, no date and special give 6; tomorrow
                        ' gives 7; this week and next week give 8. Any other value keeps image 0.
                        If tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpClear Then
                            intColIndex = 3

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpToday Then
                            intColIndex = 6

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpTomorow Then
                            intColIndex = 7

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpThisWeek Then
                            intColIndex = 8

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpNextWeek Then
                            intColIndex = 8

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpWithoutDate Then
                            intColIndex = 6

                        ElseIf tblMessages.Rows(i).Item("msgfollowup_ID") = FollowUpMessage.FollowUpSpecial Then
                            intColIndex = 6

                        End If

                        ' Sets the image for sub-item i in column k through the list view's window
                        ' handle.
                        ListView_SetSubItemImageIndex(Me.lstViewMessages.Handle, i, Me.lstViewMessages.Columns(k).Index, intColIndex)

                    Else

                        lstViewMessages.Items(i).SubItems.Add("" & tblMessages.Rows(i).Item(getColHeder(strClnName).Item(1)))
                    End If


                Next
                ' One more sub-item holding msgID is added after the header-driven columns, and
                ' the Tag keeps the ID used by DeleteFolderOrMessage.
                lstViewMessages.Items(i).SubItems.Add("" & tblMessages.Rows(i).Item("msgID"))
                lstViewMessages.Items(i).Tag = tblMessages.Rows(i).Item("msgID")
            Next
            If lstViewMessages.Items.Count > 0 Then
                ' Clamps the requested row. For example, a request for row 5 with 3 items selects
                ' row 2.
                lstViewMessages.Items(Math.Min(intSelectedItem, lstViewMessages.Items.Count - 1)).Selected = True
            End If

        Catch ex As Exception
            objEx.DoMyExceptionEvent("21:" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Returns a two-item list: the matching ColumnHeader at index 0 and the message table field
    ''' name at index 1. Captions are matched in English or Arabic. If nothing matches, both items
    ''' keep their initial values.
    ''' </summary>
    Public Function getColHeder(ByVal strColText As String) As System.Collections.ArrayList
        Try
            Dim clnH As New ColumnHeader

            Dim Field As String = ""
            ' Removes the "< " and "> " markers so a decorated caption still matches.
            strColText = strColText.Replace("< ", "")
            strColText = strColText.Replace("> ", "")

            Select Case strColText
                Case "Follow Up", "متابعة"
                    clnH = colPriority
                    Field = "msgProirity"

                Case "Attachment", "&"
                    clnH = colAttachment
                    Field = "msgAttachment"

                Case "Flag", "%"
                    clnH = colFlag
                    Field = "msfFalg"


                Case "From", "من"
                    clnH = colFrom
                    Field = "msgFrom"

                Case "Subject", "الموضوع"
                    clnH = colSubject
                    Field = "msgSubject"

                Case "Received", "إستلام"
                    clnH = colRecevied
                    Field = "msgRecieved"

                Case "Accounts", "حساب"
                    clnH = colAccounts
                    Field = "msgAccount"

                Case "Size", "حجم"
                    clnH = colSize
                    Field = "msgSize"

                Case "Sent", "تاريخ الارسال"
                    clnH = colSent
                    Field = "msgSent"

                Case "To", "إلى"
                    clnH = colTo
                    Field = "msgTo"

                Case "Watch/Ignore", "مراقبة و تجاهل"
                    clnH = colWatchIgnore
                    Field = "msgWatchIgnor"
                ' "msgID" has only one caption form.
                Case "msgID"
                    clnH = colMsgId
                    Field = "msgID"
            End Select

            Dim arrlst As New ArrayList
            arrlst.Add(clnH)
            arrlst.Add(Field)
            Return arrlst

        Catch ex As Exception
            objEx.DoMyExceptionEvent("22:" & ex.Message)
            Return Nothing
        End Try
    End Function

    Public Sub LoadContacts()
        Try

        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" & ex.Message)
        End Try
    End Sub

    Public Sub DeleteFolderOrMessage()
        Try

            If conActiveControl Is treeViewMailFolders Then
                DeleteFolder()
                Exit Sub
            End If
            ' For messages, a yes/no confirmation built from key 41 is shown first. This runs for
            ' any active control other than the folder tree.
            If EVVENIXMessage.Show(objGlobalKeys.GetKey(41, EVVENIXLanguage.[Nothing]), MessageBoxButtons.YesNo, MessageBoxIcon.Question, FormStartPosition.CenterParent, False) = System.Windows.Forms.DialogResult.Yes Then

                ' The first selected row's position is saved so the refilled list can select the
                ' same position.
                Dim intIndex As Integer = lstViewMessages.SelectedItems(0).Index

                Dim intMsgID As Integer = lstViewMessages.SelectedItems(0).Tag

                ' In Deleted Items (folder 7), True is passed to DeleteMsg for each selected
                ' message. In any other folder, False is passed.
                If intMessageFolder = 7 Then
                    For Each imgselect As ListViewItem In lstViewMessages.SelectedItems
                        OutlookDB.DeleteMsg(imgselect.Tag, True)

                    Next
                Else

                    For Each imgselect As ListViewItem In Me.lstViewMessages.SelectedItems
                        OutlookDB.DeleteMsg(imgselect.Tag, False)

                    Next

                End If

                ' Reloads the current folder. FillMessages clamps intIndex if rows were removed
                ' from the end.
                FillMessages(intMessageFolder, intIndex)

            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("23:" & ex.Message)
        End Try
    End Sub

    Private Sub treeViewMailFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewMailFolders.AfterSelect
        Try
            ' The first event after load skips this block, because the flag is set only at the end
            ' of the handler.
            If bolActiveSelect Then
                Me.Text = "Microsoft OutLook-user@mail.example"
                lstViewMessages.Items.Clear()
                rtbMessageBody.Text = ""

                ' The search box hint names the selected folder.
                txtSearch.Text = "Search " & e.Node.Text & " (Ctrl + E)"
                ' Node captions are matched in English or Arabic. The fixed folders map to IDs 4
                ' to 9, and any other folder uses the ID kept in its Tag.
                Select Case e.Node.Text

                    ' The root and "Local Folders" nodes load no messages, so the list stays empty
                    ' and intMessageFolder keeps its earlier value.
                    Case "Outlook"
                    Case "Local Folders", "مجلدات محليه"
                    Case "Inbox", "علبة الوارد"
                        FillMessages(4, 0)
                        ' intMessageFolder records the folder shown, which DeleteFolderOrMessage
                        ' uses to pick the delete mode and to refill the list.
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

                        FillMessages(treeViewMailFolders.SelectedNode.Tag, 0)
                        intMessageFolder = treeViewMailFolders.SelectedNode.Tag

                End Select
                ' The title is reset above on every selection, so only one folder name is ever
                ' appended.
                Me.Text = Me.Text & "-" & e.Node.Text

                checkToOpen()

            End If

            ' Set after the first pass so later selections load messages.
            bolActiveSelect = True
        Catch ex As Exception


        End Try
    End Sub

End Class
