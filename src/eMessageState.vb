''' <summary>
''' Message states valued 1 to 4; an unset zero value matches none.
''' </summary>
Public Enum eMessageState
    Forwared = 1
    Reply = 2
    [New] = 3
    Update = 4
End Enum
