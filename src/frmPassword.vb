''' <summary>
''' Runs a password dialog whose OK button acts on the mode held in strPasswordCase: new-password
''' mode shows a warning and then closes, while change and remove modes keep the form open with a
''' warning when the old-password box holds exactly "Invalid Password".
''' </summary>
Public Class frmPassword
    ''' <summary>
    ''' Set by the caller before OK is clicked; any other value matches no case, so OK simply
    ''' closes.
    ''' </summary>
    Public strPasswordCase As String = ""
    Private Sub btnOK_Click(ByVal sender As System.Object,
     ByVal e As System.EventArgs) Handles btnOK.Click
        Dim PassWord As Boolean = True
        Select Case strPasswordCase
            Case "New Password"
                MessageBox.Show(objGlobalKeys.GetKey(39, TAGICITLanguage.[Nothing]).Replace("###", vbCr), "Outlook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case "Change Password"
                If txtOldPassword.Text = "Invalid Password" Then
                    PassWord = False
                End If
            Case "Remove Password"
                If txtOldPassword.Text = "Invalid Password" Then
                    PassWord = False
                End If
        End Select
        If PassWord = False Then
            MessageBox.Show(objGlobalKeys.GetKey(40, TAGICITLanguage.[Nothing]).Replace("###", vbCr), "Outlook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object,
     ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
