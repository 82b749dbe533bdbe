<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabProperaties As System.Windows.Forms.TabControl
    Friend WithEvents pagName As System.Windows.Forms.TabPage
    Friend WithEvents chkPlanText As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetAsDefault As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddle As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtNickName As System.Windows.Forms.TextBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblMiddle As System.Windows.Forms.Label
    Friend WithEvents lblNickName As System.Windows.Forms.Label
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents pagHome As System.Windows.Forms.TabPage
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewMap As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtWebPage As System.Windows.Forms.TextBox
    Friend WithEvents lblWebPage As System.Windows.Forms.Label
    Friend WithEvents lblMobil As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pagBusiness As System.Windows.Forms.TabPage
    Friend WithEvents lblBIPPhone As System.Windows.Forms.Label
    Friend WithEvents lblBPager As System.Windows.Forms.Label
    Friend WithEvents lblBFax As System.Windows.Forms.Label
    Friend WithEvents lblBPhone As System.Windows.Forms.Label
    Friend WithEvents lblBOffice As System.Windows.Forms.Label
    Friend WithEvents lblBDept As System.Windows.Forms.Label
    Friend WithEvents lblBjob As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblBCountry As System.Windows.Forms.Label
    Friend WithEvents lblBZipCode As System.Windows.Forms.Label
    Friend WithEvents lblBState As System.Windows.Forms.Label
    Friend WithEvents lblBCity As System.Windows.Forms.Label
    Friend WithEvents lblBStreet As System.Windows.Forms.Label
    Friend WithEvents txtBIPPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtBPager As System.Windows.Forms.TextBox
    Friend WithEvents txtBFax As System.Windows.Forms.TextBox
    Friend WithEvents txtBPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtBOffice As System.Windows.Forms.TextBox
    Friend WithEvents txtBDept As System.Windows.Forms.TextBox
    Friend WithEvents txtBJob As System.Windows.Forms.TextBox
    Friend WithEvents txtBCompany As System.Windows.Forms.TextBox
    Friend WithEvents chkBDefault As System.Windows.Forms.CheckBox
    Friend WithEvents btnBViewMap As System.Windows.Forms.Button
    Friend WithEvents btnBGo As System.Windows.Forms.Button
    Friend WithEvents txtBCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtBZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBState As System.Windows.Forms.TextBox
    Friend WithEvents txtBCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtBWebPage As System.Windows.Forms.TextBox
    Friend WithEvents lblBWebPage As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pagPersonal As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPinfo As System.Windows.Forms.Label
    Friend WithEvents picPlogo As System.Windows.Forms.PictureBox
    Friend WithEvents comGender As System.Windows.Forms.ComboBox
    Friend WithEvents dtpBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnniversary As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPRemove As System.Windows.Forms.Button
    Friend WithEvents btnPEdit As System.Windows.Forms.Button
    Friend WithEvents txtSpouse As System.Windows.Forms.TextBox
    Friend WithEvents lblSpouse As System.Windows.Forms.Label
    Friend WithEvents lblChildren As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents lblBirthday As System.Windows.Forms.Label
    Friend WithEvents lblAnniversary As System.Windows.Forms.Label
    Friend WithEvents btnPAdd As System.Windows.Forms.Button
    Friend WithEvents pagOther As System.Windows.Forms.TabPage
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblOGroup As System.Windows.Forms.Label
    Friend WithEvents lblONotes As System.Windows.Forms.Label
    Friend WithEvents lblOFolder As System.Windows.Forms.Label
    Friend WithEvents lblOline As System.Windows.Forms.Label
    Friend WithEvents lblOinfo As System.Windows.Forms.Label
    Friend WithEvents picOlogo As System.Windows.Forms.PictureBox
    Friend WithEvents pagNetMeeting As System.Windows.Forms.TabPage
    Friend WithEvents txtNCServer As System.Windows.Forms.TextBox
    Friend WithEvents lblNCAddress As System.Windows.Forms.Label
    Friend WithEvents lblNCServer As System.Windows.Forms.Label
    Friend WithEvents pagDigitalIDs As System.Windows.Forms.TabPage
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
