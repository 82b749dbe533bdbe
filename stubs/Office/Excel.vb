' Stand-in for Excel.Application (Microsoft Excel over COM), which is not available here. CreateObject
' ("Excel.Application") makes this class. It keeps each opened workbook as a plain model in memory:
' its sheets and their cells with value, formula, number format and font, read from a part file in
' this stand-in's own XML form, and again whenever the file changes on disk:
'   <workbook>
'     <sheet name="Sheet1">
'       <cell ref="C12" formula="=SUM(C5:C11)" format="#,##0.00" bold="1" italic="0" size="11" colorindex="23" color="0">value</cell>
'     </sheet>
'   </workbook>
' A formula's value is worked out for SUM over a range and for cells and numbers joined by + - * /.
' The workbooks open are taken from the exam folders as OfficeFiles tells. Only the members the exam
' parts call are here. After Quit every call fails as a call to a closed Excel does.
Imports System.Xml.Linq
Imports FenlaNia

Namespace Global.Excel

    <Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Private bolQuit As Boolean
        Private ReadOnly objWorkbooks As New Workbooks

        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                CheckRunning(bolQuit)
                objWorkbooks.Refresh()
                Return objWorkbooks
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                CheckRunning(bolQuit)
                Return New Window
            End Get
        End Property

        Public Sub Quit()
            bolQuit = True
        End Sub
    End Class

    Public Class Window
        Public Sub Activate()
        End Sub
    End Class

    Public Class Workbooks
        Inherits OfficeFiles(Of Workbook)

        Friend Sub New()
            MyBase.New(".xlsx")
        End Sub

        Public Function Open(ByVal Filename As Object) As Workbook
            Return OpenFile(CStr(Filename))
        End Function

        Protected Overrides Function NewFile() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Inherits OfficeFile
        Public ReadOnly Property Worksheets As New OfficeItems(Of Worksheet)(AddressOf Worksheet.ItemName)

        Protected Overrides Sub Load(ByVal xroot As XElement)
            Worksheets.List.Clear()
            For Each xsheet As XElement In xroot.Elements("sheet")
                Dim objSheet As New Worksheet
                objSheet.Name = Attr(xsheet, "name")
                For Each xcell As XElement In xsheet.Elements("cell")
                    Dim objCell As Range = objSheet.Range(Attr(xcell, "ref"))
                    objCell.Formula = Attr(xcell, "formula", xcell.Value)
                    objCell.NumberFormat = Attr(xcell, "format", "General")
                    With objCell.Font
                        .Bold = Attr(xcell, "bold", "0") = "1"
                        .Italic = Attr(xcell, "italic", "0") = "1"
                        .Size = CDbl(Attr(xcell, "size", "11"))
                        .ColorIndex = CInt(Attr(xcell, "colorindex", "-4105"))
                        .Color = CDbl(Attr(xcell, "color", "0"))
                    End With
                Next
                Worksheets.List.Add(objSheet)
            Next
        End Sub

        Public Sub Activate()
        End Sub
    End Class

    Public Class Worksheet
        Public Property Name As String = ""

        Friend Shared Function ItemName(ByVal objSheet As Worksheet) As String
            Return objSheet.Name
        End Function
        Friend ReadOnly Cells As New Dictionary(Of String, Range)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The cell at the address; a block such as "A1:E15" gives its first cell.</summary>
        Public Function Range(ByVal Cell1 As Object) As Range
            Dim strAddress As String = CStr(Cell1).Split(":"c)(0).Replace("$", "").ToUpperInvariant()
            If Not Cells.ContainsKey(strAddress) Then Cells(strAddress) = New Range(Me, strAddress)
            Return Cells(strAddress)
        End Function

        Public Sub Activate()
        End Sub
    End Class

    ''' <summary>One cell. Formula holds what was typed in it: a constant, or a formula starting "=".</summary>
    Public Class Range
        Private ReadOnly objSheet As Worksheet
        Friend ReadOnly Address As String
        Public Property Formula As String = ""
        Public Property NumberFormat As String = "General"
        Public ReadOnly Property Font As New Font

        Friend Sub New(ByVal objWorksheet As Worksheet, ByVal strAddress As String)
            objSheet = objWorksheet
            Address = strAddress
        End Sub

        ''' <summary>A number where the text reads as one, else the text; a formula gives its result.</summary>
        Public Property Value As Object
            Get
                If Formula.StartsWith("=") Then Return Evaluate(Formula.Substring(1))
                If Formula = "" Then Return Nothing
                Dim dblValue As Double
                If Double.TryParse(Formula, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dblValue) Then Return dblValue
                Return Formula
            End Get
            Set(value As Object)
                Formula = If(value Is Nothing, "", Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
            End Set
        End Property

        Private Function Evaluate(ByVal strExpression As String) As Double
            Dim mtcSum As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(strExpression.Trim(), "^SUM\(([A-Z]+)(\d+):([A-Z]+)(\d+)\)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If mtcSum.Success Then
                Dim dblSum As Double = 0
                For intRow As Integer = CInt(mtcSum.Groups(2).Value) To CInt(mtcSum.Groups(4).Value)
                    For intColumn As Integer = Asc(mtcSum.Groups(1).Value.ToUpper()) To Asc(mtcSum.Groups(3).Value.ToUpper())
                        dblSum += CellNumber(Chr(intColumn) & intRow)
                    Next
                Next
                Return dblSum
            End If
            ' Terms joined by + - * /, worked out from left to right with * and / first.
            Dim lstTerms As New List(Of Double)
            Dim lstOperators As New List(Of Char)
            lstOperators.Add("+"c)
            For Each mtcToken As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(strExpression.Replace(" ", ""), "([+\-*/])?([A-Za-z]+\d+|\d+(\.\d+)?)")
                If mtcToken.Index > 0 Then lstOperators.Add(mtcToken.Groups(1).Value(0))
                Dim strTerm As String = mtcToken.Groups(2).Value
                lstTerms.Add(If(Char.IsLetter(strTerm(0)), CellNumber(strTerm), Double.Parse(strTerm, Globalization.CultureInfo.InvariantCulture)))
            Next
            Dim dblResult As Double = 0, dblProduct As Double = 0
            Dim chrSign As Char = "+"c
            For i As Integer = 0 To lstTerms.Count - 1
                Select Case lstOperators(i)
                    Case "*"c : dblProduct *= lstTerms(i)
                    Case "/"c : dblProduct /= lstTerms(i)
                    Case Else
                        dblResult += If(chrSign = "-"c, -dblProduct, dblProduct)
                        chrSign = lstOperators(i)
                        dblProduct = lstTerms(i)
                End Select
            Next
            Return dblResult + If(chrSign = "-"c, -dblProduct, dblProduct)
        End Function

        Private Function CellNumber(ByVal strAddress As String) As Double
            Dim objCellValue As Object = objSheet.Range(strAddress).Value
            Return If(TypeOf objCellValue Is Double, CDbl(objCellValue), 0)
        End Function
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Size As Double = 11
        Public Property ColorIndex As Integer = -4105
        Public Property Color As Double
    End Class

End Namespace
