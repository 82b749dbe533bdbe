' Stand-in for Access.Application (Microsoft Access over COM), which is not available here.
' CreateObject("Access.Application") makes this class. Its databases are SQLite files read through
' the program's DBClass: CurrentDb.TableDefs gives each table of the file with its fields (type and
' size taken from the column's declared type: TEXT(n), MEMO, SHORT, LONG or INTEGER, YESNO or BIT,
' DATETIME, CURRENCY, DOUBLE) and its indexes, the primary key among them. Until a database is
' opened, the candidate opens one by writing it, as with the other stand-ins: an Access file (.accdb)
' of the exam folders written since the application started is the open database. A candidate makes a
' form as a view of the file named as the form, over its table (CREATE VIEW [Form name] AS SELECT *
' FROM Table): CurrentProject.AllForms gives each view of the open database as a form, loaded, whose
' RecordSource is the view's SELECT (the part after AS); with the database closed there is none.
' Only the members the exam parts call are here. After Quit every call fails as a call to a closed
' Access does.
Imports FenlaNia

Namespace Global.Access

    <Runtime.InteropServices.ProgId("Access.Application")>
    Public Class Application
        Private bolQuit As Boolean
        Private strDatabasePath As String
        Private ReadOnly objEngine As New DBEngine(Me)
        Private ReadOnly objStarted As New ExamFilesAtStart(ExamFiles({".accdb"}))
        Private bolOpened As Boolean

        Public Property Visible As Integer

        Public Sub OpenCurrentDatabase(ByVal filepath As String, Optional ByVal Exclusive As Boolean = False, Optional ByVal bstrPassword As String = "")
            CheckRunning(bolQuit)
            If Not FileExists(filepath) Then Throw New Runtime.InteropServices.COMException("Microsoft Access can't find the database file '" & filepath & "'.")
            strDatabasePath = filepath
            bolOpened = True
        End Sub

        ''' <summary>Closes the database; its open forms close with it.</summary>
        Public Sub CloseCurrentDatabase()
            CheckRunning(bolQuit)
            strDatabasePath = Nothing
        End Sub

        ''' <summary>The open database, or Nothing.</summary>
        Public ReadOnly Property CurrentDb As Database
            Get
                CheckRunning(bolQuit)
                Return If(DatabasePath Is Nothing, Nothing, New Database(strDatabasePath))
            End Get
        End Property

        Public ReadOnly Property DBEngine As DBEngine
            Get
                CheckRunning(bolQuit)
                Return objEngine
            End Get
        End Property

        Public ReadOnly Property CurrentProject As CurrentProject
            Get
                CheckRunning(bolQuit)
                Return New CurrentProject(CurrentDb)
            End Get
        End Property

        ''' <summary>The open forms, found by name: every form of the open database is open.</summary>
        Public ReadOnly Property Forms As OfficeItems(Of Form)
            Get
                CheckRunning(bolQuit)
                Dim objOpenForms As New OfficeItems(Of Form)(AddressOf Form.ItemName)
                objOpenForms.List.AddRange(CurrentProject.AllForms)
                Return objOpenForms
            End Get
        End Property

        Public Sub Quit()
            bolQuit = True
        End Sub

        ''' <summary>The open database; while none was ever opened, an Access file of the exam folders written since the start.</summary>
        Friend ReadOnly Property DatabasePath As String
            Get
                If Not bolOpened Then
                    Dim dicFiles As Dictionary(Of String, String) = ExamFiles({".accdb"})
                    For Each strFile As String In objStarted.Written(dicFiles).Keys
                        ' The Windows path in the case of the folders on disk, which SQLite needs.
                        strDatabasePath = dicFiles(strFile).Substring(dicFiles(strFile).Length - strFile.Length).Replace(IO.Path.DirectorySeparatorChar, "\"c)
                        bolOpened = True
                        Exit For
                    Next
                End If
                Return strDatabasePath
            End Get
        End Property
    End Class

    Public Class CurrentProject
        ''' <summary>Every form of the open database, each loaded.</summary>
        Public ReadOnly Property AllForms As New List(Of Form)

        ''' <summary>The forms of the open database, none while it is closed.</summary>
        Friend Sub New(ByVal objDatabase As Database)
            If objDatabase IsNot Nothing Then AllForms.AddRange(objDatabase.Forms)
        End Sub
    End Class

    Public Class Form
        Public Property Name As String = ""
        Public Property RecordSource As String = ""
        Public Property IsLoaded As Boolean

        Friend Shared Function ItemName(ByVal objForm As Form) As String
            Return objForm.Name
        End Function
    End Class

    Public Class DBEngine
        Private ReadOnly objWorkspace As Workspace

        Friend Sub New(ByVal objApp As Application)
            objWorkspace = New Workspace(objApp)
        End Sub

        ''' <summary>The default workspace (0) is the only one.</summary>
        Public ReadOnly Property Workspaces(ByVal Index As Integer) As Workspace
            Get
                Return objWorkspace
            End Get
        End Property
    End Class

    Public Class Workspace
        Private ReadOnly objApplication As Application

        Friend Sub New(ByVal objApp As Application)
            objApplication = objApp
        End Sub

        ''' <summary>The databases open in the workspace: the current one, if any.</summary>
        Public ReadOnly Property Databases As List(Of Database)
            Get
                Dim lstDatabases As New List(Of Database)
                If objApplication.DatabasePath IsNot Nothing Then lstDatabases.Add(New Database(objApplication.DatabasePath))
                Return lstDatabases
            End Get
        End Property

        Public Sub Close()
            objApplication.CloseCurrentDatabase()
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Name As String

        Friend Sub New(ByVal strPath As String)
            Name = strPath
        End Sub

        ''' <summary>The tables of the file as it is now; system tables carry Attributes 2.</summary>
        Public ReadOnly Property TableDefs As List(Of dao.TableDef)
            Get
                Dim lstTables As New List(Of dao.TableDef)
                For Each drTable As DataRow In Query("select name from sqlite_master where type = 'table' order by rowid").Rows
                    Dim strTable As String = drTable("name")
                    Dim objTable As New dao.TableDef
                    objTable.Name = strTable
                    objTable.Attributes = If(strTable.StartsWith("sqlite_") OrElse strTable.StartsWith("MSys"), 2, 0)
                    Dim objKey As New dao.Index
                    objKey.Name = "PrimaryKey"
                    For Each drColumn As DataRow In Query("pragma table_info(" & Quoted(strTable) & ")").Rows
                        Dim objField As dao.Field = NewField(drColumn("name"), CheckNullToStr(drColumn("type")))
                        objTable.Fields.Add(objField)
                        If CInt(drColumn("pk")) > 0 Then objKey.Fields.Add(objField)
                    Next
                    If objKey.Fields.Count > 0 Then objTable.Indexes.Add(objKey)
                    For Each drIndex As DataRow In Query("pragma index_list(" & Quoted(strTable) & ")").Rows
                        If CStr(drIndex("origin")) = "pk" Then Continue For
                        Dim objIndex As New dao.Index
                        objIndex.Name = drIndex("name")
                        For Each drIndexColumn As DataRow In Query("pragma index_info(" & Quoted(drIndex("name")) & ")").Rows
                            Dim objColumn As dao.Field = Nothing
                            For Each objField As dao.Field In objTable.Fields
                                If objField.Name = CStr(drIndexColumn("name")) Then
                                    objColumn = objField
                                    Exit For
                                End If
                            Next
                            objIndex.Fields.Add(objColumn)
                        Next
                        objTable.Indexes.Add(objIndex)
                    Next
                    lstTables.Add(objTable)
                Next
                Return lstTables
            End Get
        End Property

        ''' <summary>The views of the file as it is now, each a loaded form of its name whose record source is its SELECT.</summary>
        Friend ReadOnly Property Forms As List(Of Form)
            Get
                Dim lstForms As New List(Of Form)
                For Each drView As DataRow In Query("select name, sql from sqlite_master where type = 'view' order by rowid").Rows
                    Dim objForm As New Form
                    objForm.Name = drView("name")
                    objForm.RecordSource = Text.RegularExpressions.Regex.Match(drView("sql"), "\bAS\b\s*(.*)", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline).Groups(1).Value
                    objForm.IsLoaded = True
                    lstForms.Add(objForm)
                Next
                Return lstForms
            End Get
        End Property

        Private Function Query(ByVal strSQL As String) As DataTable
            Return FenlaNia.TORVATEC.DataAccessLayer.DBClass.ExecuteSelect(strSQL, strProvider & LocalPath(Name))
        End Function

        Private Shared Function Quoted(ByVal strName As String) As String
            Return """" & strName.Replace("""", """""") & """"
        End Function

        ''' <summary>A field whose DAO type and size follow the column's declared type.</summary>
        Private Shared Function NewField(ByVal strName As String, ByVal strDeclared As String) As dao.Field
            Dim mtcType As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(strDeclared.Trim().ToUpperInvariant(), "^(\w*)\s*(\((\d+)\))?")
            Dim strType As String = mtcType.Groups(1).Value
            Dim objField As New dao.Field
            objField.Name = strName
            Select Case strType
                Case "TEXT", "VARCHAR", "CHAR", ""
                    objField.Type = dao.DataTypeEnum.dbText
                    objField.Size = If(mtcType.Groups(3).Success, CInt(mtcType.Groups(3).Value), 255)
                Case "MEMO", "LONGTEXT"
                    objField.Type = dao.DataTypeEnum.dbMemo
                Case "SHORT", "SMALLINT"
                    objField.Type = dao.DataTypeEnum.dbInteger
                    objField.Size = 2
                Case "YESNO", "BIT", "BOOLEAN"
                    objField.Type = dao.DataTypeEnum.dbBoolean
                    objField.Size = 1
                Case "DATETIME", "DATE"
                    objField.Type = dao.DataTypeEnum.dbDate
                    objField.Size = 8
                Case "CURRENCY", "MONEY"
                    objField.Type = dao.DataTypeEnum.dbCurrency
                    objField.Size = 8
                Case "DOUBLE", "REAL", "FLOAT"
                    objField.Type = dao.DataTypeEnum.dbDouble
                    objField.Size = 8
                Case Else
                    objField.Type = dao.DataTypeEnum.dbLong
                    objField.Size = 4
            End Select
            Return objField
        End Function
    End Class

End Namespace
