''' <summary>
''' Shows an information form that closes when either Button3 or Cancel is clicked.
''' </summary>
Public Class frmSwitchIdentitiesinfo

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
