' Stand-in for the ComponentFactory.Krypton Navigator library: KryptonNavigator, KryptonPage,
' KryptonPageEventArgs, ButtonSpecNavigator and the navigator's option and state objects.
' The navigator shows its visible pages as a row of ribbon tabs (BarRibbonTabGroup) or as a
' header over the page with a bar of check buttons (HeaderBarCheckButtonGroup); clicking a tab
' or button selects its page and raises Selected.

Imports ComponentFactory.Krypton.Toolkit

Namespace ComponentFactory.Krypton.Navigator

    Public Class KryptonPageEventArgs
        Inherits EventArgs
        Private ReadOnly _item As KryptonPage
        Private ReadOnly _index As Integer

        Public Sub New(item As KryptonPage, index As Integer)
            _item = item
            _index = index
        End Sub

        Public ReadOnly Property Item As KryptonPage
            Get
                Return _item
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property
    End Class

    Public Class ButtonSpecNavigator
        Inherits ButtonSpecAny
    End Class

    ''' <summary>Colours of a ribbon tab in one state.</summary>
    Public Class PaletteRibbonDraw
        Inherits PaletteObjectBase

        Private ReadOnly _back(4) As Color
        Private _textColor As Color = Color.Empty

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Private Property Back(i As Integer) As Color
            Get
                Return _back(i)
            End Get
            Set(value As Color)
                _back(i) = value : Changed()
            End Set
        End Property

        Public Property BackColor1 As Color
            Get
                Return Back(0)
            End Get
            Set(value As Color)
                Back(0) = value
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return Back(1)
            End Get
            Set(value As Color)
                Back(1) = value
            End Set
        End Property

        Public Property BackColor3 As Color
            Get
                Return Back(2)
            End Get
            Set(value As Color)
                Back(2) = value
            End Set
        End Property

        Public Property BackColor4 As Color
            Get
                Return Back(3)
            End Get
            Set(value As Color)
                Back(3) = value
            End Set
        End Property

        Public Property BackColor5 As Color
            Get
                Return Back(4)
            End Get
            Set(value As Color)
                Back(4) = value
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return _textColor
            End Get
            Set(value As Color)
                _textColor = value : Changed()
            End Set
        End Property
    End Class

    Public Class PaletteRibbonTab
        Private ReadOnly _tabDraw As PaletteRibbonDraw

        Public Sub New(owner As Control)
            _tabDraw = New PaletteRibbonDraw(owner)
        End Sub

        Public ReadOnly Property TabDraw As PaletteRibbonDraw
            Get
                Return _tabDraw
            End Get
        End Property
    End Class

    Public Class PaletteNavigatorBar
        Inherits PaletteObjectBase
        Private _checkButtonGap As Integer = -1

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        ''' <summary>Gap in pixels between the bar's check buttons.</summary>
        Public Property CheckButtonGap As Integer
            Get
                Return _checkButtonGap
            End Get
            Set(value As Integer)
                _checkButtonGap = value : Changed()
            End Set
        End Property
    End Class

    ''' <summary>Look of a navigator or page in one state.</summary>
    Public Class PaletteNavigatorState
        Private ReadOnly _page As PaletteBack
        Private ReadOnly _panel As PaletteBack
        Private ReadOnly _bar As PaletteNavigatorBar
        Private ReadOnly _checkButton As PaletteTriple
        Private ReadOnly _tab As PaletteTriple
        Private ReadOnly _ribbonTab As PaletteRibbonTab

        Public Sub New(owner As Control)
            _page = New PaletteBack(owner)
            _panel = New PaletteBack(owner)
            _bar = New PaletteNavigatorBar(owner)
            _checkButton = New PaletteTriple(owner)
            _tab = New PaletteTriple(owner)
            _ribbonTab = New PaletteRibbonTab(owner)
        End Sub

        Public ReadOnly Property Page As PaletteBack
            Get
                Return _page
            End Get
        End Property

        Public ReadOnly Property Panel As PaletteBack
            Get
                Return _panel
            End Get
        End Property

        Public ReadOnly Property Bar As PaletteNavigatorBar
            Get
                Return _bar
            End Get
        End Property

        Public ReadOnly Property CheckButton As PaletteTriple
            Get
                Return _checkButton
            End Get
        End Property

        Public ReadOnly Property Tab As PaletteTriple
            Get
                Return _tab
            End Get
        End Property

        Public ReadOnly Property RibbonTab As PaletteRibbonTab
            Get
                Return _ribbonTab
            End Get
        End Property
    End Class

    Public Class NavigatorBar
        Public Property TabBorderStyle As TabBorderStyle
        Public Property TabStyle As TabStyle
        Public Property CheckButtonStyle As ButtonStyle
        Public Property BarOrientation As VisualOrientation = VisualOrientation.Top
        Public Property ItemOrientation As ButtonOrientation
    End Class

    Public Class NavigatorButton
        Private ReadOnly _buttonSpecs As New KryptonItemCollection(Of ButtonSpecNavigator)

        Public Property ButtonDisplayLogic As ButtonDisplayLogic
        Public Property CloseButtonAction As CloseButtonAction
        Public Property CloseButtonDisplay As ButtonDisplay
        Public Property ContextButtonAction As ContextButtonAction
        Public Property ContextButtonDisplay As ButtonDisplay
        Public Property CloseButtonShortcut As Keys
        Public Property ContextButtonShortcut As Keys
        Public Property NextButtonShortcut As Keys
        Public Property PreviousButtonShortcut As Keys

        Public ReadOnly Property ButtonSpecs As KryptonItemCollection(Of ButtonSpecNavigator)
            Get
                Return _buttonSpecs
            End Get
        End Property
    End Class

    Public Class NavigatorHeaderValues
        Public Property MapImage As MapKryptonPageImage
    End Class

    Public Class NavigatorHeader
        Private ReadOnly _owner As Control
        Private _positionBar As VisualOrientation = VisualOrientation.Top
        Private _positionPrimary As VisualOrientation = VisualOrientation.Top
        Private ReadOnly _valuesPrimary As New NavigatorHeaderValues()

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property HeaderPositionBar As VisualOrientation
            Get
                Return _positionBar
            End Get
            Set(value As VisualOrientation)
                _positionBar = value : _owner.PerformLayout()
            End Set
        End Property

        Public Property HeaderPositionPrimary As VisualOrientation
            Get
                Return _positionPrimary
            End Get
            Set(value As VisualOrientation)
                _positionPrimary = value : _owner.PerformLayout()
            End Set
        End Property

        Public ReadOnly Property HeaderValuesPrimary As NavigatorHeaderValues
            Get
                Return _valuesPrimary
            End Get
        End Property
    End Class

    Public Class NavigatorOutlook
        Public Property CheckButtonStyle As ButtonStyle
        Public Property TextAddRemoveButtons As String
        Public Property TextFewerButtons As String
        Public Property TextMoreButtons As String
    End Class

    ''' <summary>
    ''' A page of a navigator. Visible says whether the navigator offers the page; the navigator
    ''' itself shows only the selected page.
    ''' </summary>
    Public Class KryptonPage
        Inherits Panel
        Implements ISupportInitialize

        Private _shown As Boolean = True
        Private ReadOnly _buttonSpecs As New KryptonItemCollection(Of ButtonSpecAny)
        Private ReadOnly _stateCommon As PaletteNavigatorState
        Private ReadOnly _stateNormal As PaletteNavigatorState
        Private ReadOnly _statePressed As PaletteNavigatorState
        Private ReadOnly _stateSelected As PaletteNavigatorState
        Private ReadOnly _stateTracking As PaletteNavigatorState
        Friend Navigator As KryptonNavigator

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _stateCommon = New PaletteNavigatorState(Me)
            _stateNormal = New PaletteNavigatorState(Me)
            _statePressed = New PaletteNavigatorState(Me)
            _stateSelected = New PaletteNavigatorState(Me)
            _stateTracking = New PaletteNavigatorState(Me)
        End Sub

        Public Property AutoHiddenSlideSize As Size = New Size(200, 200)
        Public Property Flags As Integer
        Public Property ImageLarge As Image
        Public Property ImageMedium As Image
        Public Property ImageSmall As Image
        Public Property LastVisibleSet As Boolean = True
        Public Property UniqueName As String

        Public ReadOnly Property ButtonSpecs As KryptonItemCollection(Of ButtonSpecAny)
            Get
                Return _buttonSpecs
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteNavigatorState
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property StateNormal As PaletteNavigatorState
            Get
                Return _stateNormal
            End Get
        End Property

        Public ReadOnly Property StatePressed As PaletteNavigatorState
            Get
                Return _statePressed
            End Get
        End Property

        Public ReadOnly Property StateSelected As PaletteNavigatorState
            Get
                Return _stateSelected
            End Get
        End Property

        Public ReadOnly Property StateTracking As PaletteNavigatorState
            Get
                Return _stateTracking
            End Get
        End Property

        ''' <summary>Whether the navigator offers this page (its tab or button is shown).</summary>
        Public Shadows Property Visible As Boolean
            Get
                Return _shown
            End Get
            Set(value As Boolean)
                If _shown = value Then Return
                _shown = value
                LastVisibleSet = value
                If Navigator IsNot Nothing Then Navigator.PageVisibilityChanged(Me) Else MyBase.Visible = value
            End Set
        End Property

        Friend Sub ShowPage(show As Boolean)
            If MyBase.Visible <> show Then MyBase.Visible = show
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If Navigator IsNot Nothing Then Navigator.PerformLayout() : Navigator.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim nav = If(Navigator IsNot Nothing, Navigator.StateCommon.Page, Nothing)
            Dim p = _stateCommon.Page
            Dim c1 = p.Color1, c2 = p.Color2
            If c1.IsEmpty AndAlso nav IsNot Nothing Then c1 = nav.Color1 : c2 = nav.Color2
            If c1.IsEmpty OrElse p.Draw = InheritBool.False OrElse _stateCommon.Panel.Draw = InheritBool.False AndAlso p.Color1.IsEmpty Then
                MyBase.OnPaintBackground(e)
            Else
                FillBack(e.Graphics, ClientRectangle, c1, FirstColor(c2, c1))
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonPageCollection
        Inherits KryptonItemCollection(Of KryptonPage)
    End Class

    ''' <summary>Shows one of its pages at a time with a tab or check button for each visible page.</summary>
    Public Class KryptonNavigator
        Inherits Control
        Implements ISupportInitialize

        Private Const TabHeight As Integer = 24
        Private Const HeaderHeight As Integer = 26
        Private Const BarHeight As Integer = 34

        Private ReadOnly _pages As New KryptonPageCollection()
        Private _selected As KryptonPage
        Private _mode As NavigatorMode = NavigatorMode.BarRibbonTabGroup
        Private ReadOnly _bar As New NavigatorBar()
        Private ReadOnly _button As New NavigatorButton()
        Private ReadOnly _header As NavigatorHeader
        Private ReadOnly _outlook As New NavigatorOutlook()
        Private ReadOnly _stateCommon As PaletteNavigatorState
        Private _pageBackStyle As PaletteBackStyle
        Private _paletteMode As PaletteMode
        Private _initializing As Boolean
        Private _hot As KryptonPage
        Private _pressed As Boolean
        Private ReadOnly _items As New List(Of KeyValuePair(Of KryptonPage, Rectangle))
        Private _barRect, _headerRect, _pageRect As Rectangle
        Private ReadOnly _specButtons As New List(Of Button)

        Public Event Selected As EventHandler(Of KryptonPageEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _header = New NavigatorHeader(Me)
            _stateCommon = New PaletteNavigatorState(Me)
            AddHandler _pages.Changed, AddressOf PagesChanged
            AddHandler _button.ButtonSpecs.Changed, AddressOf BuildSpecButtons
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(250, 150)
            End Get
        End Property

        Public ReadOnly Property Pages As KryptonPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property NavigatorMode As NavigatorMode
            Get
                Return _mode
            End Get
            Set(value As NavigatorMode)
                _mode = value : PerformLayout() : Invalidate()
            End Set
        End Property

        Public ReadOnly Property Bar As NavigatorBar
            Get
                Return _bar
            End Get
        End Property

        Public ReadOnly Property Button As NavigatorButton
            Get
                Return _button
            End Get
        End Property

        Public ReadOnly Property Header As NavigatorHeader
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property Outlook As NavigatorOutlook
            Get
                Return _outlook
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteNavigatorState
            Get
                Return _stateCommon
            End Get
        End Property

        Public Property PageBackStyle As PaletteBackStyle
            Get
                Return _pageBackStyle
            End Get
            Set(value As PaletteBackStyle)
                _pageBackStyle = value
            End Set
        End Property

        Public Property PaletteMode As PaletteMode
            Get
                Return _paletteMode
            End Get
            Set(value As PaletteMode)
                _paletteMode = value
            End Set
        End Property

        ''' <summary>The page shown; a page that is not in Pages or not visible is ignored.</summary>
        Public Property SelectedPage As KryptonPage
            Get
                Return _selected
            End Get
            Set(value As KryptonPage)
                If value Is _selected Then Return
                If value IsNot Nothing AndAlso (Not _pages.Contains(value) OrElse Not value.Visible) Then Return
                _selected = value
                ShowSelected()
                If Not _initializing Then
                    RaiseEvent Selected(Me, New KryptonPageEventArgs(value, SelectedIndex))
                End If
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return If(_selected Is Nothing, -1, _pages.IndexOf(_selected))
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _pages.Count Then SelectedPage = _pages(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            If _selected Is Nothing Then SelectFirstVisible()
        End Sub

        Private Sub PagesChanged(sender As Object, e As EventArgs)
            For Each p In _pages
                p.Navigator = Me
                If p.Parent IsNot Me Then Controls.Add(p)
            Next
            For i = Controls.Count - 1 To 0 Step -1
                Dim p = TryCast(Controls(i), KryptonPage)
                If p IsNot Nothing AndAlso Not _pages.Contains(p) Then p.Navigator = Nothing : Controls.RemoveAt(i)
            Next
            If _selected Is Nothing OrElse Not _pages.Contains(_selected) Then
                _selected = Nothing
                SelectFirstVisible()
            End If
            ShowSelected()
        End Sub

        Private Sub SelectFirstVisible()
            For Each p In _pages
                If p.Visible Then SelectedPage = p : Return
            Next
        End Sub

        Friend Sub PageVisibilityChanged(page As KryptonPage)
            If page Is _selected AndAlso Not page.Visible Then
                ' The next visible page takes its place, else the nearest one before it.
                Dim i = _pages.IndexOf(page)
                Dim nextPage As KryptonPage = Nothing
                For j = i + 1 To _pages.Count - 1
                    If _pages(j).Visible Then nextPage = _pages(j) : Exit For
                Next
                For j = i - 1 To 0 Step -1
                    If nextPage Is Nothing AndAlso _pages(j).Visible Then nextPage = _pages(j)
                Next
                _selected = Nothing
                If nextPage IsNot Nothing Then SelectedPage = nextPage
            ElseIf _selected Is Nothing AndAlso page.Visible Then
                SelectedPage = page
            End If
            ShowSelected()
        End Sub

        Private Sub ShowSelected()
            If _mode = NavigatorMode.HeaderBarCheckButtonGroup Then BuildSpecButtons(Me, EventArgs.Empty)
            PerformLayout()
            For Each p In _pages
                p.ShowPage(p Is _selected)
            Next
            Invalidate()
        End Sub

        Private Sub BuildSpecButtons(sender As Object, e As EventArgs)
            For Each b In _specButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            _specButtons.Clear()
            ' The navigator's own header buttons, then those of the page shown.
            Dim specs As New List(Of ButtonSpecAny)(_button.ButtonSpecs)
            If _selected IsNot Nothing Then specs.AddRange(_selected.ButtonSpecs)
            For Each spec In specs
                Dim b = spec.MakeButton()
                b.BackColor = Color.Transparent
                _specButtons.Add(b)
                Controls.Add(b)
                b.BringToFront()
            Next
            PerformLayout()
        End Sub

        Private Function Rtl() As Boolean
            Return RightToLeft = RightToLeft.Yes
        End Function

        Private Function Mirror(r As Rectangle) As Rectangle
            If Not Rtl() Then Return r
            Return New Rectangle(Width - r.Right, r.Y, r.Width, r.Height)
        End Function

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            If _stateCommon Is Nothing Then MyBase.OnLayout(levent) : Return
            Dim top = 0, bottom = Height
            _items.Clear()
            _headerRect = Rectangle.Empty
            Dim visiblePages As New List(Of KryptonPage)
            For Each p In _pages
                If p.Visible Then visiblePages.Add(p)
            Next
            If _mode = NavigatorMode.BarRibbonTabGroup Then
                _barRect = New Rectangle(0, 0, Width, TabHeight)
                top = TabHeight
                Dim x = 2
                For Each p In visiblePages
                    Dim w = TextRenderer.MeasureText(If(p.Text, ""), Font).Width + 18
                    _items.Add(New KeyValuePair(Of KryptonPage, Rectangle)(p, Mirror(New Rectangle(x, 3, w, TabHeight - 3))))
                    x += w + 1
                Next
            Else
                If _header.HeaderPositionBar = VisualOrientation.Bottom Then
                    _barRect = New Rectangle(0, bottom - BarHeight, Width, BarHeight) : bottom -= BarHeight
                Else
                    _barRect = New Rectangle(0, top, Width, BarHeight) : top += BarHeight
                End If
                If _header.HeaderPositionPrimary = VisualOrientation.Bottom Then
                    _headerRect = New Rectangle(0, bottom - HeaderHeight, Width, HeaderHeight) : bottom -= HeaderHeight
                Else
                    _headerRect = New Rectangle(0, top, Width, HeaderHeight) : top += HeaderHeight
                End If
                Dim gap = If(_stateCommon.Bar.CheckButtonGap >= 0, Math.Min(_stateCommon.Bar.CheckButtonGap, 6), 2)
                If visiblePages.Count > 0 Then
                    Dim w = Math.Max(20, (Width - 4 - gap * (visiblePages.Count - 1)) \ visiblePages.Count)
                    For i = 0 To visiblePages.Count - 1
                        _items.Add(New KeyValuePair(Of KryptonPage, Rectangle)(visiblePages(i), Mirror(New Rectangle(2 + i * (w + gap), _barRect.Y + 2, w, BarHeight - 4))))
                    Next
                End If
                ' Header buttons at the far end of the header.
                Dim bx = Width - 2
                For Each b In _specButtons
                    b.Height = HeaderHeight - 4
                    bx -= b.Width
                    b.Bounds = Mirror(New Rectangle(bx, _headerRect.Y + 2, b.Width, b.Height))
                Next
            End If
            For Each b In _specButtons
                b.Visible = _mode <> NavigatorMode.BarRibbonTabGroup
            Next
            _pageRect = New Rectangle(0, top, Width, Math.Max(0, bottom - top))
            MyBase.OnLayout(levent)
            ' The navigator places its pages itself, whatever Dock they were given.
            For Each p In _pages
                If p.Dock <> DockStyle.None Then p.Dock = DockStyle.None
                If p.Bounds <> _pageRect Then p.Bounds = _pageRect
            Next
        End Sub

        Private Shared Function IsDark(c As Color) As Boolean
            Return Not c.IsEmpty AndAlso c.GetBrightness() < 0.45F
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            If _mode = NavigatorMode.BarRibbonTabGroup Then
                FillBack(g, _barRect, FirstColor(_stateCommon.Tab.Back.Color1, Color.FromArgb(227, 239, 255)),
                         FirstColor(_stateCommon.Tab.Back.Color2, _stateCommon.Tab.Back.Color1, Color.FromArgb(199, 221, 250)))
                Using pen As New Pen(Color.FromArgb(141, 178, 227))
                    g.DrawLine(pen, 0, _barRect.Bottom - 1, Width, _barRect.Bottom - 1)
                End Using
                For Each kv In _items
                    PaintTab(g, kv.Key, kv.Value)
                Next
            Else
                FillBack(g, _headerRect, Color.FromArgb(227, 239, 255), Color.FromArgb(173, 209, 255))
                If _selected IsNot Nothing Then
                    Dim hr = _headerRect
                    hr.Inflate(-6, 0)
                    DrawContent(g, hr, _selected.Text, Nothing, Color.Empty, New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold), Color.FromArgb(21, 66, 139),
                                PaletteRelativeAlign.Near, PaletteRelativeAlign.Center, PaletteRelativeAlign.Near, PaletteRelativeAlign.Center, False, 0, Rtl(), Enabled)
                End If
                FillBack(g, _barRect, Color.FromArgb(227, 239, 255), Color.FromArgb(189, 215, 250))
                Using pen As New Pen(Color.FromArgb(101, 147, 207))
                    g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
                    g.DrawLine(pen, 0, _barRect.Y, Width, _barRect.Y)
                End Using
                For Each kv In _items
                    PaintCheckButton(g, kv.Key, kv.Value)
                Next
            End If
        End Sub

        Private Sub PaintTab(g As Graphics, p As KryptonPage, r As Rectangle)
            Dim isSel = p Is _selected, isHot = p Is _hot
            Dim st = If(isSel, p.StateSelected, If(isHot, If(_pressed, p.StatePressed, p.StateTracking), p.StateNormal))
            Dim c1 = FirstColor(st.RibbonTab.TabDraw.BackColor1, p.StateCommon.RibbonTab.TabDraw.BackColor1)
            Dim c2 = FirstColor(st.RibbonTab.TabDraw.BackColor2, p.StateCommon.RibbonTab.TabDraw.BackColor2, c1)
            If c1.IsEmpty Then
                If isSel Then c1 = Color.White : c2 = Color.FromArgb(235, 243, 254)
                If Not isSel AndAlso isHot Then c1 = Color.FromArgb(255, 250, 230) : c2 = Color.FromArgb(250, 231, 180)
            End If
            FillBack(g, r, c1, c2)
            If isSel OrElse isHot Then
                Using pen As New Pen(Color.FromArgb(141, 178, 227))
                    g.DrawLines(pen, {New Point(r.X, r.Bottom), New Point(r.X, r.Y), New Point(r.Right - 1, r.Y), New Point(r.Right - 1, r.Bottom)})
                End Using
            End If
            Dim fore = FirstColor(st.RibbonTab.TabDraw.TextColor, p.StateCommon.RibbonTab.TabDraw.TextColor, If(IsDark(c1), Color.White, Color.FromArgb(21, 66, 139)))
            DrawContent(g, r, p.Text, Nothing, Color.Empty, Font, fore, PaletteRelativeAlign.Center, PaletteRelativeAlign.Center,
                        PaletteRelativeAlign.Center, PaletteRelativeAlign.Center, False, 0, Rtl(), Enabled)
        End Sub

        Private Sub PaintCheckButton(g As Graphics, p As KryptonPage, r As Rectangle)
            Dim isSel = p Is _selected, isHot = p Is _hot
            If isSel OrElse isHot Then
                Dim c = If(isSel, If(isHot, New Color() {Color.FromArgb(254, 145, 78), Color.FromArgb(255, 211, 142)}, New Color() {Color.FromArgb(255, 213, 140), Color.FromArgb(255, 173, 85)}),
                           New Color() {Color.FromArgb(255, 244, 204), Color.FromArgb(255, 208, 145)})
                FillBack(g, r, c(0), c(1))
                DrawBorder(g, r, Color.FromArgb(0, 0, 128), 1, PaletteDrawBorders.All)
            End If
            Dim img = If(p.ImageSmall, p.ImageMedium)
            Dim text = p.Text
            ' The text, with the image beside it when both fit.
            Dim textW = If(String.IsNullOrEmpty(text), 0, TextRenderer.MeasureText(g, text, Font).Width)
            If img IsNot Nothing AndAlso textW > 0 AndAlso textW + img.Width + 6 > r.Width - 4 Then img = Nothing
            Dim gap = If(_stateCommon.CheckButton.Content.AdjacentGap >= 0, _stateCommon.CheckButton.Content.AdjacentGap, 3)
            DrawContent(g, Rectangle.Inflate(r, -2, -2), text, img, Color.Empty, Font, ForeColor, PaletteRelativeAlign.Center, PaletteRelativeAlign.Center,
                        PaletteRelativeAlign.Center, PaletteRelativeAlign.Center, False, gap, Rtl(), Enabled)
        End Sub

        Private Function ItemAt(pt As Point) As KryptonPage
            For Each kv In _items
                If kv.Value.Contains(pt) Then Return kv.Key
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            Dim p = ItemAt(e.Location)
            If p IsNot _hot Then _hot = p : Invalidate()
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hot = Nothing : _pressed = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _pressed = e.Button = MouseButtons.Left
            Dim p = ItemAt(e.Location)
            If p IsNot Nothing AndAlso e.Button = MouseButtons.Left Then SelectedPage = p
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnRightToLeftChanged(e As EventArgs)
            MyBase.OnRightToLeftChanged(e)
            PerformLayout()
            Invalidate()
        End Sub
    End Class

End Namespace
