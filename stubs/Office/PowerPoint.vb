' Stand-in for PowerPoint.Application (Microsoft PowerPoint over COM), which is not available here.
' CreateObject("PowerPoint.Application") makes this class. It keeps each opened presentation as a
' plain model in memory: its theme, orientation and slides, each slide with its id, layout, footer,
' slide number and shapes, read from a part file in this stand-in's own XML form, and again whenever
' the file changes on disk:
'   <presentation template="Office Theme" orientation="1">
'     <slide id="256" layout="1" footer="" footervisible="0" numbervisible="0">
'       <shape name="Title 1" textframe="-1" bold="0" italic="0" size="18">text</shape>
'     </slide>
'   </presentation>
' A slide's layout is PowerPoint's number for it: 1 "Title Slide", 11 "Title Only" (عنوان فقط),
' 16 "Title and Content" (عنوان ومحتوى).
' The presentations open are taken from the exam folders as OfficeFiles tells. Only the members the
' exam parts call are here. After Quit every call fails as a call to a closed PowerPoint does.
Imports System.Xml.Linq
Imports FenlaNia

Namespace Global.PowerPoint

    <Runtime.InteropServices.ProgId("PowerPoint.Application")>
    Public Class Application
        Private bolQuit As Boolean
        Private ReadOnly objPresentations As New Presentations

        Public Property Visible As Integer

        Public ReadOnly Property Presentations As Presentations
            Get
                CheckRunning(bolQuit)
                objPresentations.Refresh()
                Return objPresentations
            End Get
        End Property

        Public Sub Activate()
            CheckRunning(bolQuit)
        End Sub

        Public Sub Quit()
            bolQuit = True
        End Sub
    End Class

    Public Class Presentations
        Inherits OfficeFiles(Of Presentation)

        Friend Sub New()
            MyBase.New(".pptx", ".ppsx")
        End Sub

        Public Function Open(ByVal FileName As Object, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Untitled As Object = Nothing, Optional ByVal WithWindow As Object = Nothing) As Presentation
            Return OpenFile(CStr(FileName))
        End Function

        Protected Overrides Function NewFile() As Presentation
            Return New Presentation
        End Function
    End Class

    Public Class Presentation
        Inherits OfficeFile
        ''' <summary>msoTrue: a presentation is its file as saved.</summary>
        Public Property Saved As Integer = -1
        Public Property TemplateName As String = ""
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Slides As New OfficeItems(Of Slide)

        Protected Overrides Sub Load(ByVal xroot As XElement)
            Slides.List.Clear()
            TemplateName = Attr(xroot, "template")
            PageSetup.SlideOrientation = CInt(Attr(xroot, "orientation", "1"))
            For Each xslide As XElement In xroot.Elements("slide")
                Dim objSlide As New Slide
                objSlide.SlideID = CInt(Attr(xslide, "id"))
                objSlide.Layout = CInt(Attr(xslide, "layout", "1"))
                With objSlide.HeadersFooters
                    .Footer.Text = Attr(xslide, "footer")
                    .Footer.Visible = CInt(Attr(xslide, "footervisible", "0"))
                    .SlideNumber.Visible = CInt(Attr(xslide, "numbervisible", "0"))
                End With
                For Each xshape As XElement In xslide.Elements("shape")
                    Dim objShape As New Shape
                    objShape.Name = Attr(xshape, "name")
                    objShape.HasTextFrame = CInt(Attr(xshape, "textframe", "-1"))
                    With objShape.TextFrame.TextRange
                        .Text = xshape.Value
                        .Font.Bold = CInt(Attr(xshape, "bold", "0"))
                        .Font.Italic = CInt(Attr(xshape, "italic", "0"))
                        .Font.Size = CSng(Attr(xshape, "size", "18"))
                    End With
                    objSlide.Shapes.List.Add(objShape)
                Next
                Slides.List.Add(objSlide)
            Next
        End Sub
    End Class

    Public Class PageSetup
        Public Property SlideOrientation As Integer = 1
    End Class

    Public Class Slide
        Public Property SlideID As Integer
        Public Property Layout As Integer
        Public ReadOnly Property Shapes As New OfficeItems(Of Shape)(AddressOf Shape.ItemName)
        Public ReadOnly Property HeadersFooters As New HeadersFooters
    End Class

    Public Class HeadersFooters
        Public ReadOnly Property Footer As New HeaderFooter
        Public ReadOnly Property SlideNumber As New HeaderFooter
    End Class

    Public Class HeaderFooter
        Public Property Visible As Integer
        Public Property Text As String = ""
    End Class

    Public Class Shape
        Public Property Name As String = ""
        Public Property HasTextFrame As Integer = -1
        Public ReadOnly Property TextFrame As New TextFrame

        Friend Shared Function ItemName(ByVal objShape As Shape) As String
            Return objShape.Name
        End Function
    End Class

    Public Class TextFrame
        Public ReadOnly Property TextRange As New TextRange
    End Class

    Public Class TextRange
        Public Property Text As String = ""
        Public ReadOnly Property Font As New Font
    End Class

    Public Class Font
        Public Property Bold As Integer
        Public Property Italic As Integer
        Public Property Size As Single = 18
    End Class

End Namespace
