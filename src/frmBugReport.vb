''' <summary>
''' Holds the details of the last error that UnhandledExceptionRegister wrote to the bug log.
''' </summary>
Public Class frmBugReport
End Class
