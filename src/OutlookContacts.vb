''' <summary>
''' Holds one contact as a plain in-memory record: name, e-mail, personal, home, business, job,
''' specification, net meeting, folder and group values, each behind a get/set property over a
''' private field. Setters store what they are given without checks, apart from implicit type
''' conversion. The exception is Birthday and Anniversary, which cut the time of day on both read
''' and write. The four list-valued members return the live ArrayList they hold, so callers fill
''' them in place after construction. Several identifiers and web page members are untyped Object
''' properties, so their values are converted to the field's type when assigned.
''' </summary>
Public Class OutlookContacts
    ''' <summary>
    ''' Starts at 0 and is written only through ID; nothing in this class assigns or checks it
    ''' otherwise.
    ''' </summary>
    Private lngID As Long
    ''' <summary>
    ''' Text fields start as the empty string, so an unset property reads as empty rather than
    ''' Nothing; a setter given Nothing stores Nothing, and later reads return it.
    ''' </summary>
    Private strFirstName As String = ""
    Private strMiddleName As String = ""
    Private strLastName As String = ""
    Private strTitle As String = ""
    Private strNickName As String = ""
    ''' <summary>
    ''' Like lngchildID, lngDigitalIDsID and lngNetMeetingID, this number is stored apart from its
    ''' matching list, and nothing here keeps the two in step.
    ''' </summary>
    Private lngEmailID As Long
    Private arrEmailAddress As ArrayList
    Private strSubSequent As String = ""
    Private strShowAs As String = ""
    Private strIM As String = ""
    Private strNotes As String = ""
    Private strSpouse As String = ""
    Private lngchildID As Long
    Private arrChildren As ArrayList
    Private strGender As String = ""
    ''' <summary>
    ''' Holds a Date and starts at Date.MinValue, which has no time part, so Birthday returns it
    ''' unchanged until it is set.
    ''' </summary>
    Private strBirthday As Date
    Private strAnniversary As Date


    '///////////////////////////////////////
    '        Home Properptires
    '///////////////////////////////////////
    Private strHomeStreet As String = ""
    Private strHomeCity As String = ""
    Private strHomeState As String = ""
    Private strHomeZipCode As String = ""
    Private strHomeCountry As String = ""
    Private strHomePhone As String = ""
    Private strhomeFax As String = ""
    Private strHomeMobile As String = ""
    Private strHomeWebPage As String = ""
   
    '///////////////////////////////////////
    '        Business Properptires
    '///////////////////////////////////////
    Private strCompany As String = ""
    Private strBusinessStreet As String = ""
    Private strBusinessCity As String = ""
    Private strBusinessState As String = ""
    Private strBusinessZipCode As String = ""
    Private strBusinessCountry As String = ""
    Private strJobTitle As String = ""
    Private strDepartmant As String = ""
    Private strOffice As String = ""
    Private strBusinessPhone As String = ""
    Private strBusinessFax As String = ""
    Private strPager As String = ""
    Private strBusinessIpPager As String = ""
    Private strBusinessWebPage As String = ""

    '///////////////////////////////////////
    '        Job Details Properptires
    '///////////////////////////////////////
    Private strJobDetail As String = ""
    Private strManagerName As String = ""
    Private strAssistantManagerName As String = ""
    '///////////////////////////////////////
    '        Specification Properptires
    '///////////////////////////////////////
    Private strTitleDetail As String = ""
    Private strSubsequentDetail As String = ""
    Private lngDigitalIDsID As Long
    Private arrDigitalIDs As ArrayList
    '///////////////////////////////////////
    '        NetMeeting Properptires
    '///////////////////////////////////////
    Private lngNetMeetingID As Long = Nothing
    ''' <summary>
    ''' Created by its initializer rather than in New, so it is empty, not Nothing, on every new
    ''' contact.
    ''' </summary>
    Private arrNetMeeting As New ArrayList

    Private intFolderID As Integer = 0
    Private intGroupID As Integer = 0

  
    ''' <summary>
    ''' Creates three of the four lists so they are empty rather than Nothing; every other field
    ''' keeps its initializer value.
    ''' </summary>
    Public Sub New()
        arrEmailAddress = New ArrayList
        arrChildren = New ArrayList
        arrDigitalIDs = New ArrayList
    End Sub

    ''' <summary>
    ''' Accepts any Long, including 0 and negatives, without checking.
    ''' </summary>
    Public Property ID() As Long
        Get
            Return lngID
        End Get
        Set(ByVal Value As Long)
            lngID = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return strFirstName
        End Get
        Set(ByVal Value As String)
            strFirstName = Value
        End Set
    End Property

    Public Property MiddleName() As String
        Get
            Return strMiddleName
        End Get
        Set(ByVal Value As String)
            strMiddleName = Value
        End Set
    End Property


    Public Property LastName() As String
        Get
            Return strLastName
        End Get
        Set(ByVal Value As String)
            strLastName = Value
        End Set
    End Property

    Public Property title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal Value As String)
            strTitle = Value
        End Set
    End Property

    Public Property NickName() As String
        Get
            Return strNickName
        End Get
        Set(ByVal Value As String)
            strNickName = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared without As, so the property is Object: a read boxes the Long, and a write converts
    ''' to Long. For example, "12" stores 12, while "x" raises InvalidCastException.
    ''' </summary>
    Public Property EmailID()
        Get
            Return lngEmailID
        End Get
        Set(ByVal value)
            lngEmailID = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored list itself, so callers add and remove addresses in place. The setter
    ''' keeps the given instance as is, and a Nothing passed here is what later reads return.
    ''' </summary>
    Public Property EmailAddress() As ArrayList
        Get
            Return arrEmailAddress
        End Get
        Set(ByVal Value As ArrayList)
            arrEmailAddress = Value
        End Set
    End Property

    Public Property SubSequent() As String
        Get
            Return strSubSequent
        End Get
        Set(ByVal Value As String)
            strSubSequent = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by strShowAs, not by a field named after the property.
    ''' </summary>
    Public Property ShowWebPageAs() As String
        Get
            Return strShowAs
        End Get
        Set(ByVal Value As String)
            strShowAs = Value
        End Set
    End Property
    Public Property IM() As String
        Get
            Return strIM
        End Get
        Set(ByVal Value As String)
            strIM = Value
        End Set
    End Property


    '//////////////////////////////////////////////////////
    '                  Details Tab Properties
    '//////////////////////////////////////////////////////
    Public Property Spouse() As String
        Get
            Return strSpouse
        End Get
        Set(ByVal Value As String)
            strSpouse = Value
        End Set
    End Property

    ''' <summary>
    ''' A single Long kept beside the Children list, not one value per child.
    ''' </summary>
    Public Property ChildID() As Long
        Get
            Return lngchildID
        End Get
        Set(ByVal value As Long)
            lngchildID = value
        End Set
    End Property

    ''' <summary>
    ''' Shares the list the same way as EmailAddress: the caller's ArrayList becomes the contact's
    ''' list, so later changes through either reference show in both.
    ''' </summary>
    Public Property Children() As ArrayList
        Get
            Return arrChildren
        End Get
        Set(ByVal Value As ArrayList)
            arrChildren = Value
        End Set
    End Property
    ''' <summary>
    ''' Object-typed over a String field: a write stores the value's string conversion, so 1 becomes
    ''' "1", and a read returns that string as Object.
    ''' </summary>
    Public Property Gender()
        Get
            Return strGender
        End Get
        Set(ByVal value)
            strGender = value
        End Set
    End Property
    ''' <summary>
    ''' Both accessors drop the time of day by formatting to the current culture's short date and
    ''' parsing it back with CDate.
    ''' </summary>
    Public Property Birthday() As Date
        Get
            ' The setter has already truncated the field, so this read yields the same date. For
            ' example, a value set at 14:30 reads back at 00:00 of that day.
            Return CDate(strBirthday.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            ' Formatting and parsing happen in one statement under the same culture, so the day is
            ' kept and only the time becomes midnight.
            strBirthday = CDate(Value.ToShortDateString)
        End Set
    End Property

    ''' <summary>
    ''' Applies the same date-only truncation as Birthday on both read and write.
    ''' </summary>
    Public Property Anniversary() As Date
        Get
            Return CDate(strAnniversary.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            strAnniversary = CDate(Value.ToShortDateString)
        End Set
    End Property

    Public Property notes() As String
        Get
            Return strNotes
        End Get
        Set(ByVal Value As String)
            strNotes = Value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Home Proerty
    '//////////////////////////////////////////////////////
    Public Property HomeStreet() As String
        Get
            Return strHomeStreet
        End Get
        Set(ByVal Value As String)
            strHomeStreet = Value
        End Set
    End Property

    Public Property HomeCity() As String
        Get
            Return strHomeCity
        End Get
        Set(ByVal Value As String)
            strHomeCity = Value
        End Set
    End Property

    Public Property HomeState() As String
        Get
            Return strHomeState
        End Get
        Set(ByVal Value As String)
            strHomeState = Value
        End Set
    End Property

    Public Property HomeZipCode() As String
        Get
            Return strHomeZipCode
        End Get
        Set(ByVal Value As String)
            strHomeZipCode = Value
        End Set
    End Property

    Public Property HomeCountry() As String
        Get
            Return strHomeCountry
        End Get
        Set(ByVal Value As String)
            strHomeCountry = Value
        End Set
    End Property

    Public Property HomePhone() As String
        Get
            Return strHomePhone
        End Get
        Set(ByVal Value As String)
            strHomePhone = Value
        End Set
    End Property

    Public Property homeFax() As String
        Get
            Return strhomeFax
        End Get
        Set(ByVal Value As String)
            strhomeFax = Value
        End Set
    End Property


    Public Property HomeMobile() As String
        Get
            Return strHomeMobile
        End Get
        Set(ByVal Value As String)
            strHomeMobile = Value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed over a String field, like BusinessWebPage, so any assigned value is stored as
    ''' its string conversion.
    ''' </summary>
    Public Property HomeWebPage()
        Get
            Return strHomeWebPage
        End Get
        Set(ByVal value)
            strHomeWebPage = value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Business Properties
    '//////////////////////////////////////////////////////

    Public Property Company() As String
        Get
            Return strCompany
        End Get
        Set(ByVal Value As String)
            strCompany = Value
        End Set
    End Property

    Public Property BusinessStreet() As String
        Get
            Return strBusinessStreet
        End Get
        Set(ByVal Value As String)
            strBusinessStreet = Value
        End Set
    End Property

    Public Property BusinessCity() As String
        Get
            Return strBusinessCity
        End Get
        Set(ByVal Value As String)
            strBusinessCity = Value
        End Set
    End Property

    Public Property BusinessState() As String
        Get
            Return strBusinessState
        End Get
        Set(ByVal Value As String)
            strBusinessState = Value
        End Set
    End Property

    Public Property BusinessZipCode() As String
        Get
            Return strBusinessZipCode
        End Get
        Set(ByVal Value As String)
            strBusinessZipCode = Value
        End Set
    End Property

    Public Property BusinessCountry() As String
        Get
            Return strBusinessCountry
        End Get
        Set(ByVal Value As String)
            strBusinessCountry = Value
        End Set
    End Property

    Public Property JobTitle() As String
        Get
            Return strJobTitle
        End Get
        Set(ByVal Value As String)
            strJobTitle = Value
        End Set
    End Property

    Public Property Departmant() As String
        Get
            Return strDepartmant
        End Get
        Set(ByVal Value As String)
            strDepartmant = Value
        End Set
    End Property

    Public Property Office() As String
        Get
            Return strOffice
        End Get
        Set(ByVal Value As String)
            strOffice = Value
        End Set
    End Property

    Public Property BusinessPhone() As String
        Get
            Return strBusinessPhone
        End Get
        Set(ByVal Value As String)
            strBusinessPhone = Value
        End Set
    End Property

    Public Property BusinessFax() As String
        Get
            Return strBusinessFax
        End Get
        Set(ByVal Value As String)
            strBusinessFax = Value
        End Set
    End Property

    Public Property Pager() As String
        Get
            Return strPager
        End Get
        Set(ByVal Value As String)
            strPager = Value
        End Set
    End Property

    Public Property BusinessIpPager() As String
        Get
            Return strBusinessIpPager
        End Get
        Set(ByVal Value As String)
            strBusinessIpPager = Value
        End Set
    End Property

    Public Property BusinessWebPage()
        Get
            Return strBusinessWebPage
        End Get
        Set(ByVal value)
            strBusinessWebPage = value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Job Properties
    '//////////////////////////////////////////////////////

    Public Property JobDetail() As String
        Get
            Return strJobDetail
        End Get
        Set(ByVal Value As String)
            strJobDetail = Value
        End Set
    End Property

    Public Property ManagerName() As String
        Get
            Return strManagerName
        End Get
        Set(ByVal Value As String)
            strManagerName = Value
        End Set
    End Property

    Public Property AssistantManagerName() As String
        Get
            Return strAssistantManagerName
        End Get
        Set(ByVal Value As String)
            strAssistantManagerName = Value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Specification Properties
    '//////////////////////////////////////////////////////
    Public Property TitleDetail() As String
        Get
            Return strTitleDetail
        End Get
        Set(ByVal Value As String)
            strTitleDetail = Value
        End Set
    End Property

    Public Property SubsequentDetail() As String
        Get
            Return strSubsequentDetail
        End Get
        Set(ByVal Value As String)
            strSubsequentDetail = Value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed over a Long field, so writes follow the same conversion rules as EmailID.
    ''' </summary>
    Public Property DigitalIDsID()
        Get
            Return lngDigitalIDsID
        End Get
        Set(ByVal value)
            lngDigitalIDsID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live list; the constructor makes it non-null until a caller assigns Nothing.
    ''' </summary>
    Public Property DigitalIDs() As ArrayList
        Get
            Return arrDigitalIDs
        End Get
        Set(ByVal Value As ArrayList)
            arrDigitalIDs = Value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Net Meeting Properties
    '//////////////////////////////////////////////////////
    Public Property NetMeetingID()
        Get
            ' Converts writes to Long as EmailID does; the field starts at 0 from its Nothing
            ' initializer.
            Return lngNetMeetingID
        End Get
        Set(ByVal value)
            lngNetMeetingID = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other three lists, this one comes from its field initializer, but it is shared
    ''' with callers in the same way.
    ''' </summary>
    Public Property NetMeetings() As ArrayList
        Get
            Return arrNetMeeting
        End Get
        Set(ByVal Value As ArrayList)
            arrNetMeeting = Value
        End Set
    End Property

    '//////////////////////////////////////////////////////
    '                  Folder Properties
    '//////////////////////////////////////////////////////

    Public Property FolderID()
        Get
            ' FolderID and GroupID are Object properties over Integer fields, so writes are
            ' narrowed to Integer. For example, 3000000000 raises OverflowException, and 2.5
            ' becomes 2 under banker's rounding.
            Return intFolderID
        End Get
        Set(ByVal value)
            intFolderID = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0 like FolderID, and nothing here range-checks it.
    ''' </summary>
    Public Property GroupID()
        Get
            Return intGroupID
        End Get
        Set(ByVal value)
            intGroupID = value
        End Set
    End Property



End Class
