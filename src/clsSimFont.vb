''' <summary>
''' The formatting state of a rich-text editor (compose and contact-notes editors of both
''' languages): the font, style, colours and case change that the toolbar buttons set and that
''' the editor then applies to the selected text.
''' </summary>
Public Class clsSimFont
    Private Const DefaultFontName As String = "Calibri"
    Private Const DefaultFontSize As Single = 11
    ' One press of the indent buttons moves the paragraph by this many pixels.
    Private Const IndentStep As Integer = 36

    Public ComplexFontName As String
    Public ComplexFontSize As Single
    Public ComplexBold As Boolean
    Public ComplexItalic As Boolean
    Public ComplexUnderLine As Boolean
    Public StrikeThrough As Boolean
    Public SubScript As Boolean
    Public SupperScript As Boolean
    Public FontColor As Color
    Public HighlightColor As Color

    ' Set by a toolbar button so that the next ReflectChangesOnDocument writes that value.
    Public isComplexFontName As Boolean
    Public isComplexFontSize As Boolean
    Public isFontColor As Boolean
    Public isHighlightColor As Boolean

    ' One-shot case changes of the selected text.
    Public Lower As Boolean
    Public Upper As Boolean
    Public CapitalizeEachWord As Boolean
    Public Toogle As Boolean

    ' Format painter: while set, a new selection takes the stored formatting.
    Public CopyFormat As Boolean

    Private intIndent As Integer

    ''' <summary>
    ''' Starts from the given font and text colour; Nothing gives Calibri 11 in black.
    ''' </summary>
    Public Sub New(ByVal startFont As Font, ByVal startColor As Object)
        DefualtValues()
        If startFont IsNot Nothing Then
            ComplexFontName = startFont.Name
            ComplexFontSize = startFont.Size
            ComplexBold = startFont.Bold
            ComplexItalic = startFont.Italic
            ComplexUnderLine = startFont.Underline
            StrikeThrough = startFont.Strikeout
        End If
        If TypeOf startColor Is Color Then FontColor = CType(startColor, Color)
        FunctionVariablesDefaultValues()
    End Sub

    Public ReadOnly Property Indent As Integer
        Get
            Return intIndent
        End Get
    End Property

    Public Sub IncreaseIndent()
        intIndent += IndentStep
    End Sub

    Public Sub DecreaseIndent()
        intIndent = Math.Max(0, intIndent - IndentStep)
    End Sub

    ''' <summary>
    ''' The name a font was chosen by (OriginalFontName) where it has one: under Mono a font that
    ''' is not installed is named after the family that stands in for it (Arial: Nimbus Sans).
    ''' </summary>
    Public Shared Function ChosenName(ByVal fnt As Font) As String
        Return If(fnt.OriginalFontName, fnt.Name)
    End Function

    ''' <summary>
    ''' Sets this editor's name, size and the given style as the text box's selection font. The
    ''' font is made from the name, not from a family, so that it keeps that name. A click in the
    ''' text fills the toolbars from the caret's font and lands here with that same font; it is
    ''' not set again, as Mono's RichTextBox throws (NullReferenceException) when a font is set on
    ''' the caret during that click.
    ''' </summary>
    Public Sub SetSelectionFont(ByVal rtb As RichTextBox, ByVal style As FontStyle)
        Dim fnt As Font = rtb.SelectionFont
        If ChosenName(fnt) <> ComplexFontName OrElse fnt.Size <> ComplexFontSize OrElse fnt.Style <> style Then
            rtb.SelectionFont = New Font(ComplexFontName, ComplexFontSize, style)
        End If
    End Sub

    ''' <summary>Text as it stands in RTF: backslash and braces escaped.</summary>
    Public Shared Function EscapeRtf(ByVal strText As String) As String
        Return strText.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
    End Function

    ''' <summary>Clear Formatting: back to the plain default text.</summary>
    Public Sub DefualtValues()
        ComplexFontName = DefaultFontName
        ComplexFontSize = DefaultFontSize
        ComplexBold = False
        ComplexItalic = False
        ComplexUnderLine = False
        StrikeThrough = False
        SubScript = False
        SupperScript = False
        FontColor = Color.Black
        HighlightColor = Color.White
        FunctionVariablesDefaultValues()
        ' The colours are written too, so cleared text loses its colour and highlight.
        isFontColor = True
        isHighlightColor = True
    End Sub

    ''' <summary>
    ''' Clears the one-shot flags once the editor has applied them.
    ''' </summary>
    Public Sub FunctionVariablesDefaultValues()
        isComplexFontName = False
        isComplexFontSize = False
        isFontColor = False
        isHighlightColor = False
        Lower = False
        Upper = False
        CapitalizeEachWord = False
        Toogle = False
    End Sub

    Public Function ToLower(ByVal strText As String) As String
        Return strText.ToLower()
    End Function

    Public Function ToUpper(ByVal strText As String) As String
        Return strText.ToUpper()
    End Function

    ''' <summary>Capitalizes the first letter of each word and lowers the rest.</summary>
    Public Function ToCapitalize(ByVal strText As String) As String
        Return StrConv(strText, VbStrConv.ProperCase)
    End Function

    ''' <summary>tOGGLE cASE: every letter changes case.</summary>
    Public Function ToToogle(ByVal strText As String) As String
        Dim chars = strText.ToCharArray()
        For i = 0 To chars.Length - 1
            If Char.IsUpper(chars(i)) Then
                chars(i) = Char.ToLower(chars(i))
            ElseIf Char.IsLower(chars(i)) Then
                chars(i) = Char.ToUpper(chars(i))
            End If
        Next
        Return New String(chars)
    End Function
End Class
