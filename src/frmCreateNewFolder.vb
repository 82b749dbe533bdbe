''' <summary>
''' Collects a folder name and creates that folder through InternetDB.CreateNewFolder under the
''' parent id already held in the shared intParentFolder, storing the trimmed name in the shared
''' strFolderName first. OK is enabled only while the box holds a non-blank name.
''' </summary>
Public Class frmCreateNewFolder

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Events"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If CreateNewFolder fails, the error is shown and the form stays open
        ' with the shared values kept.
        strFolderName = txtFolderName.Text.Trim

        Try
            InternetDB.CreateNewFolder(strFolderName, intParentFolder)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        strFolderName = Nothing
        intParentFolder = 0
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        strFolderName = Nothing
        intParentFolder = 0
        Me.Close()
    End Sub

    Private Sub txtFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolderName.TextChanged
        On Error Resume Next
        ' Trimming keeps OK disabled for a name made only of spaces, such as "   ".
        If txtFolderName.Text.Trim().Length > 0 Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub
#End Region
End Class
