' Creates an object from a class name by looking the type up, ignoring case, in the entry
' assembly. It returns Nothing when no type matches or creation throws.
Imports System.Reflection
Public Class ObjectFinder
    Public Shared Function CreateObjectInstance(ByVal objectName As String) As Object
        Dim anObject As Object = Nothing
        Dim exError As Exception

        Try
            ' A name with no dot, such as Part_18, gets the entry assembly's name as its namespace
            ' prefix.
            If objectName.LastIndexOf(".") = -1 Then
                objectName = Assembly.GetEntryAssembly().GetName().Name + "." + objectName
            End If

            anObject = Assembly.GetEntryAssembly().CreateInstance(objectName, True)
        Catch ex As Exception
            exError = ex
            anObject = Nothing
        End Try
        Return anObject
    End Function
    ' This is a utility function
    Public Shared Function CreateObject(ByVal ClassName As String) As Object
        Return CreateObjectInstance(ClassName)
    End Function
End Class
