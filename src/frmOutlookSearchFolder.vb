''' <summary>
''' Lets the user pick one search-folder kind from a grouped list and, on OK, records it through
''' OutlookDB. Load tags each item with its index and assigns its group, selection copies that tag
''' and the item text into two fields, and OK inserts the trimmed name only when a selection was
''' made.
''' </summary>
Public Class frmOutlookSearchFolder

    ''' <summary>
    ''' Stays -1 until an item is selected, and OK treats -1 as nothing chosen.
    ''' </summary>
    Private intFolderSearchID As Integer = -1
    Private strFolderSearchName As String

    Private Sub frmOutlookSearchFolder_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each kind gets its own Tag, its place in the list, and its group: four kinds for reading
        ' mail, four for mail from people and lists, five for organizing mail, then the custom one.
        Dim intGroups() As Integer = {0, 0, 0, 0, 1, 1, 1, 1, 2, 2, 2, 2, 2, 3}
        lstvOutlookSearchFolder.BeginUpdate()
        For Each item As ListViewItem In lstvOutlookSearchFolder.Items
            item.Tag = item.Index
            ' intGroups has 14 entries, so an item at index 14 or above would throw here.
            item.Group = lstvOutlookSearchFolder.Groups(intGroups(item.Index))
        Next
        lstvOutlookSearchFolder.EndUpdate()
    End Sub

    Private Sub lstvOutlookSearchFolder_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstvOutlookSearchFolder.SelectedIndexChanged
        Try

            ' Deselecting gives a count of zero, so the earlier choice is kept.
            If lstvOutlookSearchFolder.SelectedItems.Count = 1 Then
                intFolderSearchID = CInt(lstvOutlookSearchFolder.SelectedItems(0).Tag)
                strFolderSearchName = lstvOutlookSearchFolder.SelectedItems(0).Text

            End If

        Catch exp As Exception

        End Try
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        Try

            ' AndAlso skips Trim while the ID is still -1 and the name is still Nothing.
            If Not intFolderSearchID = -1 AndAlso strFolderSearchName.Trim.Length > 0 Then
                Dim intFOLDER_TYPE As Integer = 12
                OutlookDB.InsertOutlookFolder(strFolderSearchName.Trim, intFOLDER_TYPE, True)
            End If

            ' The form only closes when the insert succeeds; on an exception it stays open after
            ' the message.
            Me.Close()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
