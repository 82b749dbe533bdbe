''' <summary>
''' Values shared across the exam parts, the simulators and the typing exam.
''' </summary>
Module mdlVariables
    ' Office automation objects (created through CreateObject by GlobalMethods and the parts).
    Public objWordApplication As Object
    Public objWordDocument As Object
    Public objExcelApplication As Object
    Public objPowerApplication As Object
    Public objAccessApplication As Object
    Public objPresentation As Object
    Public objSlide As Object
    Public objWorkbookOne As Object
    Public objWorkbookOneSheetOne As Object
    Public objWorkbookOneSheetTow As Object
    Public objWorkbookOneSheetThree As Object
    Public objWorkbookTow As Object
    Public objWorkbookTowSheetOne As Object
    Public objWorkbookTowSheetTow As Object
    Public objMainRange As Object
    Public arrParagraphs As New ArrayList
    Public arrSlide As New ArrayList

    ' Paths of the part files and databases.
    Public strDBPath As String = ""
    Public strArabicFolderPath As String = ""
    Public strEnglishFolderPath As String = ""
    Public strInternetFilePath As String = ""
    ' Prefix that turns a database file path into a connection string.
    Public strProvider As String = "Data Source="

    ' Typing exam.
    Public arrAllFileWords As New ArrayList
    Public arrFileWords As New ArrayList
    Public arrAllTypedFileWords As New ArrayList
    Public arrTypedFileWords As New ArrayList
    Public arrWrongWord As New ArrayList
    Public arrForgetWord As New ArrayList
    Public intCorrectWord, intWrongWord, intForgetWord, intSpeedOfTyping As Integer
    Public intCorrectWordAr, intWrongWordAr, intForgetWordAr, intSpeedOfTypingAr As Integer
    ' The part times in minutes, as the exam list sets them for the Arabic and the English part.
    Public intArabicPartTime As Integer
    Public intEnglishPartTime As Integer

    ' Internet Explorer simulator.
    Public strFavoriteName As String = ""
    Public strFavoriteURL As String = ""
    Public FolderName As String = ""
    Public intParentFolder As Integer
    Public strFolderName As String = ""
    Public intNodeID As Integer

    ' Outlook simulator.
    Public intFolderID As Integer
    Public intMessageFolder As Integer
    Public intMessageID As Integer
    Public intMsgId As Integer
    Public intGroupID As Integer
    Public intContactID As Integer
    Public intFollowUp As Integer
    Public intNoteID As Integer
    Public intTaskID As Integer
    Public intDefaultEmailIndex As Integer
    Public intNewToFolderID As Integer
    Public intNewToGroupID As Integer
    Public strEditCase As String = ""
    Public strEntryCase As String = ""
    Public strMessageTo As String = ""
    Public strMessageToID As String = ""
    Public strMessageCC As String = ""
    Public strMessageBCC As String = ""
    Public bolGetAllContact As Boolean
    Public bolSetSearchContact As Boolean
    Public dateAppointment As Date = Today
    Public nextDate As Date = Today

    ' Data layer: the folder holding the browser's local pages, htmlpages_ar and htmlpages_en.
    Public strHtmlPagesFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ' Typing exam: the folder that stands for drive C: in its fixed folders (C:\EVVENIX,
    ' C:\الشهادة الدولية): drive C: itself on Windows, else the program's own folder "C".
    Public strExamDriveFolder As String = If(IO.Path.DirectorySeparatorChar = "\"c, "C:", Application.StartupPath & "\C")
End Module
