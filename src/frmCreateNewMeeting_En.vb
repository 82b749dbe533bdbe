Partial Public Class frmCreateNewِMeeting_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The meeting this editor shows: a calendar double click passes the record id with
    ''' strEditCase "Edit" and only constructs the form, so the form shows itself then; the main
    ''' window passes the window type for a new meeting and shows it.
    ''' </summary>
    Private intItemID As Integer

    Public Sub New(ByVal intID As Integer)
        InitializeComponent()
        If strEditCase = "Edit" Then
            intItemID = intID
            Me.Show()
        End If
    End Sub

End Class
