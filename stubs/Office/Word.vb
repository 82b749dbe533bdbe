' Stand-in for Word.Application (Microsoft Word over COM), which is not available here. CreateObject
' ("Word.Application") makes this class. It keeps each opened document as a plain model in memory:
' the paragraphs with their text, alignment and font, the text boxes and the page background, read
' from a part file in this stand-in's own XML form, and again whenever the file changes on disk:
'   <document>
'     <background type="1" rgb="5287936" theme="-1" visible="-1" />
'     <shape type="17">text of a text box</shape>
'     <p align="0" font="Arial" size="12" bold="0" italic="0" reflection="0">text</p>
'   </document>
' The documents open are taken from the exam folders as OfficeFiles tells. Only the members the exam
' parts and the typing exam call are here. After Quit every call fails as a call to a closed Word does.
Imports System.Xml.Linq
Imports FenlaNia

Namespace Global.Word

    <Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application
        Private bolQuit As Boolean
        Private ReadOnly objDocuments As New Documents

        Public Property Visible As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                CheckRunning(bolQuit)
                objDocuments.Refresh()
                Return objDocuments
            End Get
        End Property

        ''' <summary>The document opened last that is still open.</summary>
        Public ReadOnly Property ActiveDocument As Document
            Get
                If Documents.Count = 0 Then Throw New Runtime.InteropServices.COMException("This command is not available because no document is open.")
                Return objDocuments(objDocuments.Count)
            End Get
        End Property

        Public Sub Activate()
            CheckRunning(bolQuit)
        End Sub

        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
            bolQuit = True
        End Sub
    End Class

    Public Class Documents
        Inherits OfficeFiles(Of Document)

        Friend Sub New()
            MyBase.New(".docx", ".dotx")
        End Sub

        Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Document
            Return OpenFile(CStr(FileName))
        End Function

        Protected Overrides Function NewFile() As Document
            Return New Document(Me)
        End Function
    End Class

    Public Class Document
        Inherits OfficeFile
        Private ReadOnly objDocuments As Documents
        Private ReadOnly lstParagraphs As New List(Of Paragraph)

        Public ReadOnly Property Shapes As New OfficeItems(Of Shape)
        Public ReadOnly Property Background As New Shape

        Friend Sub New(ByVal objDocs As Documents)
            objDocuments = objDocs
        End Sub

        Protected Overrides Sub Load(ByVal xroot As XElement)
            lstParagraphs.Clear()
            Shapes.List.Clear()
            Background.Fill.Type = 0
            For Each xel As XElement In xroot.Elements()
                Select Case xel.Name.LocalName
                    Case "p"
                        Dim objParagraph As New Paragraph(xel.Value)
                        With objParagraph.Range.Font
                            .Name = Attr(xel, "font", "Times New Roman")
                            .SizeBi = CSng(Attr(xel, "size", "12"))
                            .Bold = Attr(xel, "bold", "0") = "1"
                            .Italic = Attr(xel, "italic", "0") = "1"
                            .Reflection.Type = CInt(Attr(xel, "reflection", "0"))
                        End With
                        objParagraph.Alignment = CInt(Attr(xel, "align", "0"))
                        lstParagraphs.Add(objParagraph)
                    Case "shape"
                        Shapes.List.Add(New Shape)
                        Shapes.List(Shapes.Count - 1).Type = CInt(Attr(xel, "type", "1"))
                        Shapes.List(Shapes.Count - 1).TextFrame.TextRange.Text = xel.Value
                    Case "background"
                        With Background.Fill
                            .Type = CInt(Attr(xel, "type", "0"))
                            .Visible = CInt(Attr(xel, "visible", "0"))
                            .ForeColor.RGB = CInt(Attr(xel, "rgb", "16777215"))
                            .ForeColor.ObjectThemeColor = CInt(Attr(xel, "theme", "-1"))
                        End With
                End Select
            Next
        End Sub

        Public ReadOnly Property Paragraphs As IEnumerable
            Get
                Return lstParagraphs.ToArray()
            End Get
        End Property

        ''' <summary>The whole text; each paragraph ends in a paragraph mark (vbCr).</summary>
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        ''' <summary>The words of the text, as Word counts them: a word with the spaces after it, each
        ''' punctuation mark, and each paragraph mark.</summary>
        Public ReadOnly Property Words As OfficeItems(Of Range)
            Get
                Dim objWords As New OfficeItems(Of Range)
                For Each mtcWord As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(Content.Text, "\r|\w+[^\S\r]*|[^\w\s][^\S\r]*")
                    objWords.List.Add(New Range(mtcWord.Value))
                Next
                Return objWords
            End Get
        End Property

        Friend Property Text As String
            Get
                Dim sb As New System.Text.StringBuilder
                For Each objParagraph As Paragraph In lstParagraphs
                    sb.Append(objParagraph.Range.Text)
                Next
                Return sb.ToString()
            End Get
            Set(value As String)
                lstParagraphs.Clear()
                For Each strLine As String In value.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).TrimEnd(ChrW(13)).Split(ChrW(13))
                    lstParagraphs.Add(New Paragraph(strLine))
                Next
            End Set
        End Property

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            objDocuments.List.Remove(Me)
        End Sub
    End Class

    Public Class Paragraph
        Public Property Alignment As Integer
        Public ReadOnly Property Range As Range

        Friend Sub New(ByVal strText As String)
            Range = New Range(strText & vbCr)
        End Sub
    End Class

    ''' <summary>A stretch of text: a paragraph's (with its mark), a word, or the whole document's.</summary>
    Public Class Range
        Private ReadOnly objDocument As Document
        Private strText As String
        Public ReadOnly Property Font As New Font

        Friend Sub New(ByVal strRangeText As String)
            strText = strRangeText
        End Sub

        Friend Sub New(ByVal objDoc As Document)
            objDocument = objDoc
        End Sub

        Public Property Text As String
            Get
                Return If(objDocument Is Nothing, strText, objDocument.Text)
            End Get
            Set(value As String)
                If objDocument IsNot Nothing Then
                    objDocument.Text = value
                Else
                    strText = value.TrimEnd(ChrW(13)) & vbCr
                End If
            End Set
        End Property
    End Class

    Public Class Font
        Public Property Name As String = "Times New Roman"
        ''' <summary>The size of complex-script (Arabic) text, which the parts read.</summary>
        Public Property SizeBi As Single = 12
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public ReadOnly Property Reflection As New ReflectionFormat
    End Class

    Public Class ReflectionFormat
        Public Property Type As Integer
    End Class

    ''' <summary>A text box (Type msoTextBox) or other drawing; the document's Background is one too.</summary>
    Public Class Shape
        Public Property Type As Integer
        Public ReadOnly Property TextFrame As New TextFrame
        Public ReadOnly Property Fill As New FillFormat
    End Class

    Public Class TextFrame
        Public ReadOnly Property TextRange As New Range("")
    End Class

    Public Class FillFormat
        Public Property Type As Integer
        Public Property Visible As Integer
        Public ReadOnly Property ForeColor As New ColorFormat
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
        Public Property ObjectThemeColor As Integer
    End Class

End Namespace
