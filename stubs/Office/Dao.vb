' Stand-in for dao (the Access database engine's object library): the table, field and index
' definitions the Access exam parts read through Access.Application.CurrentDb.TableDefs. The
' Access stand-in (Access.vb) fills them from the SQLite file of the open database.
Namespace Global.dao

    ''' <summary>The field type codes; a field's Type holds one of them.</summary>
    Public Enum DataTypeEnum
        dbBoolean = 1
        dbInteger = 3
        dbLong = 4
        dbCurrency = 5
        dbDouble = 7
        dbDate = 8
        dbText = 10
        dbMemo = 12
    End Enum

    Public Class Field
        Public Property Name As String = ""
        Public Property Type As Short
        Public Property Size As Integer
    End Class

    Public Class Index
        Public Property Name As String = ""
        Public ReadOnly Property Fields As New List(Of Field)
    End Class

    Public Class TableDef
        Public Property Name As String = ""
        ''' <summary>0 for a user table; system tables carry a flag.</summary>
        Public Property Attributes As Integer
        Public ReadOnly Property Fields As New List(Of Field)
        Public ReadOnly Property Indexes As New List(Of Index)
    End Class

End Namespace
