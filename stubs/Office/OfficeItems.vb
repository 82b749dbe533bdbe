' Part of the Office stand-ins (stubs/Office): a collection as the Office object models give it,
' counted from 1, or found by name where the item has one.
Public Class OfficeItems(Of T)
    Implements IEnumerable

    Friend ReadOnly List As New List(Of T)
    Private ReadOnly fncName As Func(Of T, String)

    Friend Sub New(Optional ByVal fncItemName As Func(Of T, String) = Nothing)
        fncName = fncItemName
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    ''' <summary>The item at a 1-based position, or the one of that name.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As T
        Get
            If TypeOf Index Is String AndAlso fncName IsNot Nothing Then
                For Each objItem As T In List
                    If String.Equals(fncName(objItem), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return objItem
                Next
                Throw New ArgumentException("The item " & CStr(Index) & " is not in the collection.")
            End If
            Return List(CInt(Index) - 1)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.ToArray().GetEnumerator()
    End Function
End Class

''' <summary>What a call on an Office application that has quit meets, as over COM.</summary>
Friend Module OfficeServer
    Friend Sub CheckRunning(ByVal bolQuit As Boolean)
        If bolQuit Then Throw New Runtime.InteropServices.COMException("The RPC server is unavailable. (Exception from HRESULT: 0x800706BA)", &H800706BA)
    End Sub

    ''' <summary>The path as this system's file routines take it: the program's paths are written
    ''' with backslashes, which SQLite does not read as separators here.</summary>
    Friend Function LocalPath(ByVal strPath As String) As String
        Return If(IO.Path.DirectorySeparatorChar = "\"c, strPath, strPath.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Function

    ''' <summary>The value of an XML attribute, or strDefault when it is absent.</summary>
    Friend Function Attr(ByVal xel As Xml.Linq.XElement, ByVal strName As String, Optional ByVal strDefault As String = "") As String
        Dim xat As Xml.Linq.XAttribute = xel.Attribute(strName)
        Return If(xat Is Nothing, strDefault, xat.Value)
    End Function
End Module

''' <summary>A document, workbook or presentation: the file it was read from or saved to last.</summary>
Public MustInherit Class OfficeFile
    Public Property FullName As String

    Public ReadOnly Property Name As String
        Get
            Return FullName.Substring(FullName.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Get
    End Property

    Public Sub SaveAs(ByVal FileName As Object)
        FullName = CStr(FileName)
        Save()
    End Sub

    Public MustOverride Sub Save()
End Class
