Partial Public Class frmCreateNewContactsSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The preview card of the contact being edited; the page handlers dock it back into
    ''' PanelContactInfo and the name and e-mail handlers write its labels.
    ''' </summary>
    Private usrCntl2 As New UserControlHomeContactDetailButtons2_En

    Public Sub New()
        objEx = New UnhandledExceptionRegister.cls_Exception()
        objEditor = New clsSimFont(Nothing, Nothing)
        InitializeComponent()
    End Sub

End Class
