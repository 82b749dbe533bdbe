Partial Class frmOutLookMainSimulator
    ' Tips of the day read at Load.
    Private tblTip As DataTable

    ''' <summary>
    ''' The task and note view lists lie in the tools pane, which starts collapsed. Mono keeps a
    ''' list view's selection only once its window exists, and the Tasks and Notes modules select
    ''' the stored view in them, so their windows are made here.
    ''' </summary>
    Private Sub CreateViewLists(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        For Each lstViews As ListView In {ListViewTasks, lstNoteCurrentView}
            If Not lstViews.IsHandleCreated Then
                Dim hList As IntPtr = lstViews.Handle
            End If
        Next
    End Sub

    Private Const LVIF_IMAGE As Integer = &H2
    Private Const LVM_SETEXTENDEDLISTVIEWSTYLE As Integer = &H1036

    ''' <summary>
    ''' The list view messages the window sends to its own message list, carried out on the
    ''' managed ListView that owns the handle. Turning on sub-item images needs no work here.
    ''' </summary>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Return If(TypeOf Control.FromHandle(hWnd) Is ListView, 1, 0)
    End Function

    ''' <summary>
    ''' LVM_SETITEM with an image: column 0 takes the item's image, a later column keeps the image
    ''' index in its sub-item's Tag. Returns 0 when there is no such item.
    ''' </summary>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByRef lParam As LVITEM) As Integer
        Dim lst = TryCast(Control.FromHandle(hWnd), ListView)
        If lst Is Nothing OrElse msg <> LVM_SETITEM OrElse lParam.iItem < 0 OrElse lParam.iItem >= lst.Items.Count Then Return 0
        Dim item = lst.Items(lParam.iItem)
        If lParam.subItem = 0 Then
            item.ImageIndex = lParam.iImage
        ElseIf lParam.subItem < item.SubItems.Count Then
            item.SubItems(lParam.subItem).Tag = lParam.iImage
        Else
            Return 0
        End If
        Return 1
    End Function
End Class
