' Stand-in for the palette and state objects of the ComponentFactory.Krypton Toolkit library
' (StateCommon, StateNormal, ... with their Back, Border and Content parts). Each object holds the
' values set on it and repaints its control; the controls read them when they draw.

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Common base of the palette objects: knows the control to repaint on a change.</summary>
    Public MustInherit Class PaletteObjectBase
        Private ReadOnly _owner As Control

        Protected Sub New(owner As Control)
            _owner = owner
        End Sub

        Protected ReadOnly Property Owner As Control
            Get
                Return _owner
            End Get
        End Property

        Protected Sub Changed()
            If _owner IsNot Nothing Then
                _owner.Invalidate()
                _owner.PerformLayout()
            End If
        End Sub
    End Class

    Public Class PaletteBack
        Inherits PaletteObjectBase
        Private _color1 As Color = Color.Empty
        Private _color2 As Color = Color.Empty
        Private _draw As InheritBool = InheritBool.Inherit
        Private _image As Image
        Private _colorStyle As PaletteColorStyle = PaletteColorStyle.Solid

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value : Changed()
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return _color2
            End Get
            Set(value As Color)
                _color2 = value : Changed()
            End Set
        End Property

        Public Property Draw As InheritBool
            Get
                Return _draw
            End Get
            Set(value As InheritBool)
                _draw = value : Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : Changed()
            End Set
        End Property

        Public Property ColorStyle As PaletteColorStyle
            Get
                Return _colorStyle
            End Get
            Set(value As PaletteColorStyle)
                _colorStyle = value : Changed()
            End Set
        End Property
    End Class

    Public Class PaletteBorder
        Inherits PaletteBack
        Private _drawBorders As PaletteDrawBorders = PaletteDrawBorders.Inherit
        Private _width As Integer = -1
        Private _rounding As Integer = -1

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property DrawBorders As PaletteDrawBorders
            Get
                Return _drawBorders
            End Get
            Set(value As PaletteDrawBorders)
                _drawBorders = value : Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Changed()
            End Set
        End Property

        Public Property Rounding As Integer
            Get
                Return _rounding
            End Get
            Set(value As Integer)
                _rounding = value : Changed()
            End Set
        End Property
    End Class

    Public Class PaletteContentText
        Inherits PaletteObjectBase
        Private _font As Font
        Private _color1 As Color = Color.Empty
        Private _color2 As Color = Color.Empty
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _textV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _multiLine As InheritBool = InheritBool.Inherit
        Private _multiLineH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _image As Image
        Private _imageAlign As PaletteRectangleAlign

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Changed()
            End Set
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value : Changed()
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return _color2
            End Get
            Set(value As Color)
                _color2 = value : Changed()
            End Set
        End Property

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(value As PaletteRelativeAlign)
                _textH = value : Changed()
            End Set
        End Property

        Public Property TextV As PaletteRelativeAlign
            Get
                Return _textV
            End Get
            Set(value As PaletteRelativeAlign)
                _textV = value : Changed()
            End Set
        End Property

        Public Property MultiLine As InheritBool
            Get
                Return _multiLine
            End Get
            Set(value As InheritBool)
                _multiLine = value : Changed()
            End Set
        End Property

        Public Property MultiLineH As PaletteRelativeAlign
            Get
                Return _multiLineH
            End Get
            Set(value As PaletteRelativeAlign)
                _multiLineH = value : Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : Changed()
            End Set
        End Property

        Public Property ImageAlign As PaletteRectangleAlign
            Get
                Return _imageAlign
            End Get
            Set(value As PaletteRectangleAlign)
                _imageAlign = value : Changed()
            End Set
        End Property
    End Class

    Public Class PaletteContentImage
        Inherits PaletteObjectBase
        Private _imageH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _imageV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property ImageH As PaletteRelativeAlign
            Get
                Return _imageH
            End Get
            Set(value As PaletteRelativeAlign)
                _imageH = value : Changed()
            End Set
        End Property

        Public Property ImageV As PaletteRelativeAlign
            Get
                Return _imageV
            End Get
            Set(value As PaletteRelativeAlign)
                _imageV = value : Changed()
            End Set
        End Property
    End Class

    Public Class PaletteContent
        Inherits PaletteObjectBase
        Private _padding As Padding = New Padding(-1)
        Private _color1 As Color = Color.Empty
        Private _adjacentGap As Integer = -1
        Private ReadOnly _shortText As PaletteContentText
        Private ReadOnly _longText As PaletteContentText
        Private ReadOnly _image As PaletteContentImage

        Public Sub New(owner As Control)
            MyBase.New(owner)
            _shortText = New PaletteContentText(owner)
            _longText = New PaletteContentText(owner)
            _image = New PaletteContentImage(owner)
        End Sub

        Public Property Padding As Padding
            Get
                Return _padding
            End Get
            Set(value As Padding)
                _padding = value : Changed()
            End Set
        End Property

        ''' <summary>Text colour of an input control (text box).</summary>
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value : Changed()
            End Set
        End Property

        ''' <summary>Gap in pixels between image and text.</summary>
        Public Property AdjacentGap As Integer
            Get
                Return _adjacentGap
            End Get
            Set(value As Integer)
                _adjacentGap = value : Changed()
            End Set
        End Property

        Public ReadOnly Property ShortText As PaletteContentText
            Get
                Return _shortText
            End Get
        End Property

        Public ReadOnly Property LongText As PaletteContentText
            Get
                Return _longText
            End Get
        End Property

        Public ReadOnly Property Image As PaletteContentImage
            Get
                Return _image
            End Get
        End Property
    End Class

    ''' <summary>Background and border of an area.</summary>
    Public Class PaletteDoubleRedirect
        Inherits PaletteObjectBase
        Private ReadOnly _back As PaletteBack
        Private ReadOnly _border As PaletteBorder

        Public Sub New(owner As Control)
            MyBase.New(owner)
            _back = New PaletteBack(owner)
            _border = New PaletteBorder(owner)
        End Sub

        Public ReadOnly Property Back As PaletteBack
            Get
                Return _back
            End Get
        End Property

        Public ReadOnly Property Border As PaletteBorder
            Get
                Return _border
            End Get
        End Property
    End Class

    ''' <summary>Background, border and content (text and image) of an element in one state.</summary>
    Public Class PaletteTriple
        Inherits PaletteDoubleRedirect
        Private ReadOnly _content As PaletteContent

        Public Sub New(owner As Control)
            MyBase.New(owner)
            _content = New PaletteContent(owner)
        End Sub

        Public ReadOnly Property Content As PaletteContent
            Get
                Return _content
            End Get
        End Property
    End Class

    ''' <summary>State of a control with a header area (form caption, month calendar).</summary>
    Public Class PaletteHeaderRedirect
        Inherits PaletteDoubleRedirect
        Private ReadOnly _header As PaletteTriple

        Public Sub New(owner As Control)
            MyBase.New(owner)
            _header = New PaletteTriple(owner)
        End Sub

        Public ReadOnly Property Header As PaletteTriple
            Get
                Return _header
            End Get
        End Property
    End Class

End Namespace
