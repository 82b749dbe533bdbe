Partial Public Class frmCreateNewِAppointment_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The appointment this editor shows: a calendar double click passes the record id with
    ''' strEditCase "Edit" and only constructs the form, so the form shows itself then; the main
    ''' window passes the window type for a new appointment and shows it.
    ''' </summary>
    Private intItemID As Integer

    Public Sub New(ByVal intID As Integer)
        InitializeComponent()
        If strEditCase = "Edit" Then
            intItemID = intID
            Me.Show()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
