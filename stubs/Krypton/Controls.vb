' Stand-in for the other controls and components of the ComponentFactory.Krypton Toolkit library:
' KryptonForm, KryptonComboBox, KryptonTextBox, KryptonCheckBox, KryptonLabel, KryptonHeader,
' KryptonSeparator, KryptonMonthCalendar, KryptonDataGridView, KryptonManager, KryptonPalette and
' ButtonSpecAny. Each builds on the matching WinForms control and applies its palette values.

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>A form; StateCommon holds the caption's look, TextExtra a second caption text.</summary>
    Public Class KryptonForm
        Inherits Form

        Private ReadOnly _stateCommon As PaletteHeaderRedirect
        Private _textExtra As String

        Public Sub New()
            _stateCommon = New PaletteHeaderRedirect(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteHeaderRedirect
            Get
                Return _stateCommon
            End Get
        End Property

        Public Property TextExtra As String
            Get
                Return _textExtra
            End Get
            Set(value As String)
                _textExtra = value
            End Set
        End Property
    End Class

    ''' <summary>A list of items (button specs, pages, ranges) that tells its owner when it changes.</summary>
    Public Class KryptonItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Friend Event Changed As EventHandler

        Public Sub AddRange(values() As T)
            If values Is Nothing Then Return
            For Each i In values
                Items.Add(i)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A small button shown inside a control (text box, navigator header); raises Click.</summary>
    Public Class ButtonSpecAny
        Inherits Component

        Public Property Image As Image
        Public Property UniqueName As String
        Public Property ContextMenuStrip As ContextMenuStrip

        Public Event Click As EventHandler

        ''' <summary>Raises Click and opens the ContextMenuStrip under the given control.</summary>
        Friend Sub PerformClick(shownOn As Control)
            RaiseEvent Click(Me, EventArgs.Empty)
            If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(shownOn, New Point(0, shownOn.Height))
        End Sub

        ''' <summary>A flat WinForms button showing this spec; "..." marks one that opens a menu or is handled (its image may be a blank placeholder).</summary>
        Friend Function MakeButton() As Button
            Dim b As New Button
            b.FlatStyle = FlatStyle.Flat
            b.Image = Image
            b.Text = If(ContextMenuStrip IsNot Nothing OrElse ClickEvent IsNot Nothing, "...", "")
            b.Width = If(Image IsNot Nothing, Image.Width + 6, 20)
            b.TabStop = False
            b.Cursor = Cursors.Default
            b.FlatAppearance.BorderSize = 0
            AddHandler b.Click, AddressOf Button_Click
            Return b
        End Function

        Private Sub Button_Click(sender As Object, e As EventArgs)
            PerformClick(CType(sender, Control))
        End Sub
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A text box with button specs at its far side and a text colour from StateCommon.</summary>
    Public Class KryptonTextBox
        Inherits TextBox

        Private ReadOnly _buttonSpecs As New KryptonItemCollection(Of ButtonSpecAny)
        Private ReadOnly _stateCommon As PaletteTriple

        Public Sub New()
            _stateCommon = New PaletteTriple(Me)
            AddHandler _buttonSpecs.Changed, AddressOf BuildButtons
        End Sub

        Public ReadOnly Property ButtonSpecs As KryptonItemCollection(Of ButtonSpecAny)
            Get
                Return _buttonSpecs
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteTriple
            Get
                Return _stateCommon
            End Get
        End Property

        Private Sub BuildButtons(sender As Object, e As EventArgs)
            For i = Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(i).Tag Is ButtonSpecAny Then Controls.RemoveAt(i)
            Next
            For Each spec In _buttonSpecs
                Dim b = spec.MakeButton()
                b.Tag = spec
                Controls.Add(b)
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            If _stateCommon Is Nothing Then MyBase.OnLayout(e) : Return
            Dim c = _stateCommon.Content.Color1
            If Not c.IsEmpty AndAlso ForeColor <> c Then ForeColor = c
            Dim side = If(RightToLeft = RightToLeft.Yes, DockStyle.Left, DockStyle.Right)
            For Each b As Control In Controls
                If TypeOf b.Tag Is ButtonSpecAny AndAlso b.Dock <> side Then b.Dock = side
            Next
            MyBase.OnLayout(e)
        End Sub
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Private ReadOnly _stateCommon As PaletteContent
        Private ReadOnly _values As ButtonValues
        Private _labelStyle As LabelStyle

        Public Sub New()
            _stateCommon = New PaletteContent(Me)
            _values = New ButtonValues(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteContent
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property Values As ButtonValues
            Get
                Return _values
            End Get
        End Property

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
            End Set
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            If _stateCommon Is Nothing Then MyBase.OnLayout(e) : Return
            Dim f = _stateCommon.ShortText.Font
            If f IsNot Nothing AndAlso Not f.Equals(Font) Then Font = f
            MyBase.OnLayout(e)
        End Sub
    End Class

    ''' <summary>A label; Values.Text is its Text, Values.ExtraText follows on the next line.</summary>
    Public Class KryptonLabel
        Inherits Label

        Private ReadOnly _values As ButtonValues

        Public Sub New()
            _values = New ButtonValues(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As ButtonValues
            Get
                Return _values
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If String.IsNullOrEmpty(_values.ExtraText) Then
                MyBase.OnPaint(e)
            Else
                TextRenderer.DrawText(e.Graphics, _values.FullText(), Font, ClientRectangle, ForeColor, TextFormatFlags.NoPrefix Or TextFormatFlags.WordBreak Or
                                      If(RightToLeft = RightToLeft.Yes, TextFormatFlags.Right Or TextFormatFlags.RightToLeft, TextFormatFlags.Left))
            End If
        End Sub
    End Class

    ''' <summary>Heading, description and image of a header.</summary>
    Public Class HeaderValues
        Private ReadOnly _owner As Control
        Private _heading As String
        Private _description As String
        Private _image As Image

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(value As String)
                _heading = value : _owner.Invalidate()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value : _owner.Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : _owner.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>A caption bar: image and heading at the near side, description at the far side.</summary>
    Public Class KryptonHeader
        Inherits Control

        Private ReadOnly _stateCommon As PaletteTriple
        Private ReadOnly _values As HeaderValues
        Private _headerStyle As HeaderStyle = HeaderStyle.Primary

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _stateCommon = New PaletteTriple(Me)
            _values = New HeaderValues(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteTriple
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property Values As HeaderValues
            Get
                Return _values
            End Get
        End Property

        Public Property HeaderStyle As HeaderStyle
            Get
                Return _headerStyle
            End Get
            Set(value As HeaderStyle)
                _headerStyle = value : Invalidate()
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 26)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            Dim secondary = _headerStyle = HeaderStyle.Secondary
            FillBack(g, r, FirstColor(_stateCommon.Back.Color1, If(secondary, Color.FromArgb(227, 239, 255), Color.FromArgb(89, 135, 214))),
                     FirstColor(_stateCommon.Back.Color2, If(secondary, Color.FromArgb(173, 209, 255), Color.FromArgb(3, 56, 148))), _stateCommon.Back.Image)
            Dim sides = _stateCommon.Border.DrawBorders
            DrawBorder(g, r, FirstColor(_stateCommon.Border.Color1, Color.FromArgb(101, 147, 207)), If(_stateCommon.Border.Width >= 0, _stateCommon.Border.Width, 1),
                       If(sides = PaletteDrawBorders.Inherit, PaletteDrawBorders.All, sides))
            Dim headFont = FirstFont(New Font(Font, If(secondary, FontStyle.Regular, FontStyle.Bold)), _stateCommon.Content.ShortText.Font)
            Dim fore = FirstColor(_stateCommon.Content.ShortText.Color1, If(secondary, Color.Black, Color.White))
            Dim content = Rectangle.Inflate(r, -4, -1)
            Dim rtl = RightToLeft = RightToLeft.Yes
            DrawContent(g, content, _values.Heading, _values.Image, Color.Empty, headFont, fore, PaletteRelativeAlign.Near, PaletteRelativeAlign.Center,
                        PaletteRelativeAlign.Near, PaletteRelativeAlign.Center, False, 4, rtl, Enabled)
            If Not String.IsNullOrEmpty(_values.Description) Then
                DrawContent(g, content, _values.Description, Nothing, Color.Empty, Me.Font, fore, PaletteRelativeAlign.Far, PaletteRelativeAlign.Center,
                            PaletteRelativeAlign.Far, PaletteRelativeAlign.Center, False, 0, rtl, Enabled)
            End If
        End Sub
    End Class

    ''' <summary>A thin bar between two areas, filled with its StateCommon back colours.</summary>
    Public Class KryptonSeparator
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _stateCommon As PaletteDoubleRedirect
        Private _separatorStyle As SeparatorStyle

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _stateCommon = New PaletteDoubleRedirect(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteDoubleRedirect
            Get
                Return _stateCommon
            End Get
        End Property

        Public Property SeparatorStyle As SeparatorStyle
            Get
                Return _separatorStyle
            End Get
            Set(value As SeparatorStyle)
                _separatorStyle = value : Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            FillBack(e.Graphics, ClientRectangle, FirstColor(_stateCommon.Back.Color1, Color.FromArgb(214, 228, 246)),
                     FirstColor(_stateCommon.Back.Color2, _stateCommon.Back.Color1, Color.FromArgb(214, 228, 246)))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A month calendar; StateCommon.Header colours and font go to its title.</summary>
    Public Class KryptonMonthCalendar
        Inherits MonthCalendar

        Private ReadOnly _stateCommon As PaletteHeaderRedirect
        Private _controlBackStyle As PaletteBackStyle

        Public Sub New()
            _stateCommon = New PaletteHeaderRedirect(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteHeaderRedirect
            Get
                Return _stateCommon
            End Get
        End Property

        Public Property ControlBackStyle As PaletteBackStyle
            Get
                Return _controlBackStyle
            End Get
            Set(value As PaletteBackStyle)
                _controlBackStyle = value
            End Set
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            If _stateCommon Is Nothing Then MyBase.OnLayout(e) : Return
            Dim h = _stateCommon.Header
            If Not h.Back.Color1.IsEmpty AndAlso TitleBackColor <> h.Back.Color1 Then TitleBackColor = h.Back.Color1
            If Not h.Content.ShortText.Color1.IsEmpty AndAlso TitleForeColor <> h.Content.ShortText.Color1 Then TitleForeColor = h.Content.ShortText.Color1
            MyBase.OnLayout(e)
        End Sub

        ' Mono's MonthCalendar draws no day cells here: the stand-in draws and picks from its own grid of
        ' nine rows (title with the month arrows, day names, six weeks, today).
        Private _month As Date

        Private Function ShownMonth() As Date
            If _month = Date.MinValue Then _month = New Date(SelectionStart.Year, SelectionStart.Month, 1)
            Return _month
        End Function

        Private Function FirstShownDay() As Date
            Dim m As Date = ShownMonth()
            Return m.AddDays(-((m.DayOfWeek - FirstDayOfWeekShown() + 7) Mod 7))
        End Function

        Private Function FirstDayOfWeekShown() As Integer
            If FirstDayOfWeek = Day.Default Then Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
            Return (FirstDayOfWeek + 1) Mod 7
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics, w As Integer = ClientSize.Width \ 7, h As Integer = ClientSize.Height \ 9
            g.Clear(BackColor)
            Dim title As New Rectangle(0, 0, ClientSize.Width, h)
            FillBack(g, title, TitleBackColor, TitleBackColor)
            DrawArrow(g, New Rectangle(0, 0, w, h), VisualOrientation.Left, TitleForeColor)
            DrawArrow(g, New Rectangle(ClientSize.Width - w, 0, w, h), VisualOrientation.Right, TitleForeColor)
            TextRenderer.DrawText(g, ShownMonth().ToString("MMMM yyyy"), Font, title, TitleForeColor)
            Dim names() As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortestDayNames
            Dim first As Date = FirstShownDay(), firstDay As Integer = FirstDayOfWeekShown()
            For i As Integer = 0 To 6
                TextRenderer.DrawText(g, names((firstDay + i) Mod 7), Font, New Rectangle(i * w, h, w, h), ForeColor)
            Next
            For i As Integer = 0 To 41
                Dim d As Date = first.AddDays(i), cell As New Rectangle((i Mod 7) * w, (i \ 7 + 2) * h, w, h)
                Dim selected As Boolean = d >= SelectionStart.Date AndAlso d <= SelectionEnd.Date
                If selected Then g.FillRectangle(SystemBrushes.Highlight, cell)
                If d = TodayDate.Date Then g.DrawRectangle(Pens.Red, cell.X, cell.Y, cell.Width - 1, cell.Height - 1)
                TextRenderer.DrawText(g, d.Day.ToString(), Font, cell,
                    If(selected, SystemColors.HighlightText, If(d.Month = ShownMonth().Month, ForeColor, TrailingForeColor)))
            Next
            TextRenderer.DrawText(g, "Today: " & TodayDate.ToShortDateString(), Font, New Rectangle(0, 8 * h, ClientSize.Width, h), ForeColor)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim w As Integer = Math.Max(1, ClientSize.Width \ 7), h As Integer = Math.Max(1, ClientSize.Height \ 9), row As Integer = e.Y \ h
            If row = 0 AndAlso e.X < w Then
                _month = ShownMonth().AddMonths(-1) : Invalidate()
            ElseIf row = 0 AndAlso e.X >= ClientSize.Width - w Then
                _month = ShownMonth().AddMonths(1) : Invalidate()
            ElseIf row >= 2 AndAlso row <= 7 Then
                SetDate(FirstShownDay().AddDays((row - 2) * 7 + Math.Min(6, e.X \ w)))
            ElseIf row = 8 Then
                SetDate(TodayDate)
            End If
        End Sub

        Protected Overrides Sub OnDateChanged(drevent As DateRangeEventArgs)
            _month = New Date(SelectionStart.Year, SelectionStart.Month, 1)
            Invalidate()
            MyBase.OnDateChanged(drevent)
        End Sub
    End Class

    Public Class KryptonDataGridView
        Inherits DataGridView
    End Class

    ''' <summary>Texts of the message boxes and calendars.</summary>
    Public Class KryptonGlobalStrings
        Public Property Abort As String = "Abort"
        Public Property Cancel As String = "Cancel"
        Public Property Close As String = "Close"
        Public Property Ignore As String = "Ignore"
        Public Property No As String = "No"
        Public Property OK As String = "OK"
        Public Property Retry As String = "Retry"
        Public Property Today As String = "Today"
        Public Property Yes As String = "Yes"
    End Class

    ''' <summary>Settings shared by all Krypton controls of the program.</summary>
    Public Class KryptonManager
        Inherits Component

        Private Shared _paletteMode As PaletteModeManager = PaletteModeManager.ProfessionalOffice2003
        Private Shared ReadOnly _strings As New KryptonGlobalStrings()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _paletteMode
            End Get
            Set(value As PaletteModeManager)
                _paletteMode = value
            End Set
        End Property

        Public ReadOnly Property GlobalStrings As KryptonGlobalStrings
            Get
                Return _strings
            End Get
        End Property
    End Class

    ''' <summary>A named palette component; the program only creates it.</summary>
    Public Class KryptonPalette
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

End Namespace
