''' <summary>
''' Holds a conference name and a server value, both given to the constructor and replaceable later
''' through string properties.
''' </summary>
Public Class OutlookNetMeeting
    Private strConfranceName As String
    Private strServerIP As String
    Public Sub New(ByVal sConfrance As String, ByVal sServer As String)
        strConfranceName = sConfrance
        strServerIP = sServer
    End Sub
    Public Property ConfranceName() As String
        Get
            Return strConfranceName
        End Get
        Set(ByVal Value As String)
            strConfranceName = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes strServerIP; nothing checks the text's format.
    ''' </summary>
    Public Property ConfranceIP() As String
        Get
            Return strServerIP
        End Get
        Set(ByVal Value As String)
            strServerIP = Value
        End Set
    End Property
End Class
