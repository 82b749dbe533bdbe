''' <summary>
''' Pairs one e-mail string with a Boolean default flag, both set by the constructor and changeable
''' later.
''' </summary>
Public Class OutlookEmails
    Private strEmail As String
    Private bolDefault As Boolean
  
    Public Sub New(ByVal EmailValue As String, ByVal DefaultValue As Boolean)
        strEmail = EmailValue
        bolDefault = DefaultValue
    End Sub

    Public Property Email()
        Get
            Return strEmail
        End Get
        Set(ByVal value)
            strEmail = value
        End Set
    End Property
    ''' <summary>
    ''' The brackets let the keyword Default serve as the property name; reads return the Boolean
    ''' boxed as Object.
    ''' </summary>
    Public Property [default]()
        Get
            Return bolDefault
        End Get
        Set(ByVal value)
            bolDefault = value
        End Set
    End Property
End Class
