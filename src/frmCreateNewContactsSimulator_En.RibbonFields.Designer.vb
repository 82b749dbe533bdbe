Imports ComponentFactory.Krypton.Toolkit

Partial Class frmCreateNewContactsSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents btnBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnItalic As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnUnderLine As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnStrikethrough As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatSubscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatSuperscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton

    Private WithEvents btnTextHighlightColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents btnFontColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents btnTextFormatBullets As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatNumbering As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatMultiLevelList As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnDecreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnIncreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton

    Private WithEvents btnRtlDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnLtrDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatSort As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatParagraphMark As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignRight As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignCenter As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignLeft As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignJustify As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatPargraphSpace As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatShading As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatButtomBorder As ComponentFactory.Krypton.Toolkit.KryptonDropButton

    Private WithEvents btnTextFormatEdit As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnReplace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnSelect As ComponentFactory.Krypton.Toolkit.KryptonDropButton

    Friend WithEvents PanelMain As Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As Windows.Forms.SplitContainer
    Friend WithEvents grpFieldsHeaderMessage As Windows.Forms.GroupBox
    Private WithEvents btnSet As KryptonButton
    Friend WithEvents chkAddressBox As Windows.Forms.CheckBox
    Friend WithEvents comCalsification As Windows.Forms.ComboBox
    Friend WithEvents lblLineAddress As Windows.Forms.Label
    Private WithEvents btnAddress As KryptonDropButton
    Private WithEvents btnMobile As KryptonDropButton
    Private WithEvents btnWorkFax As KryptonDropButton
    Private WithEvents btnHomePhone As KryptonDropButton
    Private WithEvents btnWorkPhone As KryptonDropButton
    Friend WithEvents lblLineBreakPhone As Windows.Forms.Label
    Friend WithEvents lblLineBreakInternet As Windows.Forms.Label
    Friend WithEvents lblIM As Windows.Forms.Label
    Friend WithEvents lblWebPage As Windows.Forms.Label
    Friend WithEvents lblShowingAs As Windows.Forms.Label
    Friend WithEvents txtAddress As Windows.Forms.TextBox
    Friend WithEvents txtMobile As Windows.Forms.TextBox
    Friend WithEvents txtWorkFax As Windows.Forms.TextBox
    Friend WithEvents txtHomePhone As Windows.Forms.TextBox
    Friend WithEvents txtWorkPhone As Windows.Forms.TextBox
    Friend WithEvents txtIM As Windows.Forms.TextBox
    Friend WithEvents txtWebPage As Windows.Forms.TextBox
    Friend WithEvents txtShowingAs As Windows.Forms.TextBox
    Friend WithEvents txtEmailAddress As Windows.Forms.TextBox
    Private WithEvents btnEmailAddress As KryptonDropButton
    Friend WithEvents lblCalsification As Windows.Forms.Label
    Private WithEvents btnName As KryptonButton
    Friend WithEvents txtCompany As Windows.Forms.TextBox
    Friend WithEvents txtAllName As Windows.Forms.TextBox
    Friend WithEvents lblJob As Windows.Forms.Label
    Friend WithEvents lblCompany As Windows.Forms.Label
    Friend WithEvents txtJob As Windows.Forms.TextBox
    Friend WithEvents picbContactPicture As Windows.Forms.PictureBox
    Friend WithEvents lblLineBreakNotes As Windows.Forms.Label
    Friend WithEvents PanelContactInfo As Windows.Forms.Panel
    Friend WithEvents txtFirst As Windows.Forms.TextBox
    Friend WithEvents txtLast As Windows.Forms.TextBox
    Friend WithEvents txtMiddle As Windows.Forms.TextBox
    Friend WithEvents PanelDetail As Windows.Forms.Panel
    Friend WithEvents lblMainDetail As Windows.Forms.Label
    Friend WithEvents txtTitle As Windows.Forms.TextBox
    Friend WithEvents lstEmails As Windows.Forms.ListView
    Friend WithEvents col1 As Windows.Forms.ColumnHeader
    Friend WithEvents txtSubSequent As Windows.Forms.TextBox
    Friend WithEvents cmsPhoneNumbers As Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
End Class
