''' <summary>
''' Declares the find-word form, with no members added in this file.
''' </summary>
Public Class frmFindWord
End Class
