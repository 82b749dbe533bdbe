''' <summary>
''' Two levels with explicit values: Foundation 1, Standard 2, whatever the declaration order.
''' </summary>
Public Enum Level
    Standard = 2
    Foundation = 1
End Enum
