Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        objEx = New UnhandledExceptionRegister.cls_Exception()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The tips read from the database when the window loads.
    ''' </summary>
    Private tblTip As DataTable

    ''' <summary>
    ''' List-view message numbers the code sends to the message list (LVM_FIRST + 54 and the
    ''' extended style that lets sub-items show images).
    ''' </summary>
    Friend Const LVM_SETEXTENDEDLISTVIEWSTYLE As Integer = &H1036
    Private Const LVS_EX_SUBITEMIMAGES As Integer = 2

    ''' <summary>
    ''' Carries out the two list-view messages the window sends, on the managed ListView that owns
    ''' the handle: the extended style with sub-item images turns on owner drawing, and an item's
    ''' image with a sub-item index stores that image for the sub-item, which DrawSubItem paints.
    ''' </summary>
    Friend Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Dim lst As ListView = TryCast(Control.FromHandle(hWnd), ListView)
        If lst Is Nothing OrElse wMsg <> LVM_SETEXTENDEDLISTVIEWSTYLE Then Return 0
        If (wParam And lParam And LVS_EX_SUBITEMIMAGES) <> 0 AndAlso Not lst.OwnerDraw Then
            lst.OwnerDraw = True
            AddHandler lst.DrawColumnHeader, AddressOf DrawColumnHeaderDefault
            AddHandler lst.DrawItem, AddressOf DrawItemDefaultOutsideDetails
            AddHandler lst.DrawSubItem, AddressOf DrawSubItemWithImage
        End If
        Return 1
    End Function

    Friend Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByRef lParam As LVITEM) As Integer
        Dim lst As ListView = TryCast(Control.FromHandle(hWnd), ListView)
        If lst Is Nothing OrElse wMsg <> LVM_SETITEM OrElse lParam.iItem < 0 OrElse lParam.iItem >= lst.Items.Count Then Return 0
        Dim item As ListViewItem = lst.Items(lParam.iItem)
        If lParam.subItem = 0 Then
            item.ImageIndex = lParam.iImage
        Else
            While item.SubItems.Count <= lParam.subItem
                item.SubItems.Add("")
            End While
            item.SubItems(lParam.subItem).Tag = lParam.iImage
            lst.Invalidate(item.Bounds)
        End If
        Return 1
    End Function

    Private Shared Sub DrawColumnHeaderDefault(ByVal sender As Object, ByVal e As DrawListViewColumnHeaderEventArgs)
        e.DrawDefault = True
    End Sub

    Private Shared Sub DrawItemDefaultOutsideDetails(ByVal sender As Object, ByVal e As DrawListViewItemEventArgs)
        e.DrawDefault = (CType(sender, ListView).View <> View.Details)
    End Sub

    Private Shared Sub DrawSubItemWithImage(ByVal sender As Object, ByVal e As DrawListViewSubItemEventArgs)
        Dim lst As ListView = CType(sender, ListView)
        If e.ColumnIndex > 0 AndAlso TypeOf e.SubItem.Tag Is Integer AndAlso lst.SmallImageList IsNot Nothing _
            AndAlso CInt(e.SubItem.Tag) >= 0 AndAlso CInt(e.SubItem.Tag) < lst.SmallImageList.Images.Count Then
            e.DrawBackground()
            lst.SmallImageList.Draw(e.Graphics, e.Bounds.Left + 2, e.Bounds.Top, CInt(e.SubItem.Tag))
        Else
            e.DrawDefault = True
        End If
    End Sub

End Class
