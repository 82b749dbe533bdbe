' Drawing helpers of the ComponentFactory.Krypton stand-in: resolve palette values through the
' state chain and paint backgrounds, borders, images and text with GDI+.

Imports System.Drawing.Imaging

Namespace ComponentFactory.Krypton.Toolkit

    Friend Module Render

        Friend Function FirstColor(ParamArray colors() As Color) As Color
            For Each c In colors
                If Not c.IsEmpty Then Return c
            Next
            Return Color.Empty
        End Function

        Friend Function FirstAlign(fallback As PaletteRelativeAlign, ParamArray aligns() As PaletteRelativeAlign) As PaletteRelativeAlign
            For Each a In aligns
                If a <> PaletteRelativeAlign.Inherit Then Return a
            Next
            Return fallback
        End Function

        Friend Function FirstBool(fallback As Boolean, ParamArray values() As InheritBool) As Boolean
            For Each v In values
                If v <> InheritBool.Inherit Then Return v = InheritBool.True
            Next
            Return fallback
        End Function

        Friend Function FirstFont(fallback As Font, ParamArray fonts() As Font) As Font
            For Each f In fonts
                If f IsNot Nothing Then Return f
            Next
            Return fallback
        End Function

        ''' <summary>Fills rect with a vertical gradient from c1 to c2 (or c1 alone).</summary>
        Friend Sub FillBack(g As Graphics, rect As Rectangle, c1 As Color, c2 As Color, Optional image As Image = Nothing)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            If Not c1.IsEmpty Then
                If c2.IsEmpty OrElse c2 = c1 Then
                    Using b As New SolidBrush(c1)
                        g.FillRectangle(b, rect)
                    End Using
                Else
                    Using b As New LinearGradientBrush(New Rectangle(rect.X, rect.Y - 1, rect.Width, rect.Height + 2), c1, c2, LinearGradientMode.Vertical)
                        g.FillRectangle(b, rect)
                    End Using
                End If
            End If
            If image IsNot Nothing Then g.DrawImage(image, rect)
        End Sub

        Friend Sub DrawBorder(g As Graphics, rect As Rectangle, c As Color, width As Integer, sides As PaletteDrawBorders, Optional dashed As Boolean = False)
            If c.IsEmpty OrElse width <= 0 OrElse sides = PaletteDrawBorders.None Then Return
            If sides = PaletteDrawBorders.Inherit Then sides = PaletteDrawBorders.All
            Using b As New SolidBrush(c)
                If dashed Then
                    Using p As New Pen(c, width)
                        p.DashStyle = DashStyle.Dash
                        If (sides And PaletteDrawBorders.Top) <> 0 Then g.DrawLine(p, rect.Left, rect.Top, rect.Right, rect.Top)
                        If (sides And PaletteDrawBorders.Bottom) <> 0 Then g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right, rect.Bottom - 1)
                        If (sides And PaletteDrawBorders.Left) <> 0 Then g.DrawLine(p, rect.Left, rect.Top, rect.Left, rect.Bottom)
                        If (sides And PaletteDrawBorders.Right) <> 0 Then g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom)
                    End Using
                    Return
                End If
                If (sides And PaletteDrawBorders.Top) <> 0 Then g.FillRectangle(b, rect.Left, rect.Top, rect.Width, width)
                If (sides And PaletteDrawBorders.Bottom) <> 0 Then g.FillRectangle(b, rect.Left, rect.Bottom - width, rect.Width, width)
                If (sides And PaletteDrawBorders.Left) <> 0 Then g.FillRectangle(b, rect.Left, rect.Top, width, rect.Height)
                If (sides And PaletteDrawBorders.Right) <> 0 Then g.FillRectangle(b, rect.Right - width, rect.Top, width, rect.Height)
            End Using
        End Sub

        Friend Sub DrawImage(g As Graphics, image As Image, rect As Rectangle, transparent As Color, enabled As Boolean)
            If image Is Nothing Then Return
            Dim attrs As ImageAttributes = Nothing
            If Not transparent.IsEmpty OrElse Not enabled Then
                attrs = New ImageAttributes()
                If Not transparent.IsEmpty Then attrs.SetColorKey(transparent, transparent)
                If Not enabled Then
                    ' Grey and half-transparent, as a disabled button shows its picture.
                    Dim m As New ColorMatrix(New Single()() {
                        New Single() {0.3F, 0.3F, 0.3F, 0, 0},
                        New Single() {0.59F, 0.59F, 0.59F, 0, 0},
                        New Single() {0.11F, 0.11F, 0.11F, 0, 0},
                        New Single() {0, 0, 0, 0.5F, 0},
                        New Single() {0, 0, 0, 0, 1}})
                    attrs.SetColorMatrix(m)
                End If
            End If
            Try
                If attrs Is Nothing Then
                    g.DrawImage(image, rect)
                Else
                    g.DrawImage(image, rect, 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attrs)
                    attrs.Dispose()
                End If
            Catch ex As ArgumentException
                ' An image that GDI+ cannot draw is left out.
            End Try
        End Sub

        Private Function Mirror(a As PaletteRelativeAlign, rtl As Boolean) As PaletteRelativeAlign
            If Not rtl Then Return a
            If a = PaletteRelativeAlign.Near Then Return PaletteRelativeAlign.Far
            If a = PaletteRelativeAlign.Far Then Return PaletteRelativeAlign.Near
            Return a
        End Function

        Private Function EachWordFits(g As Graphics, text As String, font As Font, room As Integer) As Boolean
            For Each w In text.Split(" "c)
                If TextRenderer.MeasureText(g, w, font).Width > room Then Return False
            Next
            Return True
        End Function

        Private Function Place(start As Integer, length As Integer, size As Integer, a As PaletteRelativeAlign) As Integer
            Select Case a
                Case PaletteRelativeAlign.Near : Return start
                Case PaletteRelativeAlign.Far : Return start + length - size
                Case Else : Return start + (length - size) \ 2
            End Select
        End Function

        ''' <summary>
        ''' Lays out an image and a text inside rect as the palette alignments ask: the image above the
        ''' text when their vertical alignments differ and both fit, else beside it. A text too wide for
        ''' one line breaks between its words, as a ribbon label does, when the lines fit. Near means right
        ''' on a right-to-left control.
        ''' </summary>
        Friend Sub DrawContent(g As Graphics, rect As Rectangle, text As String, image As Image, transparent As Color,
                               font As Font, foreColor As Color, textH As PaletteRelativeAlign, textV As PaletteRelativeAlign,
                               imageH As PaletteRelativeAlign, imageV As PaletteRelativeAlign, multiLine As Boolean,
                               gap As Integer, rtl As Boolean, enabled As Boolean)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            textH = Mirror(textH, rtl)
            imageH = Mirror(imageH, rtl)
            Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix
            If rtl Then flags = flags Or TextFormatFlags.RightToLeft
            If multiLine Then
                flags = flags Or TextFormatFlags.WordBreak
            Else
                flags = flags Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            End If
            If String.IsNullOrEmpty(text) Then text = ""
            If Not multiLine Then text = text.Replace(vbCrLf, " ").Replace(vbLf, " ")
            Dim imgSize As Size = Size.Empty
            If image IsNot Nothing Then
                imgSize = image.Size
                If imgSize.Height > rect.Height Then imgSize = New Size(imgSize.Width * rect.Height \ imgSize.Height, rect.Height)
                If imgSize.Width > rect.Width Then imgSize = New Size(rect.Width, imgSize.Height * rect.Width \ Math.Max(1, imgSize.Width))
            End If
            Dim textSize As Size = Size.Empty
            If text.Length > 0 Then textSize = TextRenderer.MeasureText(g, text, font, New Size(rect.Width, Integer.MaxValue), flags)
            Dim canStack As Boolean = image Is Nothing OrElse imageV <> textV
            Dim room As Integer = If(canStack, rect.Width, rect.Width - imgSize.Width - gap)
            If Not multiLine AndAlso TextRenderer.MeasureText(g, text, font).Width > room AndAlso text.Contains(" ") AndAlso
               EachWordFits(g, text, font, room) Then
                Dim wrapFlags As TextFormatFlags = (flags And Not (TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)) Or TextFormatFlags.WordBreak
                Dim wrapped As Size = TextRenderer.MeasureText(g, text, font, New Size(room, Integer.MaxValue), wrapFlags)
                If wrapped.Height + If(canStack AndAlso image IsNot Nothing, imgSize.Height + gap, 0) <= rect.Height Then
                    flags = wrapFlags : textSize = wrapped
                End If
            End If
            Dim textRect As Rectangle = rect
            If image IsNot Nothing Then
                Dim imgRect As Rectangle
                Dim stacked As Boolean = text.Length > 0 AndAlso imageV <> textV AndAlso imgSize.Height + gap + textSize.Height <= rect.Height
                If text.Length = 0 Then
                    imgRect = New Rectangle(Place(rect.X, rect.Width, imgSize.Width, If(imageH = PaletteRelativeAlign.Near AndAlso textH <> PaletteRelativeAlign.Near, PaletteRelativeAlign.Center, imageH)),
                                            Place(rect.Y, rect.Height, imgSize.Height, imageV), imgSize.Width, imgSize.Height)
                ElseIf stacked Then
                    imgRect = New Rectangle(Place(rect.X, rect.Width, imgSize.Width, imageH), Place(rect.Y, rect.Height, imgSize.Height, imageV), imgSize.Width, imgSize.Height)
                    ' A centred image moves off the text's side to leave the text its room.
                    If imageV = PaletteRelativeAlign.Near OrElse textV = PaletteRelativeAlign.Far Then
                        imgRect.Y = Math.Min(imgRect.Y, rect.Bottom - textSize.Height - gap - imgSize.Height)
                        textRect = New Rectangle(rect.X, imgRect.Bottom + gap, rect.Width, rect.Bottom - imgRect.Bottom - gap)
                    Else
                        imgRect.Y = Math.Max(imgRect.Y, rect.Y + textSize.Height + gap)
                        textRect = New Rectangle(rect.X, rect.Y, rect.Width, imgRect.Top - gap - rect.Y)
                    End If
                Else
                    Dim y As Integer = Place(rect.Y, rect.Height, imgSize.Height, imageV)
                    Dim textW As Integer = Math.Min(textSize.Width, rect.Width - imgSize.Width - gap)
                    Dim groupLeft As Integer
                    If imageH = PaletteRelativeAlign.Far Then
                        imgRect = New Rectangle(rect.Right - imgSize.Width, y, imgSize.Width, imgSize.Height)
                        textRect = New Rectangle(rect.X, rect.Y, rect.Width - imgSize.Width - gap, rect.Height)
                    ElseIf imageH = PaletteRelativeAlign.Near OrElse textH = PaletteRelativeAlign.Near Then
                        imgRect = New Rectangle(rect.X, y, imgSize.Width, imgSize.Height)
                        textRect = New Rectangle(imgRect.Right + gap, rect.Y, rect.Width - imgSize.Width - gap, rect.Height)
                    Else
                        ' Image and text side by side, the pair placed as the text asks.
                        groupLeft = Place(rect.X, rect.Width, imgSize.Width + gap + textW, textH)
                        imgRect = New Rectangle(groupLeft, y, imgSize.Width, imgSize.Height)
                        textRect = New Rectangle(imgRect.Right + gap, rect.Y, textW + 1, rect.Height)
                    End If
                    If rtl Then
                        ' Image on the right-hand side of the text.
                        imgRect.X = rect.Right - (imgRect.Right - rect.X)
                        textRect.X = rect.Right - (textRect.Right - rect.X)
                    End If
                End If
                DrawImage(g, image, imgRect, transparent, enabled)
            End If
            If text.Length = 0 OrElse textRect.Width <= 0 OrElse textRect.Height <= 0 Then Return
            Select Case textH
                Case PaletteRelativeAlign.Near : flags = flags Or TextFormatFlags.Left
                Case PaletteRelativeAlign.Far : flags = flags Or TextFormatFlags.Right
                Case Else : flags = flags Or TextFormatFlags.HorizontalCenter
            End Select
            ' Vertical placement done by hand so that wrapped text keeps its alignment too.
            Dim h As Integer = Math.Min(TextRenderer.MeasureText(g, text, font, New Size(textRect.Width, Integer.MaxValue), flags).Height, textRect.Height)
            Dim drawRect As New Rectangle(textRect.X, Place(textRect.Y, textRect.Height, h, textV), textRect.Width, h)
            TextRenderer.DrawText(g, text, font, drawRect, If(enabled, foreColor, SystemColors.GrayText), flags)
        End Sub

        ''' <summary>Small triangle pointing in the given direction, centred in rect.</summary>
        Friend Sub DrawArrow(g As Graphics, rect As Rectangle, dir As VisualOrientation, c As Color)
            Dim cx As Integer = rect.X + rect.Width \ 2, cy As Integer = rect.Y + rect.Height \ 2
            Dim pts() As Point
            Select Case dir
                Case VisualOrientation.Top : pts = {New Point(cx - 3, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 2)}
                Case VisualOrientation.Left : pts = {New Point(cx + 2, cy - 4), New Point(cx + 2, cy + 4), New Point(cx - 2, cy)}
                Case VisualOrientation.Right : pts = {New Point(cx - 2, cy - 4), New Point(cx - 2, cy + 4), New Point(cx + 2, cy)}
                Case Else : pts = {New Point(cx - 3, cy - 1), New Point(cx + 4, cy - 1), New Point(cx, cy + 3)}
            End Select
            Using b As New SolidBrush(c)
                g.FillPolygon(b, pts)
            End Using
        End Sub

    End Module

End Namespace
