' Stand-in for the ComponentFactory.Krypton Ribbon library: KryptonGallery (a strip of the images of
' its ImageList, one of which is marked by a click) and KryptonGalleryRange.

Namespace ComponentFactory.Krypton.Ribbon

    Public Class KryptonGalleryRange
        Inherits Component
    End Class

    Public Class KryptonGallery
        Inherits Control

        Private _imageList As ImageList
        Private ReadOnly _ranges As New ComponentFactory.Krypton.Toolkit.KryptonItemCollection(Of KryptonGalleryRange)
        Private _selectedIndex As Integer = -1
        Private _hotIndex As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Property ImageList As ImageList
            Get
                Return _imageList
            End Get
            Set(value As ImageList)
                _imageList = value : Invalidate()
            End Set
        End Property

        Public ReadOnly Property DropButtonRanges As ComponentFactory.Krypton.Toolkit.KryptonItemCollection(Of KryptonGalleryRange)
            Get
                Return _ranges
            End Get
        End Property

        Private Function CellRect(i As Integer) As Rectangle
            Dim s = _imageList.ImageSize
            Dim perRow = Math.Max(1, (Width - 2) \ (s.Width + 4))
            Dim x = 1 + (i Mod perRow) * (s.Width + 4)
            If RightToLeft = RightToLeft.Yes Then x = Width - x - s.Width - 4
            Return New Rectangle(x, 1 + (i \ perRow) * (s.Height + 4), s.Width + 4, s.Height + 4)
        End Function

        Private Function IndexAt(pt As Point) As Integer
            If _imageList Is Nothing Then Return -1
            For i = 0 To _imageList.Images.Count - 1
                If CellRect(i).Contains(pt) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            If _imageList Is Nothing Then Return
            For i = 0 To _imageList.Images.Count - 1
                Dim r = CellRect(i)
                If i = _selectedIndex OrElse i = _hotIndex Then
                    Using b As New SolidBrush(If(i = _selectedIndex, Color.FromArgb(255, 213, 140), Color.FromArgb(255, 244, 204)))
                        e.Graphics.FillRectangle(b, r)
                    End Using
                End If
                e.Graphics.DrawImage(_imageList.Images(i), r.X + 2, r.Y + 2)
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            Dim i = IndexAt(e.Location)
            If i <> _hotIndex Then _hotIndex = i : Invalidate()
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hotIndex = -1 : Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            Dim i = IndexAt(e.Location)
            If i >= 0 Then _selectedIndex = i : Invalidate()
            MyBase.OnMouseClick(e)
        End Sub
    End Class

End Namespace
