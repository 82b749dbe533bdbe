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
''' <summary>
''' Pass status of a result, as GetPassStatus returns it (2 fail, 3 pass).
''' </summary>
Public Enum AlertEnum
    Fail = 2
    Pass = 3
End Enum
''' <summary>
''' Level of an exam part (texp_aol_id_partLevelId): the language the part is set in, valued as
''' Language.
''' </summary>
Public Enum part
    ArabicPart = 1
    EnglishPart = 2
End Enum
