' Stand-in for the KryptonContextMenu item classes of the ComponentFactory.Krypton Toolkit library
' (Items, Item, ImageSelect, Separator, Heading, MonthCalendar): components that hold the menu
' entries the designer files build.

Namespace ComponentFactory.Krypton.Toolkit

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
    End Class

    ''' <summary>A group of menu entries.</summary>
    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase

        Private ReadOnly _items As New KryptonItemCollection(Of KryptonContextMenuItemBase)

        Public ReadOnly Property Items As KryptonItemCollection(Of KryptonContextMenuItemBase)
            Get
                Return _items
            End Get
        End Property
    End Class

    ''' <summary>A menu entry with a text and, optionally, a sub-menu.</summary>
    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItems

        Public Property Text As String
    End Class

    Public Class KryptonContextMenuImageSelect
        Inherits KryptonContextMenuItemBase
    End Class

    Public Class KryptonContextMenuSeparator
        Inherits KryptonContextMenuItemBase
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase

        Public Property Text As String
    End Class

    ''' <summary>A month calendar shown in a menu.</summary>
    Public Class KryptonContextMenuMonthCalendar
        Inherits KryptonContextMenuItemBase

        Public Property SelectionStart As Date = Date.Today
        Public Property SelectionEnd As Date = Date.Today
        Public Property TodayDate As Date = Date.Today
    End Class

End Namespace
