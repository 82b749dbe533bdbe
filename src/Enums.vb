Public Enum EVVENIXExams
    Access = 1
    Excel = 2
    Internet = 3
    IT = 4
    PowerPoint = 5
    Typing = 6
    Windows = 7
    Word = 8
End Enum
''' <summary>
''' These values are 0 and 1, unlike Language's 1 and 2, so cast between them by name.
''' </summary>
Public Enum EVVENIXLanguage
    Arabic
    English
    [Nothing] = 3
End Enum
Public Enum Language
    Arabic = 1
    English = 2
End Enum
