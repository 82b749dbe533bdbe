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

    ''' <summary>The files of the exam folders (strEnglishFolderPath, strArabicFolderPath) with one of
    ''' the extensions, each by its path as the parts write it, with its path on this disk: in a
    ''' Windows path the letter case does not count.</summary>
    Friend Function ExamFiles(ByVal strExtensions() As String) As Dictionary(Of String, String)
        Dim dicFiles As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each strFolder As String In {strEnglishFolderPath, strArabicFolderPath}
            Dim strFound As String = If(strFolder = "" OrElse IO.Directory.Exists(strFolder), strFolder, ".")
            For Each strName As String In If(strFound = ".", strFolder.Split("\"c), {})
                If strFound IsNot Nothing Then strFound = FindEntry(IO.Directory.GetDirectories(strFound), strName)
            Next
            If strFound = "" Then Continue For
            For Each strFile As String In IO.Directory.GetFiles(strFound)
                If Array.IndexOf(strExtensions, IO.Path.GetExtension(strFile).ToLowerInvariant()) >= 0 Then dicFiles(strFolder & "\" & IO.Path.GetFileName(strFile)) = strFile
            Next
        Next
        Return dicFiles
    End Function
End Module

''' <summary>The write times of the exam folders' files of some kinds (ExamFiles) when an application
''' started, against which the files the candidate writes since are told.</summary>
Friend Class ExamFilesAtStart
    Private ReadOnly dicStarted As New Dictionary(Of String, Date)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal dicFiles As Dictionary(Of String, String))
        For Each strFile As String In dicFiles.Keys
            dicStarted(strFile) = IO.File.GetLastWriteTimeUtc(dicFiles(strFile))
        Next
    End Sub

    ''' <summary>Whether the file stood in the folders at the start.</summary>
    Friend Function Contains(ByVal strFile As String) As Boolean
        Return dicStarted.ContainsKey(strFile)
    End Function

    ''' <summary>The files of dicFiles (as ExamFiles gives them) new or written since the start, with
    ''' the time each was written.</summary>
    Friend Function Written(ByVal dicFiles As Dictionary(Of String, String)) As Dictionary(Of String, Date)
        Dim dicWritten As New Dictionary(Of String, Date)(StringComparer.OrdinalIgnoreCase)
        For Each strFile As String In dicFiles.Keys
            Dim datWritten As Date = IO.File.GetLastWriteTimeUtc(dicFiles(strFile))
            If Not dicStarted.ContainsKey(strFile) OrElse dicStarted(strFile) <> datWritten Then dicWritten(strFile) = datWritten
        Next
        Return dicWritten
    End Function
End Class

''' <summary>A document, workbook or presentation: the file it stands for, read again whenever it
''' was written since it was read last.</summary>
Public MustInherit Class OfficeFile
    Public Property FullName As String
    Private datRead As Date

    Public ReadOnly Property Name As String
        Get
            Return FullName.Substring(FullName.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Get
    End Property

    Friend Sub Read(ByVal strLocalFile As String)
        Dim datWritten As Date = IO.File.GetLastWriteTimeUtc(strLocalFile)
        If datWritten = datRead Then Exit Sub
        datRead = datWritten
        Load(Xml.Linq.XDocument.Load(strLocalFile).Root)
    End Sub

    ''' <summary>Takes the model from the root element of the file.</summary>
    Protected MustOverride Sub Load(ByVal xroot As Xml.Linq.XElement)
End Class

''' <summary>
''' The documents open in an application, taken from the disk each time the part asks for them (the
''' rule of the README's Stand-ins section): the files the part opened, and each file of the
''' application's kinds in the exam folders that the candidate writes after the application started.
''' An open document whose file is gone was renamed: it is the file newly named in its folder.
''' </summary>
Public MustInherit Class OfficeFiles(Of T As OfficeFile)
    Inherits OfficeItems(Of T)
    Private ReadOnly strExtensions() As String
    Private ReadOnly objStarted As ExamFilesAtStart

    Friend Sub New(ByVal ParamArray strFileExtensions() As String)
        MyBase.New(AddressOf FileName)
        strExtensions = strFileExtensions
        objStarted = New ExamFilesAtStart(ExamFiles(strExtensions))
    End Sub

    Private Shared Function FileName(ByVal objFile As T) As String
        Return objFile.Name
    End Function

    Protected MustOverride Function NewFile() As T

    Private Function AddFile(ByVal strFileName As String) As T
        Dim objFile As T = NewFile()
        objFile.FullName = strFileName
        List.Add(objFile)
        Return objFile
    End Function

    ''' <summary>Reads the file into a new open document.</summary>
    Protected Function OpenFile(ByVal strFileName As String) As T
        Dim objFile As T = AddFile(strFileName)
        objFile.Read(LocalPath(strFileName))
        Return objFile
    End Function

    Friend Sub Refresh()
        Dim dicFiles As Dictionary(Of String, String) = ExamFiles(strExtensions)
        Dim dicWritten As Dictionary(Of String, Date) = objStarted.Written(dicFiles)
        ' The files written that are not open, in the order they were written.
        For Each objFile As T In List
            dicWritten.Remove(objFile.FullName)
        Next
        Dim arrWritten(dicWritten.Count - 1) As String
        Dim arrTimes(dicWritten.Count - 1) As Date
        dicWritten.Keys.CopyTo(arrWritten, 0)
        dicWritten.Values.CopyTo(arrTimes, 0)
        Array.Sort(arrTimes, arrWritten)
        Dim lstWritten As New List(Of String)(arrWritten)
        For Each objFile As T In List
            If Not dicFiles.ContainsKey(objFile.FullName) AndAlso Not IO.File.Exists(LocalPath(objFile.FullName)) Then
                Dim strFolder As String = objFile.FullName.Substring(0, objFile.FullName.LastIndexOf("\"c) + 1)
                Dim strRenamed As String = Nothing
                For Each strWritten As String In lstWritten
                    If Not objStarted.Contains(strWritten) AndAlso String.Equals(strWritten.Substring(0, strWritten.LastIndexOf("\"c) + 1), strFolder, StringComparison.OrdinalIgnoreCase) Then
                        strRenamed = strWritten
                        Exit For
                    End If
                Next
                If strRenamed IsNot Nothing Then
                    objFile.FullName = strRenamed
                    lstWritten.Remove(strRenamed)
                End If
            End If
        Next
        For Each strFile As String In lstWritten
            AddFile(strFile)
        Next
        For Each objFile As T In List
            If dicFiles.ContainsKey(objFile.FullName) Then objFile.Read(dicFiles(objFile.FullName))
        Next
    End Sub
End Class
