''' <summary>
''' Modal options dialog: Load hooks every button in TableLayoutPanel1 to ChangebackColor so the
''' last-clicked one stays highlighted, btnSignature opens the signature dialog, and OK and Cancel
''' both just close.
''' </summary>
Public Class frmOutlookOptions
    Private Sub btnSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignature.Click
        frmSignature.ShowDialog()
    End Sub

    Private Sub frmOutlookOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wiring happens once at load, so buttons added to the panel later get no highlight
        ' handler.
        For i = 0 To Me.TableLayoutPanel1.Controls.Count - 1
            If TypeOf (Me.TableLayoutPanel1.Controls.Item(i)) Is Button Then
                AddHandler CType(Me.TableLayoutPanel1.Controls.Item(i), Button).Click, AddressOf ChangebackColor

            End If
        Next
    End Sub

    Private Sub ChangebackColor(ByVal sender As Object, ByVal e As EventArgs)
        ' Resetting every panel button to white first leaves only the sender highlighted.
        For Each c As Object In Me.TableLayoutPanel1.Controls
            If TypeOf c Is Button Then
                c.BackColor = Color.White
            End If
        Next
        ' Late-bound member access on Object, so this compiles only with Option Strict Off.
        sender.BackColor = Color.CornflowerBlue

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class
