''' <summary>
''' The instructions page of the File tab in the English editor windows (message, contact,
''' contact group); the same page as the main window's.
''' </summary>
Public Class UserControlInstructions_SubForm_En
    Inherits UserControlInstructions_En

End Class
