Partial Class frmCreateNewContactsSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "InsertGroup"
    Private WithEvents btnActivities As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnCertificates As ComponentFactory.Krypton.Toolkit.KryptonButton

#End Region


#Region "Tags Group"
    Private WithEvents btnMore As ComponentFactory.Krypton.Toolkit.KryptonDropButton
#End Region

#Region "LinksGroup"
    Private WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
#End Region

#Region "MailGroup"
    Private WithEvents btnEmail As ComponentFactory.Krypton.Toolkit.KryptonButton
#End Region

#Region "IllustrationGroup"
    Private WithEvents btnContactPicture As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnContactBusinessCard As ComponentFactory.Krypton.Toolkit.KryptonButton

#End Region

#Region "Symbols Group"
    Private WithEvents btnSpecial As ComponentFactory.Krypton.Toolkit.KryptonButton
#End Region

#Region "Text Group"
    Private WithEvents btnShapes As ComponentFactory.Krypton.Toolkit.KryptonDropButton
#End Region

#Region "Links Table Group"
    Private WithEvents btnHyperLink As ComponentFactory.Krypton.Toolkit.KryptonButton
#End Region

#Region "Font Group"
    Private WithEvents ddlFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ddlFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents btnGrowFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnShrinkFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnChangeChar As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnClearFormating As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnItalic As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnUnderLine As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnStrikethrough As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatSubscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatSuperscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextHighlightColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents btnFontColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton

#End Region


#Region "Paragraph Group"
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
#End Region


#Region "Editing"
    Private WithEvents btnTextFormatEdit As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnReplace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnSelect As ComponentFactory.Krypton.Toolkit.KryptonDropButton

#End Region
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grpFieldsHeaderMessage As System.Windows.Forms.GroupBox

#Region "SetExceptions"
    Private WithEvents btnSet As ComponentFactory.Krypton.Toolkit.KryptonButton

#End Region



    Friend WithEvents chkAddressBox As System.Windows.Forms.CheckBox
    Friend WithEvents comCalsification As System.Windows.Forms.ComboBox
    Friend WithEvents lblLineAddress As System.Windows.Forms.Label
    Private WithEvents btnAddress As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnMobile As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnWorkFax As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnHomePhone As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnWorkPhone As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents lblLineBreakPhone As System.Windows.Forms.Label
    Friend WithEvents lblLineBreakInternet As System.Windows.Forms.Label
    Friend WithEvents lblIM As System.Windows.Forms.Label
    Friend WithEvents lblWebPage As System.Windows.Forms.Label
    Friend WithEvents lblShowingAs As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkFax As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtIM As System.Windows.Forms.TextBox
    Friend WithEvents txtWebPage As System.Windows.Forms.TextBox
    Friend WithEvents txtShowingAs As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Private WithEvents btnEmailAddress As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents lblCalsification As System.Windows.Forms.Label

End Class
