''' <summary>
''' One card of the Arabic contacts list: the name as header, then name, job title, mobile,
''' phone and fax, and the contact's id (negative for a group) in label 6.
''' </summary>
Public Class UserControlHomeContactDetailButtons2
    Inherits UserControl

    Private objEx As New UnhandledExceptionRegister.cls_Exception
    Friend WithEvents lblHome_Contacts_Details_Info_Header As New Label
    Friend WithEvents lblHome_Contacts_Details_Info1 As New Label
    Friend WithEvents lblHome_Contacts_Details_Info2 As New Label
    Friend WithEvents lblHome_Contacts_Details_Info3 As New Label
    Friend WithEvents lblHome_Contacts_Details_Info4 As New Label
    Friend WithEvents lblHome_Contacts_Details_Info5 As New Label
    Friend WithEvents lblHome_Contacts_Details_Info6 As New Label

    Public Sub New()
        Me.RightToLeft = RightToLeft.Yes
        Me.BackColor = Color.White
        Me.Size = New Size(220, 130)
        Me.BorderStyle = BorderStyle.FixedSingle
        lblHome_Contacts_Details_Info_Header.Dock = DockStyle.Fill
        lblHome_Contacts_Details_Info_Header.Font = New Font("Tahoma", 9, FontStyle.Bold)
        lblHome_Contacts_Details_Info_Header.TextAlign = ContentAlignment.MiddleRight
        lblHome_Contacts_Details_Info6.Visible = False
        Dim tlpCard As New TableLayoutPanel
        tlpCard.Dock = DockStyle.Fill
        tlpCard.ColumnCount = 1
        tlpCard.RowCount = 7
        tlpCard.Controls.Add(lblHome_Contacts_Details_Info_Header, 0, 0)
        Dim tlpInfo As New TableLayoutPanel
        tlpInfo.Dock = DockStyle.Fill
        tlpInfo.ColumnCount = 1
        tlpInfo.RowCount = 6
        For Each lbl In {lblHome_Contacts_Details_Info1, lblHome_Contacts_Details_Info2, lblHome_Contacts_Details_Info3,
                         lblHome_Contacts_Details_Info4, lblHome_Contacts_Details_Info5, lblHome_Contacts_Details_Info6}
            lbl.Dock = DockStyle.Fill
            tlpInfo.Controls.Add(lbl)
        Next
        tlpCard.RowStyles.Add(New RowStyle(SizeType.Absolute, 22))
        tlpCard.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        tlpCard.Controls.Add(tlpInfo, 0, 1)
        Me.Controls.Add(tlpCard)
    End Sub

    Private Sub lblInfo_DoubleClick(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info_Header.DoubleClick,
        lblHome_Contacts_Details_Info1.DoubleClick, lblHome_Contacts_Details_Info2.DoubleClick, lblHome_Contacts_Details_Info3.DoubleClick,
        lblHome_Contacts_Details_Info4.DoubleClick, lblHome_Contacts_Details_Info5.DoubleClick
        Try
            strEditCase = "Edit"
            intContactID = CInt(lblHome_Contacts_Details_Info6.Text)
            intFolderID = 0
            intGroupID = 0
            ' A negative id is a contact group, which has its own editor.
            If intContactID < 0 Then
                strEntryCase = "EditContactGroup"
                frmCreateNewContactGroupSimulator.ShowDialog()
                frmCreateNewContactGroupSimulator.Dispose()
            Else
                frmCreateNewContactsSimulator.ShowDialog()
                frmCreateNewContactsSimulator.Dispose()
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>A click on the header selects this card alone (orange) and its contact.</summary>
    Private Sub lblHome_Contacts_Details_Info_Header_Click(sender As Object, e As EventArgs) Handles lblHome_Contacts_Details_Info_Header.Click
        If lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange Then
            lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
            Exit Sub
        End If
        If Me.Parent IsNot Nothing Then
            For Each card As Control In Me.Parent.Controls
                If TypeOf card Is UserControlHomeContactDetailButtons2 Then
                    CType(card, UserControlHomeContactDetailButtons2).lblHome_Contacts_Details_Info_Header.BackColor = Color.Transparent
                End If
            Next
        End If
        lblHome_Contacts_Details_Info_Header.BackColor = Color.Orange
        intContactID = CInt(lblHome_Contacts_Details_Info6.Text)
    End Sub
End Class
