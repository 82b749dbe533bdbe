Public Class frmOutlookSearchFolder

    ''' <summary>
    ''' Stays -1 until a tile is selected.
    ''' </summary>
    Private intFolderSearchID As Integer = -1
    Private strFolderSearchName As String

    Private Sub frmOutlookSearchFolder_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lstvOutlookSearchFolder_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstvOutlookSearchFolder.SelectedIndexChanged
        Try

            ' Deselecting also fires this handler with no selection, and the last chosen folder is
            ' then kept.
            If lstvOutlookSearchFolder.SelectedItems.Count = 1 Then
                intFolderSearchID = CInt(lstvOutlookSearchFolder.SelectedItems(0).Tag)
                strFolderSearchName = lstvOutlookSearchFolder.SelectedItems(0).Text

            End If

        Catch exp As Exception

        End Try
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        Try

            ' -1 means no tile has been picked, and a blank name saves nothing either; the dialog
            ' closes in both cases.
            If Not intFolderSearchID = -1 AndAlso strFolderSearchName.Trim.Length > 0 Then
                Dim intFOLDER_TYPE As Integer = 12
                OutlookDB.InsertOutlookFolder(strFolderSearchName.Trim, intFOLDER_TYPE, True)
            End If

            Me.Close()
        Catch exp As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
