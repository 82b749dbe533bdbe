' Stand-in for the buttons of the ComponentFactory.Krypton Toolkit library: KryptonButton,
' KryptonCheckButton, KryptonDropButton and KryptonColorButton. Each is a WinForms Button that
' draws Values.Text and Values.Image with the colours, fonts and alignments of its state objects.

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Image shown for each state of a button, when set.</summary>
    Public Class ButtonImageStates
        Public Property ImageDisabled As Image
        Public Property ImageNormal As Image
        Public Property ImagePressed As Image
        Public Property ImageTracking As Image
        Public Property ImageCheckedNormal As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image
    End Class

    ''' <summary>Text, extra text and image shown by a button or label.</summary>
    Public Class ButtonValues
        Private ReadOnly _owner As Control
        Private _extraText As String
        Private _image As Image
        Private _transparent As Color = Color.Empty
        Private ReadOnly _imageStates As New ButtonImageStates()

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        ''' <summary>The control's own Text.</summary>
        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(value As String)
                _extraText = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property ImageTransparentColor As Color
            Get
                Return _transparent
            End Get
            Set(value As Color)
                _transparent = value
                _owner.Invalidate()
            End Set
        End Property

        Public ReadOnly Property ImageStates As ButtonImageStates
            Get
                Return _imageStates
            End Get
        End Property

        ''' <summary>Text and extra text, the extra text on a line of its own.</summary>
        Friend Function FullText() As String
            If String.IsNullOrEmpty(_extraText) Then Return _owner.Text
            If String.IsNullOrEmpty(_owner.Text) Then Return _extraText
            Return _owner.Text & vbLf & _extraText
        End Function
    End Class

    ''' <summary>
    ''' Shared part of the Krypton buttons: state objects, values, mouse tracking and drawing.
    ''' </summary>
    Public Class KryptonButtonCore
        Inherits Button

        Friend Enum PaintState
            Normal
            Tracking
            Pressed
            Disabled
        End Enum

        Private _buttonStyle As ButtonStyle = ButtonStyle.Standalone
        Private _orientation As VisualOrientation = VisualOrientation.Top
        Private _dropDownPosition As VisualOrientation = VisualOrientation.Bottom
        Private ReadOnly _values As ButtonValues
        Private ReadOnly _stateCommon As PaletteTriple
        Private ReadOnly _stateNormal As PaletteTriple
        Private ReadOnly _statePressed As PaletteTriple
        Private ReadOnly _stateTracking As PaletteTriple
        Private _hot As Boolean
        Private _down As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            _values = New ButtonValues(Me)
            _stateCommon = New PaletteTriple(Me)
            _stateNormal = New PaletteTriple(Me)
            _statePressed = New PaletteTriple(Me)
            _stateTracking = New PaletteTriple(Me)
        End Sub

        Public Property ButtonStyle As ButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(value As ButtonStyle)
                _buttonStyle = value
                Invalidate()
            End Set
        End Property

        Public Property Orientation As VisualOrientation
            Get
                Return _orientation
            End Get
            Set(value As VisualOrientation)
                _orientation = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Side of the button on which a drop-down menu opens.</summary>
        Public Property DropDownPosition As VisualOrientation
            Get
                Return _dropDownPosition
            End Get
            Set(value As VisualOrientation)
                _dropDownPosition = value
            End Set
        End Property

        Public ReadOnly Property Values As ButtonValues
            Get
                Return _values
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteTriple
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property StateNormal As PaletteTriple
            Get
                Return _stateNormal
            End Get
        End Property

        Public ReadOnly Property StatePressed As PaletteTriple
            Get
                Return _statePressed
            End Get
        End Property

        Public ReadOnly Property StateTracking As PaletteTriple
            Get
                Return _stateTracking
            End Get
        End Property

        Friend ReadOnly Property CurrentPaintState As PaintState
            Get
                If Not Enabled Then Return PaintState.Disabled
                If _down AndAlso _hot Then Return PaintState.Pressed
                If _hot Then Return PaintState.Tracking
                Return PaintState.Normal
            End Get
        End Property

        ''' <summary>Whether the checked look applies (check buttons).</summary>
        Friend Overridable ReadOnly Property ShowsChecked As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The state object of the current look, before StateCommon.</summary>
        Friend Overridable Function StateFor(s As PaintState) As PaletteTriple
            Select Case s
                Case PaintState.Pressed : Return _statePressed
                Case PaintState.Tracking : Return _stateTracking
                Case PaintState.Normal : Return _stateNormal
                Case Else : Return Nothing
            End Select
        End Function

        Friend Overridable Function ImageFor(s As PaintState) As Image
            Dim st = _values.ImageStates
            Dim img As Image = Nothing
            Select Case s
                Case PaintState.Disabled : img = st.ImageDisabled
                Case PaintState.Pressed : img = st.ImagePressed
                Case PaintState.Tracking : img = st.ImageTracking
                Case Else : img = st.ImageNormal
            End Select
            Return If(img, _values.Image)
        End Function

        ''' <summary>Width of the drop-down arrow strip (0 when there is none).</summary>
        Friend Overridable ReadOnly Property ArrowSize As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>Area of the drop-down arrow: a strip at the bottom of tall buttons, else at the far side.</summary>
        Friend Function ArrowRect() As Rectangle
            Dim a As Integer = ArrowSize
            If a = 0 Then Return Rectangle.Empty
            If Height >= 40 AndAlso Width < Height * 2 Then Return New Rectangle(0, Height - a, Width, a)
            If RightToLeft = RightToLeft.Yes Then Return New Rectangle(0, 0, a, Height)
            Return New Rectangle(Width - a, 0, a, Height)
        End Function

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hot = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hot = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then _down = True : _hot = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _down = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            _hot = False : _down = False
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim s = CurrentPaintState
            Dim st = StateFor(s)
            Dim com = _stateCommon
            ' A navigator's overflow button, as a low-profile one, shows back and border only when hot, pressed or checked.
            Dim lowProfile = _buttonStyle = ButtonStyle.LowProfile OrElse _buttonStyle = ButtonStyle.NavigatorOverflow
            Dim quiet = (s = PaintState.Normal OrElse s = PaintState.Disabled) AndAlso Not ShowsChecked
            Dim r As New Rectangle(0, 0, Width, Height)

            ' Background: the state's own colours, else the common ones, else the style's look.
            Dim b1 = Color.Empty, b2 = Color.Empty, bImg As Image = Nothing, bDraw As InheritBool = InheritBool.Inherit
            If st IsNot Nothing Then b1 = st.Back.Color1 : b2 = st.Back.Color2 : bImg = st.Back.Image : bDraw = st.Back.Draw
            Dim stateColour = Not b1.IsEmpty
            b1 = FirstColor(b1, com.Back.Color1) : b2 = FirstColor(b2, com.Back.Color2)
            bImg = If(bImg, com.Back.Image)
            Dim drawBack = FirstBool(Not (lowProfile AndAlso quiet) OrElse stateColour, bDraw, com.Back.Draw)
            If drawBack Then
                If b1.IsEmpty Then
                    Dim d = DefaultBack(s)
                    b1 = d(0) : b2 = d(1)
                End If
                FillBack(g, r, b1, b2, bImg)
            End If

            ' Border.
            Dim c1 = Color.Empty, w = -1, sides = PaletteDrawBorders.Inherit, bdDraw = InheritBool.Inherit, styleC = PaletteColorStyle.Solid
            If st IsNot Nothing Then c1 = st.Border.Color1 : w = st.Border.Width : sides = st.Border.DrawBorders : bdDraw = st.Border.Draw : styleC = st.Border.ColorStyle
            Dim stateBorder = Not c1.IsEmpty OrElse w > 0
            c1 = FirstColor(c1, com.Border.Color1, If(lowProfile, Color.FromArgb(0, 0, 128), Color.FromArgb(118, 130, 150)))
            If w < 0 Then w = If(com.Border.Width >= 0, com.Border.Width, 1)
            If sides = PaletteDrawBorders.Inherit Then sides = com.Border.DrawBorders
            If styleC = PaletteColorStyle.Solid Then styleC = com.Border.ColorStyle
            If FirstBool(Not (lowProfile AndAlso quiet) OrElse stateBorder, bdDraw, com.Border.Draw) Then
                DrawBorder(g, r, c1, w, sides, styleC = PaletteColorStyle.Dashed)
            End If

            ' Content inside the padding, leaving room for a drop-down arrow.
            Dim pad = FirstPadding(If(st IsNot Nothing, st.Content.Padding, New Padding(-1)), com.Content.Padding, New Padding(2))
            Dim content = New Rectangle(pad.Left, pad.Top, Width - pad.Horizontal, Height - pad.Vertical)
            Dim ar = ArrowRect()
            If Not ar.IsEmpty Then
                If ar.Width = Width Then
                    content.Height = Math.Min(content.Height, ar.Top - content.Top)
                ElseIf ar.X = 0 Then
                    content.X = Math.Max(content.X, ar.Right) : content.Width = Width - pad.Right - content.X
                Else
                    content.Width = Math.Min(content.Width, ar.Left - content.X)
                End If
                DrawArrow(g, ar, DropDownDirection, If(Enabled, Color.Black, SystemColors.GrayText))
            End If
            Dim sc = If(st IsNot Nothing, st.Content, Nothing)
            Dim text = _values.FullText()
            Dim multi = FirstBool(text IsNot Nothing AndAlso text.Contains(vbLf), If(sc IsNot Nothing, sc.ShortText.MultiLine, InheritBool.Inherit), com.Content.ShortText.MultiLine)
            DrawContent(g, content, text, ImageFor(s), _values.ImageTransparentColor,
                        FirstFont(Font, If(sc IsNot Nothing, sc.ShortText.Font, Nothing), com.Content.ShortText.Font),
                        FirstColor(If(sc IsNot Nothing, sc.ShortText.Color1, Color.Empty), com.Content.ShortText.Color1, ForeColor),
                        FirstAlign(PaletteRelativeAlign.Center, If(sc IsNot Nothing, sc.ShortText.TextH, PaletteRelativeAlign.Inherit), com.Content.ShortText.TextH),
                        FirstAlign(PaletteRelativeAlign.Center, If(sc IsNot Nothing, sc.ShortText.TextV, PaletteRelativeAlign.Inherit), com.Content.ShortText.TextV),
                        FirstAlign(PaletteRelativeAlign.Center, If(sc IsNot Nothing, sc.Image.ImageH, PaletteRelativeAlign.Inherit), com.Content.Image.ImageH),
                        FirstAlign(PaletteRelativeAlign.Center, If(sc IsNot Nothing, sc.Image.ImageV, PaletteRelativeAlign.Inherit), com.Content.Image.ImageV),
                        multi, FirstGap(If(sc IsNot Nothing, sc.AdjacentGap, -1), com.Content.AdjacentGap),
                        RightToLeft = RightToLeft.Yes, Enabled)
            PaintExtra(g, content)
            If Focused AndAlso ShowFocusCues AndAlso Not lowProfile Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -3, -3))
        End Sub

        ''' <summary>Room for image, text, padding and arrow, the image above the text when they are aligned apart.</summary>
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim com = _stateCommon.Content
            Dim pad = FirstPadding(com.Padding, New Padding(2))
            Dim text = _values.FullText()
            Dim ts = If(String.IsNullOrEmpty(text), Size.Empty, TextRenderer.MeasureText(text, FirstFont(Font, com.ShortText.Font)))
            Dim img = If(_values.Image IsNot Nothing, _values.Image.Size, Size.Empty)
            Dim gap = If(img.IsEmpty OrElse ts.IsEmpty, 0, FirstGap(com.AdjacentGap))
            Dim stacked = FirstAlign(PaletteRelativeAlign.Center, com.Image.ImageV) <> FirstAlign(PaletteRelativeAlign.Center, com.ShortText.TextV)
            Dim w, h As Integer
            If stacked Then
                w = Math.Max(img.Width, ts.Width) : h = img.Height + gap + ts.Height
            Else
                w = img.Width + gap + ts.Width : h = Math.Max(img.Height, ts.Height)
            End If
            If ArrowSize > 0 Then w += ArrowSize
            Return New Size(w + pad.Horizontal + 4, h + pad.Vertical + 4)
        End Function

        ''' <summary>Extra drawing of a derived button over its content (the colour bar).</summary>
        Friend Overridable Sub PaintExtra(g As Graphics, content As Rectangle)
        End Sub

        Friend Overridable ReadOnly Property DropDownDirection As VisualOrientation
            Get
                Return VisualOrientation.Bottom
            End Get
        End Property

        Private Function DefaultBack(s As PaintState) As Color()
            If ShowsChecked Then
                If s = PaintState.Tracking OrElse s = PaintState.Pressed Then Return {Color.FromArgb(254, 145, 78), Color.FromArgb(255, 211, 142)}
                Return {Color.FromArgb(255, 213, 140), Color.FromArgb(255, 173, 85)}
            End If
            Select Case s
                Case PaintState.Tracking : Return {Color.FromArgb(255, 244, 204), Color.FromArgb(255, 208, 145)}
                Case PaintState.Pressed : Return {Color.FromArgb(254, 145, 78), Color.FromArgb(255, 211, 142)}
                Case PaintState.Disabled : Return {Color.FromArgb(240, 240, 240), Color.FromArgb(225, 225, 225)}
                Case Else : Return {Color.FromArgb(255, 255, 255), Color.FromArgb(214, 222, 235)}
            End Select
        End Function

        ''' <summary>Each side from the first padding that sets it (a negative side is not set).</summary>
        Private Shared Function FirstPadding(ParamArray pads() As Padding) As Padding
            Dim first As New Padding(-1)
            For Each p In pads
                If first.Left < 0 Then first.Left = p.Left
                If first.Top < 0 Then first.Top = p.Top
                If first.Right < 0 Then first.Right = p.Right
                If first.Bottom < 0 Then first.Bottom = p.Bottom
            Next
            Return New Padding(Math.Max(first.Left, 0), Math.Max(first.Top, 0), Math.Max(first.Right, 0), Math.Max(first.Bottom, 0))
        End Function

        Private Shared Function FirstGap(ParamArray gaps() As Integer) As Integer
            For Each v In gaps
                If v >= 0 Then Return v
            Next
            Return 3
        End Function
    End Class

    ''' <summary>A push button.</summary>
    Public Class KryptonButton
        Inherits KryptonButtonCore
    End Class

    ''' <summary>A button that stays pressed (Checked) until it is clicked again.</summary>
    Public Class KryptonCheckButton
        Inherits KryptonButton

        Private _checked As Boolean
        Private ReadOnly _checkedNormal As PaletteTriple
        Private ReadOnly _checkedPressed As PaletteTriple
        Private ReadOnly _checkedTracking As PaletteTriple

        Public Sub New()
            _checkedNormal = New PaletteTriple(Me)
            _checkedPressed = New PaletteTriple(Me)
            _checkedTracking = New PaletteTriple(Me)
        End Sub

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property StateCheckedNormal As PaletteTriple
            Get
                Return _checkedNormal
            End Get
        End Property

        Public ReadOnly Property StateCheckedPressed As PaletteTriple
            Get
                Return _checkedPressed
            End Get
        End Property

        Public ReadOnly Property StateCheckedTracking As PaletteTriple
            Get
                Return _checkedTracking
            End Get
        End Property

        ''' <summary>The click turns Checked over first, so Click handlers read the new state.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub

        Friend Overrides ReadOnly Property ShowsChecked As Boolean
            Get
                Return _checked AndAlso Enabled
            End Get
        End Property

        Friend Overrides Function StateFor(s As PaintState) As PaletteTriple
            If Not ShowsChecked Then Return MyBase.StateFor(s)
            Select Case s
                Case PaintState.Pressed : Return _checkedPressed
                Case PaintState.Tracking : Return _checkedTracking
                Case Else : Return _checkedNormal
            End Select
        End Function

        Friend Overrides Function ImageFor(s As PaintState) As Image
            If Not ShowsChecked Then Return MyBase.ImageFor(s)
            Dim st = Values.ImageStates
            Dim img As Image
            Select Case s
                Case PaintState.Pressed : img = st.ImageCheckedPressed
                Case PaintState.Tracking : img = st.ImageCheckedTracking
                Case Else : img = st.ImageCheckedNormal
            End Select
            Return If(img, Values.Image)
        End Function
    End Class

    ''' <summary>A button with a drop-down arrow that opens its ContextMenuStrip.</summary>
    Public Class KryptonDropButton
        Inherits KryptonButtonCore

        Private _splitter As Boolean = True
        Private _dropDownOrientation As VisualOrientation = VisualOrientation.Bottom

        ''' <summary>True: the arrow part opens the menu and the rest clicks; False: the whole button opens it.</summary>
        Public Property Splitter As Boolean
            Get
                Return _splitter
            End Get
            Set(value As Boolean)
                _splitter = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Direction in which the arrow points.</summary>
        Public Property DropDownOrientation As VisualOrientation
            Get
                Return _dropDownOrientation
            End Get
            Set(value As VisualOrientation)
                _dropDownOrientation = value
                Invalidate()
            End Set
        End Property

        Friend Overrides ReadOnly Property DropDownDirection As VisualOrientation
            Get
                Return _dropDownOrientation
            End Get
        End Property

        Friend Overrides ReadOnly Property ArrowSize As Integer
            Get
                Return 12
            End Get
        End Property

        Private _clickPoint As Point

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _clickPoint = e.Location
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            Dim onArrow = Not _splitter OrElse ArrowRect().Contains(_clickPoint)
            _clickPoint = New Point(-1, -1)
            If onArrow AndAlso OpenDropDown() Then Return
            MyBase.OnClick(e)
        End Sub

        ''' <summary>Shows the drop-down beside the button on its DropDownPosition side; False when there is none.</summary>
        Friend Overridable Function OpenDropDown() As Boolean
            Dim menu = ContextMenuStrip
            If menu Is Nothing Then Return False
            ShowBeside(Me, menu, DropDownPosition)
            Return True
        End Function

        Friend Shared Sub ShowBeside(owner As Control, menu As ToolStripDropDown, side As VisualOrientation)
            Dim p As Point
            Select Case side
                Case VisualOrientation.Left : p = New Point(-menu.Width, 0)
                Case VisualOrientation.Right : p = New Point(owner.Width, 0)
                Case VisualOrientation.Top : p = New Point(0, -menu.Height)
                Case Else : p = New Point(0, owner.Height)
            End Select
            If owner.RightToLeft = RightToLeft.Yes AndAlso (side = VisualOrientation.Bottom OrElse side = VisualOrientation.Top) Then
                p.X = owner.Width - menu.Width
            End If
            menu.Show(owner, p)
        End Sub
    End Class

    ''' <summary>Data of the SelectedColorChanged event.</summary>
    Public Class ColorEventArgs
        Inherits EventArgs
        Private ReadOnly _color As Color

        Public Sub New(color As Color)
            _color = color
        End Sub

        Public ReadOnly Property Color As Color
            Get
                Return _color
            End Get
        End Property
    End Class

    ''' <summary>Captions of the colour drop-down.</summary>
    Public Class ColorButtonStrings
        Public Property MoreColors As String = "More Colors..."
        Public Property NoColor As String = "No Color"
        Public Property RecentColors As String = "Recent Colors"
        Public Property StandardColors As String = "Standard Colors"
        Public Property ThemeColors As String = "Theme Colors"
    End Class

    ''' <summary>
    ''' A button showing its SelectedColor under the image; the arrow part opens a colour chooser,
    ''' the rest raises Click.
    ''' </summary>
    Public Class KryptonColorButton
        Inherits KryptonDropButton

        Private _selectedColor As Color = Color.Red
        Private ReadOnly _strings As New ColorButtonStrings()
        Private ReadOnly _recent As New List(Of Color)

        Public Event SelectedColorChanged As EventHandler(Of ColorEventArgs)

        ''' <summary>
        ''' The colour shown; setting it from code only shows it. SelectedColorChanged tells of a
        ''' colour the user chose from the drop-down, as the handlers apply it to the text.
        ''' </summary>
        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                _selectedColor = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Strings As ColorButtonStrings
            Get
                Return _strings
            End Get
        End Property

        Friend Overrides Sub PaintExtra(g As Graphics, content As Rectangle)
            ' The colour bar sits under the image.
            Dim img = Values.Image
            Dim w = If(img IsNot Nothing, Math.Min(img.Width, content.Width), Math.Min(16, content.Width))
            Dim x = content.X + If(String.IsNullOrEmpty(Text), (content.Width - w) \ 2, 0)
            If RightToLeft = RightToLeft.Yes AndAlso Not String.IsNullOrEmpty(Text) Then x = content.Right - w
            Dim y = Math.Min(content.Bottom - 4, content.Y + (content.Height + If(img IsNot Nothing, img.Height, 12)) \ 2 - 3)
            If _selectedColor.IsEmpty OrElse _selectedColor.A = 0 Then
                g.DrawRectangle(Pens.Gray, x, y, w - 1, 3)
            Else
                Using b As New SolidBrush(_selectedColor)
                    g.FillRectangle(b, x, y, w, 4)
                End Using
            End If
        End Sub

        Friend Overrides Function OpenDropDown() As Boolean
            Dim menu As New ContextMenuStrip()
            menu.RightToLeft = RightToLeft
            AddHeading(menu, _strings.ThemeColors)
            AddGrid(menu, {Color.White, Color.Black, Color.FromArgb(238, 236, 225), Color.FromArgb(31, 73, 125), Color.FromArgb(79, 129, 189),
                           Color.FromArgb(192, 80, 77), Color.FromArgb(155, 187, 89), Color.FromArgb(128, 100, 162), Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70)})
            AddHeading(menu, _strings.StandardColors)
            AddGrid(menu, {Color.FromArgb(192, 0, 0), Color.Red, Color.FromArgb(255, 192, 0), Color.Yellow, Color.FromArgb(146, 208, 80),
                           Color.FromArgb(0, 176, 80), Color.FromArgb(0, 176, 240), Color.FromArgb(0, 112, 192), Color.FromArgb(0, 32, 96), Color.FromArgb(112, 48, 160)})
            If _recent.Count > 0 Then
                AddHeading(menu, _strings.RecentColors)
                AddGrid(menu, _recent.ToArray())
            End If
            menu.Items.Add(New ToolStripSeparator())
            menu.Items.Add(_strings.NoColor, Nothing, AddressOf NoColor_Click)
            menu.Items.Add(_strings.MoreColors, Nothing, AddressOf MoreColors_Click)
            AddHandler menu.Closed, AddressOf Menu_Closed
            ShowBeside(Me, menu, DropDownPosition)
            Return True
        End Function

        Private Sub NoColor_Click(sender As Object, e As EventArgs)
            Choose(Color.Empty)
        End Sub

        Private Sub MoreColors_Click(sender As Object, e As EventArgs)
            Using dlg As New ColorDialog()
                dlg.Color = If(_selectedColor.A = 0, Color.Black, _selectedColor)
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Choose(dlg.Color)
            End Using
        End Sub

        Private Sub Menu_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs)
            Dim menu = CType(sender, ContextMenuStrip)
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf menu.Dispose)) Else menu.Dispose()
        End Sub

        Private Sub Choose(c As Color)
            If Not c.IsEmpty Then
                _recent.Remove(c)
                _recent.Insert(0, c)
                If _recent.Count > 10 Then _recent.RemoveAt(10)
            End If
            SelectedColor = c
            RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(c))
        End Sub

        Private Shared Sub AddHeading(menu As ContextMenuStrip, text As String)
            Dim item As New ToolStripLabel(text)
            item.Font = New Font(menu.Font, FontStyle.Bold)
            menu.Items.Add(item)
        End Sub

        Private Sub AddGrid(menu As ContextMenuStrip, colours() As Color)
            Dim row As New FlowLayoutPanel
            row.AutoSize = True
            row.WrapContents = False
            row.BackColor = Color.White
            row.Margin = Padding.Empty
            For Each c In colours
                Dim swatch As New Panel
                swatch.BackColor = c
                swatch.Size = New Size(14, 14)
                swatch.Margin = New Padding(2)
                swatch.BorderStyle = BorderStyle.FixedSingle
                swatch.Cursor = Cursors.Hand
                swatch.Tag = menu
                AddHandler swatch.Click, AddressOf Swatch_Click
                row.Controls.Add(swatch)
            Next
            Dim host As New ToolStripControlHost(row)
            host.AutoSize = True
            menu.Items.Add(host)
        End Sub

        ''' <summary>A swatch closes its menu (its Tag) and chooses its colour.</summary>
        Private Sub Swatch_Click(sender As Object, e As EventArgs)
            Dim swatch = CType(sender, Panel)
            ' Closed as a clicked item closes it: under Mono, Close() leaves the keyboard held by the menu that Menu_Closed disposes.
            CType(swatch.Tag, ContextMenuStrip).Items.Add(String.Empty).PerformClick()
            Choose(swatch.BackColor)
        End Sub
    End Class

End Namespace
