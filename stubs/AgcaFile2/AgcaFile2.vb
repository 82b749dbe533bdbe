' Stand-in for AgcaFile2.AgcaFile2, a vendor decoder of hidden values that is not available here.
' It decodes nothing: Decode gives an empty string, so the licence check it serves
' (Operations.IsAgreedVersion) keeps refusing.
Namespace Global.AgcaFile2

    Public Class AgcaFile2
        Public Function Decode(ByVal strValue As String, ByVal strKey As String) As String
            Return ""
        End Function
    End Class

    ' The library's language values, which the program compares with a candidate's language.
    Public Enum Language
        Arabic = 1
        English = 2
    End Enum

End Namespace
