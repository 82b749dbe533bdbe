''' <summary>
''' Helpers the Office exam parts call on the documents they grade.
''' </summary>
Module mdlFunctions

    ''' <summary>The names of the workbook's sheets, in order.</summary>
    Public Function GetWorkBookSheets(ByVal objWorkbook As Object) As List(Of String)
        Dim lstSheets As New List(Of String)
        For Each objSheet As Object In objWorkbook.Worksheets
            lstSheets.Add(objSheet.Name)
        Next
        Return lstSheets
    End Function

    ''' <summary>The slide at intIndex (0 for the first) of the presentation being graded
    ''' (arrSlide), or Nothing.</summary>
    Public Function GetSlide(ByVal intIndex As Integer) As Object
        If arrSlide Is Nothing OrElse intIndex < 0 OrElse intIndex >= arrSlide.Count Then Return Nothing
        Return arrSlide(intIndex)
    End Function

    ''' <summary>The slide of the graded presentation whose SlideID is intSlideID, or Nothing.</summary>
    Public Function GetSlideBySlideID(ByVal intSlideID As Integer) As Object
        If arrSlide Is Nothing Then Return Nothing
        For Each objSlideItem As Object In arrSlide
            If objSlideItem.SlideID = intSlideID Then Return objSlideItem
        Next
        Return Nothing
    End Function

    ''' <summary>The rows strSQL selects from the Access database file (an SQLite file here).</summary>
    Public Function AccessExecuteSQLNewOffice(ByVal strPath As String, ByVal strSQL As String) As DataTable
        Return TORVATEC.DataAccessLayer.DBClass.ExecuteSelect(strSQL, strProvider & LocalPath(strPath))
    End Function

    ''' <summary>True when the file is there. The program's paths are Windows paths, in which the
    ''' letter case does not count and "\" separates folders; each name of the path is found so.</summary>
    Public Function FileExists(ByVal strFileName As String) As Boolean
        If IO.File.Exists(strFileName) Then Return True
        Dim strFound As String = If(strFileName.StartsWith("\") OrElse strFileName.StartsWith("/"), "/", ".")
        For Each strName As String In strFileName.Split({"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
            If Not IO.Directory.Exists(strFound) Then Return False
            strFound = FindEntry(IO.Directory.GetFileSystemEntries(strFound), strName)
            If strFound Is Nothing Then Return False
        Next
        Return IO.File.Exists(strFound)
    End Function

    ''' <summary>The entry (a path) whose last name is strName in any letter case, or Nothing.</summary>
    Public Function FindEntry(ByVal arrEntries() As String, ByVal strName As String) As String
        For Each strEntry As String In arrEntries
            If String.Equals(IO.Path.GetFileName(strEntry), strName, StringComparison.OrdinalIgnoreCase) Then Return strEntry
        Next
        Return Nothing
    End Function

    ''' <summary>True when strWord stands in strText as a whole word.</summary>
    Public Function FindWordInText(ByVal strText As String, ByVal strWord As String) As Boolean
        If strText Is Nothing Then Return False
        Return Text.RegularExpressions.Regex.IsMatch(strText, "(?<!\w)" & Text.RegularExpressions.Regex.Escape(strWord) & "(?!\w)")
    End Function

    ''' <summary>The first paragraph whose text holds strText, or Nothing.</summary>
    Public Function GetParargraph(ByVal strText As String, ByVal arrDocParagraphs As ArrayList) As Object
        If arrDocParagraphs Is Nothing Then Return Nothing
        For Each objParagraph As Object In arrDocParagraphs
            If InStr(objParagraph.Range.Text, strText) > 0 Then Return objParagraph
        Next
        Return Nothing
    End Function

    ''' <summary>True when a paragraph's text holds nothing but white space and its paragraph mark.</summary>
    Public Function CheckEmptyParagraphs(ByVal strText As String) As Boolean
        Return strText Is Nothing OrElse strText.Trim().Length = 0
    End Function

End Module
