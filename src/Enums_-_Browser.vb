''' <summary>
''' Choices for print scope, trusted or restricted site lists and URL actions.
''' </summary>
Public Enum GetPrintedTypes
    All
    Pages
    Selection
    ''' <summary>
    ''' Shares Selection's value, so the two compare equal.
    ''' </summary>
    CurrentPage = Selection
End Enum
Public Enum GetTrustedRestrictedSitesOption
    Trusted
    Restricted
    All
End Enum
Public Enum eURLAction
    NoAction = 0
    Back = 1
    Forward = 2
    Favorites = 3
    Search = 4
    Archive = 5
End Enum
