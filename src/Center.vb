''' <summary>
''' The test centre of the candidate, as frmLogin reads it from the exam database. Tcnt_IP is the
''' centre server that the result and licence checks address.
''' </summary>
Public Class Center
    Public Tcnt_ID As Integer
    Public Tcnt_name As String = ""
    Public Tcnt_NameAr As String = ""
    Public Tcnt_IP As String = ""
End Class
