''' <summary>
''' Rules and Alerts: creates a new rule for the selected message through the rule wizard.
''' </summary>
Public Class frmMessageRules
    Inherits OutlookDialogForm

    Private WithEvents btnNewRule As New Button

    Public Sub New()
        MyBase.New("القواعد والتنبيهات", "Rules and Alerts", New Size(460, 150))
        btnNewRule.Text = Tr("قاعدة جديدة...", "New Rule...")
        AddRow("قواعد البريد الإلكتروني", "E-mail Rules", btnNewRule)
    End Sub

    Private Sub btnNewRule_Click(sender As Object, e As EventArgs) Handles btnNewRule.Click
        frmCreateRule.ShowDialog()
    End Sub
End Class
