Imports System.Drawing.Imaging
Imports System.Runtime
Imports GarriVelLanguageSupport
Public Class frmSharedContactsProperties

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Event"
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        '** When click on the button Ok
        '** Check for a name in textbox
        '** If name is empty then throw message box and return
        If txtfolderName.Text.Trim = "" Then
            MessageBox.Show(objGlobalKeys.GetKey(32, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2010", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' Leave the dialog open so a name can still be typed.
            Exit Sub
        End If

        ' Callers read the trimmed name here; Ok sets no DialogResult.
        strFolderName = txtfolderName.Text.Trim
        Me.Close()
    End Sub
    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' Empty tells callers nothing was chosen; Escape also lands here.
        strFolderName = ""
        Me.Close()
    End Sub

#End Region

End Class
