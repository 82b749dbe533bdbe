' Stand-in for Microsoft.Office.Core (the Office shared library, office.dll): the enums the exam
' parts compare with and the command-bar control ExamForms switches. There is no Office here.
Namespace Global.Microsoft.Office.Core

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
    End Enum

    Public Enum MsoShapeType
        msoTextBox = 17
    End Enum

    Public Enum MsoFillType
        msoFillSolid = 1
    End Enum

    Public Enum MsoOrientation
        msoOrientationHorizontal = 1
    End Enum

    Public Enum MsoReflectionType
        msoReflectionTypeNone = 0
    End Enum

    ''' <summary>A button of an Office command bar.</summary>
    Public Class CommandBarControl
        Public Property Id As Integer
        Public Property Caption As String = ""
        Public Property Enabled As Boolean = True
    End Class

End Namespace
