''' <summary>
''' Properties of the mail folder intFolderID (name strFolderName): its name, which OK renames
''' unless the folder is one of Outlook's own (ids 9 and below), and its number of items.
''' </summary>
Public Class frmEditProperties
    Inherits OutlookDialogForm

    Friend txtName As New TextBox
    Private lblItems As New Label
    Private txtDescription As New TextBox

    Public Sub New()
        MyBase.New("خصائص المجلد", "Folder Properties", New Size(380, 200))
        lblItems.TextAlign = ContentAlignment.MiddleLeft
        txtDescription.Multiline = True
        AddRow("الاسم:", "Name:", txtName)
        AddRow("الوصف:", "Description:", txtDescription, 60)
        AddRow("العناصر:", "Items:", lblItems)
    End Sub

    Private Sub frmEditProperties_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = strFolderName & " " & Tr("خصائص", "Properties")
        txtName.Text = strFolderName
        txtName.ReadOnly = intFolderID <= 9
        lblItems.Text = OutlookDB.getMessages(intFolderID).Rows.Count.ToString
    End Sub

    Protected Overrides Sub btnOk_Click(sender As Object, e As EventArgs)
        Dim strName As String = txtName.Text.Trim
        If intFolderID > 9 AndAlso strName <> "" AndAlso strName <> strFolderName Then
            OutlookDB.RenameFolder(intFolderID, strName)
            strFolderName = strName
        End If
        MyBase.btnOk_Click(sender, e)
    End Sub
End Class
