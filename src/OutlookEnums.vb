''' <summary>
''' Follow-up flag of a message as msgfollowup_ID stores it; the main window's follow-up menu
''' writes 1 to 7 in this order.
''' </summary>
Public Enum FollowUpMessage
    FollowUpClear = 1
    FollowUpToday = 2
    FollowUpTomorow = 3
    FollowUpThisWeek = 4
    FollowUpNextWeek = 5
    FollowUpWithoutDate = 6
    FollowUpSpecial = 7
End Enum

''' <summary>
''' The compose window's follow-up choices, stored in the same msgfollowup_ID values.
''' Assigned is the menu's clear-flag item.
''' </summary>
Public Enum eFollowUp
    Assigned = 1
    Today = 2
    Tomorrow = 3
    ThisWeek = 4
    NextWeek = 5
    NoDate = 6
    Custom = 7
End Enum

''' <summary>Indexes of the follow-up icons in the message list's image list.</summary>
Public Enum eImageType
    ImgHomeTagsFollowUpClear = 3
    ImgHomeTagsFollowUpToday = 6
    ImgHomeTagsFollowUpTomorow = 7
    ImgHomeTagsFollowUpThisweek = 8
End Enum

''' <summary>Columns of the message list after Load (From, Subject, Priority).</summary>
Public Enum eMessageList
    MsgFrom = 0
    MsgSubject = 1
    MsgImportant = 2
End Enum

''' <summary>Task views as opt_Tasks_View stores them, in the order of the view list.</summary>
Public Enum TasksView
    ListView = 0
    ListSimpleView = 1
    Last7DaysView = 2
End Enum

''' <summary>
''' Who opens an appointment or meeting editor; the main window opens a new item, which is id 0.
''' </summary>
Public Enum WindowsFormType
    OutlookSimulator = 0
End Enum

''' <summary>Indexes of the favourites tree's image list (page, closed folder).</summary>
Public Enum eImagesTreeview
    WebPage = 0
    folder_closed = 1
End Enum
