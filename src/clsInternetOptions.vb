''' <summary>
''' The browser's options, one row of the InternetOptions table: InternetDB.GetOptions fills it,
''' InternetDB.SetInternetOptions stores it, and frmNewInternetOptions shows and edits it.
''' </summary>
Public Class clsInternetOptions
    Public HomePage As String = ""
    Public ShowImages As Boolean
    Public ShowStatusBar As Boolean
    Public ShowPopUpBlocker As Boolean
    Public ShowDefaultBrowser As Boolean
    Public ShowHistPagDays As Integer
    Public ShowHistDiskSpace As Integer
    Public ShowHistTemporaryInternetFiles As Integer
    Public ShowTrackBarInternetSecurity As Integer
    Public ShowTrackBarIntraInternetSecurity As Integer
    Public ShowTrackBarTrustedSitesSecurity As Integer
    Public ShowTrackBarRestrictedSitesSecurity As Integer
    Public ShowSecurityLevelEnableProtectedMode As Boolean
    Public ShowIntraNetSecurityEnableProtectedMode As Boolean
    Public ShowTrustedSecurityEnableProtectedMode As Boolean
    Public ShowRestrictedSecurityEnableProtectedMode As Boolean
    Public ShowFavorites As Boolean
End Class

''' <summary>
''' One visited page in the browser's back/forward list (InternetMain11.arrSites).
''' </summary>
Public Class SiteAddress
    Public URL As String
    Public Header As String
End Class

Module mdlInternetOptions
    ' The options of the browser simulator, shared by the browser, its dialogs and the parts.
    Public objOptions As New clsInternetOptions
End Module
