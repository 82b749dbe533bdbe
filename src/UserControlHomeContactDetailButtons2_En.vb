' Shows one contact row as a set of labels: a single click on the header toggles an orange
' selection highlight, and a double-click on any label opens an edit dialog for the contact whose
' ID is held in label Info6. Both paths write the shared intContactID. properties also sets the
' shared edit-state variables before it shows a modal dialog. Selecting a row first clears the
' highlight on every row of this type that it finds by walking the control tree of the main form's
' message panel.
Imports FenlaNia.UnhandledExceptionRegister

Public Class UserControlHomeContactDetailButtons2_En
    ''' <summary>
    ''' Receives the message of any exception raised in properties, prefixed with "1:".
    ''' </summary>
    Private objEx As New cls_Exception

    ''' <summary>
    ''' 变量
    ''' </summary>
    ''' <remarks></remarks>
    Private intCurrentFolder As Integer
    Private intCurrentGroupe As String
    Private strNameDispaly As String

    ''' <summary>
    ''' 载入事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UserControlHomeContactDetailButtons2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The header must start Transparent so that the first click reaches the select branch of
        ' SelectContact; any other colour matches neither branch.
        lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
    End Sub

    Private Sub lblHome_Contacts_Details_Info1_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info1.DoubleClick
        properties()
    End Sub

    Private Sub lblHome_Contacts_Details_Info2_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info2.DoubleClick
        properties()
    End Sub

    Private Sub lblHome_Contacts_Details_Info3_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info3.DoubleClick
        properties()
    End Sub

    Private Sub lblHome_Contacts_Details_Info4_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info4.DoubleClick
        properties()
    End Sub

    Private Sub lblHome_Contacts_Details_Info5_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info5.DoubleClick
        properties()
    End Sub

    ''' <summary>
    ''' Wired to DoubleClick, like the other info labels.
    ''' </summary>
    Private Sub lblHome_Contacts_Details_Info6_Click(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info6.DoubleClick
        properties()
    End Sub

    Private Sub lblHome_Contacts_Details_Info_Header_Click(sender As System.Object, e As System.EventArgs) Handles lblHome_Contacts_Details_Info_Header.Click
        SelectContact()
    End Sub

    ''' <summary>
    ''' In Windows Forms a double-click raises Click first, so the selection toggles before the
    ''' properties dialog opens.
    ''' </summary>
    Private Sub lblHome_Contacts_Details_Info_Header_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info_Header.DoubleClick
        properties()
    End Sub

    'open the current contact's properties
    Private Sub properties()
        Try
            strEditCase = "Edit"
            ' The label text is converted implicitly to Integer. Non-numeric text throws, and the
            ' Catch reports it.
            intContactID = lblHome_Contacts_Details_Info6.Text
            ' The folder and group IDs are reset to 0 before either dialog opens.
            intFolderID = 0
            intGroupID = 0
            ' Negative IDs mark contact groups. For example, "-3" opens the group editor, while
            ' "12" or "0" opens the contact editor.
            If intContactID < 0 Then
                strEntryCase = "EditContactGroup"
                frmCreateNewContactGroupSimulator_En.ShowDialog()
                ' Disposing the default form instance makes the next reference to it create a
                ' fresh form.
                frmCreateNewContactGroupSimulator_En.Dispose()
            Else
                frmCreateNewContactsSimulator_En.ShowDialog()
                frmCreateNewContactsSimulator_En.Dispose()
            End If
        Catch ex As Exception
            Call objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    'Select contact 
    Private Sub SelectContact()
        ' Clicking an orange header deselects the row but leaves intContactID unchanged.
        If lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange Then
            lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
        ElseIf lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent Then
            ' Descends panel, row, two nested TableLayoutPanels, cell, child, this control type,
            ' TableLayoutPanel, and finally Label, making each label Transparent so that only one
            ' header stays orange. Controls nested at any other depth are not reached.
            For Each objI In frmOutLookMainSimulator_En.pnlListViewMessages.Controls
                If TypeOf objI Is UserControlHomeContactDetailButtons_En Then
                    For Each obj In objI.controls
                        If TypeOf obj Is TableLayoutPanel Then
                            For Each objI2 In obj.Controls
                                If TypeOf objI2 Is TableLayoutPanel Then
                                    For Each objI3 In objI2.Controls
                                        For Each obj2 In objI3.controls
                                            If TypeOf obj2 Is UserControlHomeContactDetailButtons2_En Then
                                                For Each obj3 In obj2.controls
                                                    If TypeOf obj3 Is TableLayoutPanel Then
                                                        For Each obj4 In obj3.controls
                                                            If TypeOf obj4 Is Label Then
                                                                obj4.BackColor = Color.Transparent
                                                            End If
                                                        Next
                                                    End If
                                                Next
                                            End If
                                        Next
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange
            ' Unlike properties, this conversion runs outside a Try block.
            intContactID = lblHome_Contacts_Details_Info6.Text
        End If
    End Sub
End Class
