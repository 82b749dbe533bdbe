Partial Public Class frmCreateNewContactGroupSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        objEx = New UnhandledExceptionRegister.cls_Exception()
        InitializeComponent()
    End Sub

End Class
