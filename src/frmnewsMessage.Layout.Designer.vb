Partial Class frmnewsMessage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnewsMessage))
        Me.mnuiFormat = New System.Windows.Forms.MenuItem
        Me.mnuiStyle = New System.Windows.Forms.MenuItem
        Me.MenuItem71 = New System.Windows.Forms.MenuItem
        Me.mnuiFont = New System.Windows.Forms.MenuItem
        Me.mnuParagraph = New System.Windows.Forms.MenuItem
        Me.MenuItem73 = New System.Windows.Forms.MenuItem
        Me.mnuiIncreaseIndent = New System.Windows.Forms.MenuItem
        Me.mnuiDecreaseIndent = New System.Windows.Forms.MenuItem
        Me.MenuItem76 = New System.Windows.Forms.MenuItem
        Me.mnuiBackground = New System.Windows.Forms.MenuItem
        Me.mnuPicture = New System.Windows.Forms.MenuItem
        Me.mnuiColor = New System.Windows.Forms.MenuItem
        Me.mnuiColorBlack = New System.Windows.Forms.MenuItem
        Me.mnuiColorMaroon = New System.Windows.Forms.MenuItem
        Me.mnuiColorGreen = New System.Windows.Forms.MenuItem
        Me.mnuiColorOlive = New System.Windows.Forms.MenuItem
        Me.mnuiColorNavy = New System.Windows.Forms.MenuItem
        Me.mnuiPurple = New System.Windows.Forms.MenuItem
        Me.mnuiColorTeal = New System.Windows.Forms.MenuItem
        Me.mnuiColorGray = New System.Windows.Forms.MenuItem
        Me.mnuiColorSliver = New System.Windows.Forms.MenuItem
        Me.mnuiColorRed = New System.Windows.Forms.MenuItem
        Me.mnuiColorLime = New System.Windows.Forms.MenuItem
        Me.mnuiColorYellow = New System.Windows.Forms.MenuItem
        Me.mnuiColorBlue = New System.Windows.Forms.MenuItem
        Me.mnuiColorFunchsia = New System.Windows.Forms.MenuItem
        Me.mnuiColorAqua = New System.Windows.Forms.MenuItem
        Me.mnuiColorWhite = New System.Windows.Forms.MenuItem
        Me.mnuiSound = New System.Windows.Forms.MenuItem
        Me.MenuItem98 = New System.Windows.Forms.MenuItem
        Me.mnuiEncoding = New System.Windows.Forms.MenuItem
        Me.mnuiWesternEuropeanWindows = New System.Windows.Forms.MenuItem
        Me.mnuiArabicWindows = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem51 = New System.Windows.Forms.MenuItem
        Me.MenuItem52 = New System.Windows.Forms.MenuItem
        Me.MenuItem53 = New System.Windows.Forms.MenuItem
        Me.MenuItem54 = New System.Windows.Forms.MenuItem
        Me.MenuItem55 = New System.Windows.Forms.MenuItem
        Me.MenuItem56 = New System.Windows.Forms.MenuItem
        Me.MenuItem57 = New System.Windows.Forms.MenuItem
        Me.MenuItem58 = New System.Windows.Forms.MenuItem
        Me.MenuItem59 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem62 = New System.Windows.Forms.MenuItem
        Me.MenuItem64 = New System.Windows.Forms.MenuItem
        Me.MenuItem66 = New System.Windows.Forms.MenuItem
        Me.MenuItem67 = New System.Windows.Forms.MenuItem
        Me.MenuItem68 = New System.Windows.Forms.MenuItem
        Me.MenuItem69 = New System.Windows.Forms.MenuItem
        Me.mnuiLeftToRightDocument = New System.Windows.Forms.MenuItem
        Me.mnuiRightToLeftDocument = New System.Windows.Forms.MenuItem
        Me.MenuItem192 = New System.Windows.Forms.MenuItem
        Me.mnuiRichTextHtml = New System.Windows.Forms.MenuItem
        Me.mnuiPlainText = New System.Windows.Forms.MenuItem
        Me.MenuItem195 = New System.Windows.Forms.MenuItem
        Me.mnuiApplyStationery = New System.Windows.Forms.MenuItem
        Me.mnuiClearDay = New System.Windows.Forms.MenuItem
        Me.mnuiNature = New System.Windows.Forms.MenuItem
        Me.mnuiMaiza = New System.Windows.Forms.MenuItem
        Me.mnuiSunFlower = New System.Windows.Forms.MenuItem
        Me.mnuiCitrusPunch = New System.Windows.Forms.MenuItem
        Me.mnuiBlank = New System.Windows.Forms.MenuItem
        Me.mnuiLeaves = New System.Windows.Forms.MenuItem
        Me.MenuItem204 = New System.Windows.Forms.MenuItem
        Me.mnuiMoreStationary = New System.Windows.Forms.MenuItem
        Me.mnuiStationary = New System.Windows.Forms.MenuItem
        Me.MenuItem207 = New System.Windows.Forms.MenuItem
        Me.mnuiSendPictureWithMessage = New System.Windows.Forms.MenuItem
        Me.mnuiHyperlink = New System.Windows.Forms.MenuItem
        Me.MenuItem65 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.MenuItem104 = New System.Windows.Forms.MenuItem
        Me.MenuItem105 = New System.Windows.Forms.MenuItem
        Me.MenuItem106 = New System.Windows.Forms.MenuItem
        Me.MenuItem107 = New System.Windows.Forms.MenuItem
        Me.MenuItem108 = New System.Windows.Forms.MenuItem
        Me.MenuItem109 = New System.Windows.Forms.MenuItem
        Me.MenuItem110 = New System.Windows.Forms.MenuItem
        Me.MenuItem111 = New System.Windows.Forms.MenuItem
        Me.MenuItem112 = New System.Windows.Forms.MenuItem
        Me.MenuItem113 = New System.Windows.Forms.MenuItem
        Me.MenuItem114 = New System.Windows.Forms.MenuItem
        Me.MenuItem115 = New System.Windows.Forms.MenuItem
        Me.MenuItem116 = New System.Windows.Forms.MenuItem
        Me.MenuItem117 = New System.Windows.Forms.MenuItem
        Me.MenuItem118 = New System.Windows.Forms.MenuItem
        Me.MenuItem119 = New System.Windows.Forms.MenuItem
        Me.mnuiHorizontalLine = New System.Windows.Forms.MenuItem
        Me.MenuItem63 = New System.Windows.Forms.MenuItem
        Me.mnuiPicture = New System.Windows.Forms.MenuItem
        Me.mnuiMybusinessCard = New System.Windows.Forms.MenuItem
        Me.mnuiSignature = New System.Windows.Forms.MenuItem
        Me.mnuiTextFromFile = New System.Windows.Forms.MenuItem
        Me.ContextMenu_Priority = New System.Windows.Forms.ContextMenu
        Me.mnuiHighPriority = New System.Windows.Forms.MenuItem
        Me.mnuiNormalPriority = New System.Windows.Forms.MenuItem
        Me.mnuiLowPriority = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuiSourcePaste = New System.Windows.Forms.MenuItem
        Me.ContextMenuSource = New System.Windows.Forms.ContextMenu
        Me.mnuiSourceCut = New System.Windows.Forms.MenuItem
        Me.mnuiSourceCopy = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuiSourceSelectAll = New System.Windows.Forms.MenuItem
        Me.mnuiPreviewSelectALl = New System.Windows.Forms.MenuItem
        Me.mnuiFileAttachment = New System.Windows.Forms.MenuItem
        Me.mnuItemMessage = New System.Windows.Forms.MenuItem
        Me.MenuItem84 = New System.Windows.Forms.MenuItem
        Me.MenuItem85 = New System.Windows.Forms.MenuItem
        Me.MenuItem86 = New System.Windows.Forms.MenuItem
        Me.MenuItem87 = New System.Windows.Forms.MenuItem
        Me.MenuItem88 = New System.Windows.Forms.MenuItem
        Me.MenuItem89 = New System.Windows.Forms.MenuItem
        Me.MenuItem90 = New System.Windows.Forms.MenuItem
        Me.MenuItem91 = New System.Windows.Forms.MenuItem
        Me.MenuItem92 = New System.Windows.Forms.MenuItem
        Me.MenuItem93 = New System.Windows.Forms.MenuItem
        Me.MenuItem94 = New System.Windows.Forms.MenuItem
        Me.MenuItem95 = New System.Windows.Forms.MenuItem
        Me.MenuItem96 = New System.Windows.Forms.MenuItem
        Me.MenuItem97 = New System.Windows.Forms.MenuItem
        Me.MenuItem99 = New System.Windows.Forms.MenuItem
        Me.MenuItem100 = New System.Windows.Forms.MenuItem
        Me.MenuItem101 = New System.Windows.Forms.MenuItem
        Me.MenuItem102 = New System.Windows.Forms.MenuItem
        Me.MenuItem103 = New System.Windows.Forms.MenuItem
        Me.mnuiDefinition = New System.Windows.Forms.MenuItem
        Me.mnuibulltedlist = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtReplyto = New System.Windows.Forms.TextBox
        Me.txtCc = New System.Windows.Forms.TextBox
        Me.txtFollowup = New System.Windows.Forms.TextBox
        Me.txtNewsGroup = New System.Windows.Forms.TextBox
        Me.PicInsertImage = New System.Windows.Forms.PictureBox
        Me.PicHyperlink = New System.Windows.Forms.PictureBox
        Me.picDrawLine = New System.Windows.Forms.PictureBox
        Me.picRighttoLeft = New System.Windows.Forms.PictureBox
        Me.picLeftToRight = New System.Windows.Forms.PictureBox
        Me.picAlignJustify = New System.Windows.Forms.PictureBox
        Me.picAlignRight = New System.Windows.Forms.PictureBox
        Me.picAlignCenter = New System.Windows.Forms.PictureBox
        Me.picAlignleft = New System.Windows.Forms.PictureBox
        Me.picIncreaseIdentity = New System.Windows.Forms.PictureBox
        Me.picDecreaseIdentity = New System.Windows.Forms.PictureBox
        Me.picBullet = New System.Windows.Forms.PictureBox
        Me.picNumbers = New System.Windows.Forms.PictureBox
        Me.Pic_color = New System.Windows.Forms.PictureBox
        Me.Pic_underlin = New System.Windows.Forms.PictureBox
        Me.Pic_Italic = New System.Windows.Forms.PictureBox
        Me.Pic_bold = New System.Windows.Forms.PictureBox
        Me.pic_paragraph_style = New System.Windows.Forms.PictureBox
        Me.ddlFontSize = New System.Windows.Forms.ComboBox
        Me.btnCancle = New System.Windows.Forms.Button
        Me.grb_Info = New System.Windows.Forms.GroupBox
        Me.pnl_textEditor = New System.Windows.Forms.Panel
        Me.tlbSourceEdit = New System.Windows.Forms.ToolBar
        Me.tlbEdit = New System.Windows.Forms.ToolBarButton
        Me.tlbSource = New System.Windows.Forms.ToolBarButton
        Me.tlbPreview = New System.Windows.Forms.ToolBarButton
        Me.stsbarCreateMessage = New System.Windows.Forms.StatusBar
        Me.stbpMessage = New System.Windows.Forms.StatusBarPanel
        Me.Pnl_control = New System.Windows.Forms.Panel
        Me.ddlFonts = New System.Windows.Forms.ComboBox
        Me.rtxMessageEditor = New System.Windows.Forms.RichTextBox
        Me.ContextMenuEdit = New System.Windows.Forms.ContextMenu
        Me.mnuiEditCut = New System.Windows.Forms.MenuItem
        Me.mnuiEditCopy = New System.Windows.Forms.MenuItem
        Me.mnuiEditPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuiEditSelectAll = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuiEditFont = New System.Windows.Forms.MenuItem
        Me.mnuiEditPargraph = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuiEditIncreaseIndent = New System.Windows.Forms.MenuItem
        Me.mnuiEditDreaseIndent = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuiEditProperties = New System.Windows.Forms.MenuItem
        Me.pnltop = New System.Windows.Forms.Panel
        Me.pnTopof = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.pnlKeyWord = New System.Windows.Forms.Panel
        Me.txtKeyWord = New System.Windows.Forms.TextBox
        Me.lblKeyWord = New System.Windows.Forms.Label
        Me.pnlDistribution = New System.Windows.Forms.Panel
        Me.txtdistributoin = New System.Windows.Forms.TextBox
        Me.lblDistribution = New System.Windows.Forms.Label
        Me.pnlReplyto = New System.Windows.Forms.Panel
        Me.btnReplyto = New System.Windows.Forms.Button
        Me.pnlBcc = New System.Windows.Forms.Panel
        Me.btnCc = New System.Windows.Forms.Button
        Me.pnlFollowUpTo = New System.Windows.Forms.Panel
        Me.btnFollowupTo = New System.Windows.Forms.Button
        Me.pnlNewsGroup = New System.Windows.Forms.Panel
        Me.btnNewsGroups = New System.Windows.Forms.Button
        Me.pnlSignAndEncrypt = New System.Windows.Forms.Panel
        Me.pic_sign = New System.Windows.Forms.PictureBox
        Me.ToolBar_Creat = New System.Windows.Forms.ToolBar
        Me.tlb_send = New System.Windows.Forms.ToolBarButton
        Me.tlb_sp1 = New System.Windows.Forms.ToolBarButton
        Me.tlb_Cut = New System.Windows.Forms.ToolBarButton
        Me.tlb_Copy = New System.Windows.Forms.ToolBarButton
        Me.tlb_paste = New System.Windows.Forms.ToolBarButton
        Me.tlb_Undo = New System.Windows.Forms.ToolBarButton
        Me.tlb_sp2 = New System.Windows.Forms.ToolBarButton
        Me.tlb_Check = New System.Windows.Forms.ToolBarButton
        Me.tlb_spelling = New System.Windows.Forms.ToolBarButton
        Me.tlb_sp3 = New System.Windows.Forms.ToolBarButton
        Me.tlb_Attach = New System.Windows.Forms.ToolBarButton
        Me.tlb_sp4 = New System.Windows.Forms.ToolBarButton
        Me.tlb_Sign = New System.Windows.Forms.ToolBarButton
        Me.tlb_Offline = New System.Windows.Forms.ToolBarButton
        Me.ImageList_Create_Message = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuiParagraph = New System.Windows.Forms.MenuItem
        Me.ContextMenu_color = New System.Windows.Forms.ContextMenu
        Me.mnuiNormal = New System.Windows.Forms.MenuItem
        Me.mnuiNumberList = New System.Windows.Forms.MenuItem
        Me.mnuiHeading5 = New System.Windows.Forms.MenuItem
        Me.mnuiHeading4 = New System.Windows.Forms.MenuItem
        Me.mnuiAllHearders = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.mnuiHeading3 = New System.Windows.Forms.MenuItem
        Me.mnuiHeading1 = New System.Windows.Forms.MenuItem
        Me.mnuiView = New System.Windows.Forms.MenuItem
        Me.mnuiToolbars = New System.Windows.Forms.MenuItem
        Me.mnuiStandard = New System.Windows.Forms.MenuItem
        Me.mnuiFormating = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.mnuiCustomize = New System.Windows.Forms.MenuItem
        Me.mnuiStatusBar = New System.Windows.Forms.MenuItem
        Me.MenuItem44 = New System.Windows.Forms.MenuItem
        Me.mnuiSourceEdit = New System.Windows.Forms.MenuItem
        Me.mnuiDirctoryList = New System.Windows.Forms.MenuItem
        Me.mnuiPeople = New System.Windows.Forms.MenuItem
        Me.mnuiMessage = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.mnuiFind = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuiRemoveHyperlink = New System.Windows.Forms.MenuItem
        Me.mnuiAddress = New System.Windows.Forms.MenuItem
        Me.mnuiFormatted = New System.Windows.Forms.MenuItem
        Me.MenuItem60 = New System.Windows.Forms.MenuItem
        Me.ContextMenu_Paragraph_style = New System.Windows.Forms.ContextMenu
        Me.mnuiHeading2 = New System.Windows.Forms.MenuItem
        Me.mnuiHeading6 = New System.Windows.Forms.MenuItem
        Me.mnuiMenuList = New System.Windows.Forms.MenuItem
        Me.mnuiDefinitionTerm = New System.Windows.Forms.MenuItem
        Me.mnuiInsert = New System.Windows.Forms.MenuItem
        Me.mnuiSelectAll = New System.Windows.Forms.MenuItem
        Me.mnuiNewsMessage = New System.Windows.Forms.MenuItem
        Me.mnuiSendMessage = New System.Windows.Forms.MenuItem
        Me.mnuiMailMessage = New System.Windows.Forms.MenuItem
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuiNew = New System.Windows.Forms.MenuItem
        Me.mnuiSendLater = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuiSave = New System.Windows.Forms.MenuItem
        Me.mnuiSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuiSaveAttachments = New System.Windows.Forms.MenuItem
        Me.mnuiSaveAsStaionary = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.mnuiMoveToFolder = New System.Windows.Forms.MenuItem
        Me.mnuiCopyToFolder = New System.Windows.Forms.MenuItem
        Me.mnuiDeleteMessage = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.mnuiPrint = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.mnuiProperties = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.mnuiWorkOffline = New System.Windows.Forms.MenuItem
        Me.mnuiClose = New System.Windows.Forms.MenuItem
        Me.outlook_menu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuiEdit = New System.Windows.Forms.MenuItem
        Me.mnuiUndo = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.mnuiCut = New System.Windows.Forms.MenuItem
        Me.mnuiCopy = New System.Windows.Forms.MenuItem
        Me.mnuiPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.MenuItem70 = New System.Windows.Forms.MenuItem
        Me.MenuItem72 = New System.Windows.Forms.MenuItem
        Me.MenuItem74 = New System.Windows.Forms.MenuItem
        Me.MenuItem75 = New System.Windows.Forms.MenuItem
        Me.MenuItem77 = New System.Windows.Forms.MenuItem
        Me.MenuItem78 = New System.Windows.Forms.MenuItem
        Me.MenuItem79 = New System.Windows.Forms.MenuItem
        Me.MenuItem80 = New System.Windows.Forms.MenuItem
        Me.MenuItem81 = New System.Windows.Forms.MenuItem
        Me.MenuItem82 = New System.Windows.Forms.MenuItem
        Me.MenuItem83 = New System.Windows.Forms.MenuItem
        Me.mnuiPreviewSaveBackgroundAs = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuiPreviewSavePictureAs = New System.Windows.Forms.MenuItem
        Me.mnuiPreviewCopy = New System.Windows.Forms.MenuItem
        Me.ContextMenuPreview = New System.Windows.Forms.ContextMenu
        CType(Me.PicInsertImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHyperlink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDrawLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRighttoLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftToRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlignJustify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlignRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlignCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlignleft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIncreaseIdentity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDecreaseIdentity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBullet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_underlin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Italic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_bold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_paragraph_style, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb_Info.SuspendLayout()
        Me.pnl_textEditor.SuspendLayout()
        CType(Me.stbpMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_control.SuspendLayout()
        Me.pnltop.SuspendLayout()
        Me.pnTopof.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlKeyWord.SuspendLayout()
        Me.pnlDistribution.SuspendLayout()
        Me.pnlReplyto.SuspendLayout()
        Me.pnlBcc.SuspendLayout()
        Me.pnlFollowUpTo.SuspendLayout()
        Me.pnlNewsGroup.SuspendLayout()
        Me.pnlSignAndEncrypt.SuspendLayout()
        CType(Me.pic_sign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'mnuiFormat
        Me.mnuiFormat.Index = 4
        Me.mnuiFormat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiStyle, Me.mnuiFont, Me.mnuParagraph, Me.MenuItem73, Me.mnuiIncreaseIndent, Me.mnuiDecreaseIndent, Me.MenuItem76, Me.mnuiBackground, Me.MenuItem98, Me.mnuiEncoding, Me.MenuItem192, Me.mnuiRichTextHtml, Me.mnuiPlainText, Me.MenuItem195, Me.mnuiApplyStationery, Me.MenuItem207, Me.mnuiSendPictureWithMessage})
        resources.ApplyResources(Me.mnuiFormat, "mnuiFormat")
        'mnuiStyle
        Me.mnuiStyle.Index = 0
        Me.mnuiStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem71})
        resources.ApplyResources(Me.mnuiStyle, "mnuiStyle")
        'MenuItem71
        Me.MenuItem71.Index = 0
        resources.ApplyResources(Me.MenuItem71, "MenuItem71")
        'mnuiFont
        Me.mnuiFont.Index = 1
        resources.ApplyResources(Me.mnuiFont, "mnuiFont")
        'mnuParagraph
        Me.mnuParagraph.Index = 2
        resources.ApplyResources(Me.mnuParagraph, "mnuParagraph")
        'MenuItem73
        Me.MenuItem73.Index = 3
        resources.ApplyResources(Me.MenuItem73, "MenuItem73")
        'mnuiIncreaseIndent
        Me.mnuiIncreaseIndent.Index = 4
        resources.ApplyResources(Me.mnuiIncreaseIndent, "mnuiIncreaseIndent")
        'mnuiDecreaseIndent
        Me.mnuiDecreaseIndent.Index = 5
        resources.ApplyResources(Me.mnuiDecreaseIndent, "mnuiDecreaseIndent")
        'MenuItem76
        Me.MenuItem76.Index = 6
        resources.ApplyResources(Me.MenuItem76, "MenuItem76")
        'mnuiBackground
        Me.mnuiBackground.Index = 7
        Me.mnuiBackground.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPicture, Me.mnuiColor, Me.mnuiSound})
        resources.ApplyResources(Me.mnuiBackground, "mnuiBackground")
        'mnuPicture
        Me.mnuPicture.Index = 0
        resources.ApplyResources(Me.mnuPicture, "mnuPicture")
        'mnuiColor
        Me.mnuiColor.Index = 1
        Me.mnuiColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiColorBlack, Me.mnuiColorMaroon, Me.mnuiColorGreen, Me.mnuiColorOlive, Me.mnuiColorNavy, Me.mnuiPurple, Me.mnuiColorTeal, Me.mnuiColorGray, Me.mnuiColorSliver, Me.mnuiColorRed, Me.mnuiColorLime, Me.mnuiColorYellow, Me.mnuiColorBlue, Me.mnuiColorFunchsia, Me.mnuiColorAqua, Me.mnuiColorWhite})
        resources.ApplyResources(Me.mnuiColor, "mnuiColor")
        'mnuiColorBlack
        Me.mnuiColorBlack.Index = 0
        resources.ApplyResources(Me.mnuiColorBlack, "mnuiColorBlack")
        'mnuiColorMaroon
        Me.mnuiColorMaroon.Index = 1
        resources.ApplyResources(Me.mnuiColorMaroon, "mnuiColorMaroon")
        'mnuiColorGreen
        Me.mnuiColorGreen.Index = 2
        resources.ApplyResources(Me.mnuiColorGreen, "mnuiColorGreen")
        'mnuiColorOlive
        Me.mnuiColorOlive.Index = 3
        resources.ApplyResources(Me.mnuiColorOlive, "mnuiColorOlive")
        'mnuiColorNavy
        Me.mnuiColorNavy.Index = 4
        resources.ApplyResources(Me.mnuiColorNavy, "mnuiColorNavy")
        'mnuiPurple
        Me.mnuiPurple.Index = 5
        resources.ApplyResources(Me.mnuiPurple, "mnuiPurple")
        'mnuiColorTeal
        Me.mnuiColorTeal.Index = 6
        resources.ApplyResources(Me.mnuiColorTeal, "mnuiColorTeal")
        'mnuiColorGray
        Me.mnuiColorGray.Index = 7
        resources.ApplyResources(Me.mnuiColorGray, "mnuiColorGray")
        'mnuiColorSliver
        Me.mnuiColorSliver.Index = 8
        resources.ApplyResources(Me.mnuiColorSliver, "mnuiColorSliver")
        'mnuiColorRed
        Me.mnuiColorRed.Index = 9
        resources.ApplyResources(Me.mnuiColorRed, "mnuiColorRed")
        'mnuiColorLime
        Me.mnuiColorLime.Index = 10
        resources.ApplyResources(Me.mnuiColorLime, "mnuiColorLime")
        'mnuiColorYellow
        Me.mnuiColorYellow.Index = 11
        resources.ApplyResources(Me.mnuiColorYellow, "mnuiColorYellow")
        'mnuiColorBlue
        Me.mnuiColorBlue.Index = 12
        resources.ApplyResources(Me.mnuiColorBlue, "mnuiColorBlue")
        'mnuiColorFunchsia
        Me.mnuiColorFunchsia.Index = 13
        resources.ApplyResources(Me.mnuiColorFunchsia, "mnuiColorFunchsia")
        'mnuiColorAqua
        Me.mnuiColorAqua.Index = 14
        resources.ApplyResources(Me.mnuiColorAqua, "mnuiColorAqua")
        'mnuiColorWhite
        Me.mnuiColorWhite.Index = 15
        resources.ApplyResources(Me.mnuiColorWhite, "mnuiColorWhite")
        'mnuiSound
        Me.mnuiSound.Index = 2
        resources.ApplyResources(Me.mnuiSound, "mnuiSound")
        'MenuItem98
        Me.MenuItem98.Index = 8
        resources.ApplyResources(Me.MenuItem98, "MenuItem98")
        'mnuiEncoding
        Me.mnuiEncoding.Index = 9
        Me.mnuiEncoding.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiWesternEuropeanWindows, Me.mnuiArabicWindows, Me.MenuItem2, Me.mnuiLeftToRightDocument, Me.mnuiRightToLeftDocument})
        resources.ApplyResources(Me.mnuiEncoding, "mnuiEncoding")
        'mnuiWesternEuropeanWindows
        Me.mnuiWesternEuropeanWindows.Index = 0
        resources.ApplyResources(Me.mnuiWesternEuropeanWindows, "mnuiWesternEuropeanWindows")
        'mnuiArabicWindows
        Me.mnuiArabicWindows.Index = 1
        resources.ApplyResources(Me.mnuiArabicWindows, "mnuiArabicWindows")
        'MenuItem2
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem7, Me.MenuItem8, Me.MenuItem11, Me.MenuItem12, Me.MenuItem15, Me.MenuItem18, Me.MenuItem19, Me.MenuItem21, Me.MenuItem23, Me.MenuItem25, Me.MenuItem26, Me.MenuItem28, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31, Me.MenuItem32, Me.MenuItem33, Me.MenuItem35, Me.MenuItem38, Me.MenuItem39, Me.MenuItem40, Me.MenuItem42, Me.MenuItem43, Me.MenuItem45, Me.MenuItem46, Me.MenuItem47, Me.MenuItem48, Me.MenuItem49, Me.MenuItem50, Me.MenuItem51, Me.MenuItem52, Me.MenuItem53, Me.MenuItem54, Me.MenuItem55, Me.MenuItem56, Me.MenuItem57, Me.MenuItem58, Me.MenuItem59, Me.MenuItem61, Me.MenuItem62, Me.MenuItem64, Me.MenuItem66, Me.MenuItem67, Me.MenuItem68, Me.MenuItem69})
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        'MenuItem3
        Me.MenuItem3.Index = 0
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        'MenuItem7
        Me.MenuItem7.Index = 1
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        'MenuItem8
        Me.MenuItem8.Index = 2
        resources.ApplyResources(Me.MenuItem8, "MenuItem8")
        'MenuItem11
        Me.MenuItem11.Index = 3
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        'MenuItem12
        Me.MenuItem12.Index = 4
        resources.ApplyResources(Me.MenuItem12, "MenuItem12")
        'MenuItem15
        Me.MenuItem15.Index = 5
        resources.ApplyResources(Me.MenuItem15, "MenuItem15")
        'MenuItem18
        Me.MenuItem18.Index = 6
        resources.ApplyResources(Me.MenuItem18, "MenuItem18")
        'MenuItem19
        Me.MenuItem19.Index = 7
        resources.ApplyResources(Me.MenuItem19, "MenuItem19")
        'MenuItem21
        Me.MenuItem21.Index = 8
        resources.ApplyResources(Me.MenuItem21, "MenuItem21")
        'MenuItem23
        Me.MenuItem23.Index = 9
        resources.ApplyResources(Me.MenuItem23, "MenuItem23")
        'MenuItem25
        Me.MenuItem25.Index = 10
        resources.ApplyResources(Me.MenuItem25, "MenuItem25")
        'MenuItem26
        Me.MenuItem26.Index = 11
        resources.ApplyResources(Me.MenuItem26, "MenuItem26")
        'MenuItem28
        Me.MenuItem28.Index = 12
        resources.ApplyResources(Me.MenuItem28, "MenuItem28")
        'MenuItem29
        Me.MenuItem29.Index = 13
        resources.ApplyResources(Me.MenuItem29, "MenuItem29")
        'MenuItem30
        Me.MenuItem30.Index = 14
        resources.ApplyResources(Me.MenuItem30, "MenuItem30")
        'MenuItem31
        Me.MenuItem31.Index = 15
        resources.ApplyResources(Me.MenuItem31, "MenuItem31")
        'MenuItem32
        Me.MenuItem32.Index = 16
        resources.ApplyResources(Me.MenuItem32, "MenuItem32")
        'MenuItem33
        Me.MenuItem33.Index = 17
        resources.ApplyResources(Me.MenuItem33, "MenuItem33")
        'MenuItem35
        Me.MenuItem35.Index = 18
        resources.ApplyResources(Me.MenuItem35, "MenuItem35")
        'MenuItem38
        Me.MenuItem38.Index = 19
        resources.ApplyResources(Me.MenuItem38, "MenuItem38")
        'MenuItem39
        Me.MenuItem39.Index = 20
        resources.ApplyResources(Me.MenuItem39, "MenuItem39")
        'MenuItem40
        Me.MenuItem40.Index = 21
        resources.ApplyResources(Me.MenuItem40, "MenuItem40")
        'MenuItem42
        Me.MenuItem42.Index = 22
        resources.ApplyResources(Me.MenuItem42, "MenuItem42")
        'MenuItem43
        Me.MenuItem43.Index = 23
        resources.ApplyResources(Me.MenuItem43, "MenuItem43")
        'MenuItem45
        Me.MenuItem45.Index = 24
        resources.ApplyResources(Me.MenuItem45, "MenuItem45")
        'MenuItem46
        Me.MenuItem46.Index = 25
        resources.ApplyResources(Me.MenuItem46, "MenuItem46")
        'MenuItem47
        Me.MenuItem47.Index = 26
        resources.ApplyResources(Me.MenuItem47, "MenuItem47")
        'MenuItem48
        Me.MenuItem48.Index = 27
        resources.ApplyResources(Me.MenuItem48, "MenuItem48")
        'MenuItem49
        Me.MenuItem49.Index = 28
        resources.ApplyResources(Me.MenuItem49, "MenuItem49")
        'MenuItem50
        Me.MenuItem50.Index = 29
        resources.ApplyResources(Me.MenuItem50, "MenuItem50")
        'MenuItem51
        Me.MenuItem51.Index = 30
        resources.ApplyResources(Me.MenuItem51, "MenuItem51")
        'MenuItem52
        Me.MenuItem52.Index = 31
        resources.ApplyResources(Me.MenuItem52, "MenuItem52")
        'MenuItem53
        Me.MenuItem53.Index = 32
        resources.ApplyResources(Me.MenuItem53, "MenuItem53")
        'MenuItem54
        Me.MenuItem54.Index = 33
        resources.ApplyResources(Me.MenuItem54, "MenuItem54")
        'MenuItem55
        Me.MenuItem55.Index = 34
        resources.ApplyResources(Me.MenuItem55, "MenuItem55")
        'MenuItem56
        Me.MenuItem56.Index = 35
        resources.ApplyResources(Me.MenuItem56, "MenuItem56")
        'MenuItem57
        Me.MenuItem57.Index = 36
        resources.ApplyResources(Me.MenuItem57, "MenuItem57")
        'MenuItem58
        Me.MenuItem58.Index = 37
        resources.ApplyResources(Me.MenuItem58, "MenuItem58")
        'MenuItem59
        Me.MenuItem59.Index = 38
        resources.ApplyResources(Me.MenuItem59, "MenuItem59")
        'MenuItem61
        Me.MenuItem61.Index = 39
        resources.ApplyResources(Me.MenuItem61, "MenuItem61")
        'MenuItem62
        Me.MenuItem62.Index = 40
        resources.ApplyResources(Me.MenuItem62, "MenuItem62")
        'MenuItem64
        Me.MenuItem64.Index = 41
        resources.ApplyResources(Me.MenuItem64, "MenuItem64")
        'MenuItem66
        Me.MenuItem66.Index = 42
        resources.ApplyResources(Me.MenuItem66, "MenuItem66")
        'MenuItem67
        Me.MenuItem67.Index = 43
        resources.ApplyResources(Me.MenuItem67, "MenuItem67")
        'MenuItem68
        Me.MenuItem68.Index = 44
        resources.ApplyResources(Me.MenuItem68, "MenuItem68")
        'MenuItem69
        Me.MenuItem69.Index = 45
        resources.ApplyResources(Me.MenuItem69, "MenuItem69")
        'mnuiLeftToRightDocument
        Me.mnuiLeftToRightDocument.Index = 3
        resources.ApplyResources(Me.mnuiLeftToRightDocument, "mnuiLeftToRightDocument")
        'mnuiRightToLeftDocument
        Me.mnuiRightToLeftDocument.Index = 4
        resources.ApplyResources(Me.mnuiRightToLeftDocument, "mnuiRightToLeftDocument")
        'MenuItem192
        Me.MenuItem192.Index = 10
        resources.ApplyResources(Me.MenuItem192, "MenuItem192")
        'mnuiRichTextHtml
        Me.mnuiRichTextHtml.Checked = True
        Me.mnuiRichTextHtml.Index = 11
        Me.mnuiRichTextHtml.RadioCheck = True
        resources.ApplyResources(Me.mnuiRichTextHtml, "mnuiRichTextHtml")
        'mnuiPlainText
        Me.mnuiPlainText.Index = 12
        Me.mnuiPlainText.RadioCheck = True
        resources.ApplyResources(Me.mnuiPlainText, "mnuiPlainText")
        'MenuItem195
        Me.MenuItem195.Index = 13
        resources.ApplyResources(Me.MenuItem195, "MenuItem195")
        'mnuiApplyStationery
        Me.mnuiApplyStationery.Index = 14
        Me.mnuiApplyStationery.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiClearDay, Me.mnuiNature, Me.mnuiMaiza, Me.mnuiSunFlower, Me.mnuiCitrusPunch, Me.mnuiBlank, Me.mnuiLeaves, Me.MenuItem204, Me.mnuiMoreStationary, Me.mnuiStationary})
        resources.ApplyResources(Me.mnuiApplyStationery, "mnuiApplyStationery")
        'mnuiClearDay
        Me.mnuiClearDay.Index = 0
        resources.ApplyResources(Me.mnuiClearDay, "mnuiClearDay")
        'mnuiNature
        Me.mnuiNature.Index = 1
        resources.ApplyResources(Me.mnuiNature, "mnuiNature")
        'mnuiMaiza
        Me.mnuiMaiza.Index = 2
        resources.ApplyResources(Me.mnuiMaiza, "mnuiMaiza")
        'mnuiSunFlower
        Me.mnuiSunFlower.Index = 3
        resources.ApplyResources(Me.mnuiSunFlower, "mnuiSunFlower")
        'mnuiCitrusPunch
        Me.mnuiCitrusPunch.Index = 4
        resources.ApplyResources(Me.mnuiCitrusPunch, "mnuiCitrusPunch")
        'mnuiBlank
        Me.mnuiBlank.Index = 5
        resources.ApplyResources(Me.mnuiBlank, "mnuiBlank")
        'mnuiLeaves
        Me.mnuiLeaves.Index = 6
        resources.ApplyResources(Me.mnuiLeaves, "mnuiLeaves")
        'MenuItem204
        Me.MenuItem204.Index = 7
        resources.ApplyResources(Me.MenuItem204, "MenuItem204")
        'mnuiMoreStationary
        Me.mnuiMoreStationary.Index = 8
        resources.ApplyResources(Me.mnuiMoreStationary, "mnuiMoreStationary")
        'mnuiStationary
        Me.mnuiStationary.Index = 9
        resources.ApplyResources(Me.mnuiStationary, "mnuiStationary")
        'MenuItem207
        Me.MenuItem207.Index = 15
        resources.ApplyResources(Me.MenuItem207, "MenuItem207")
        'mnuiSendPictureWithMessage
        Me.mnuiSendPictureWithMessage.Index = 16
        resources.ApplyResources(Me.mnuiSendPictureWithMessage, "mnuiSendPictureWithMessage")
        'mnuiHyperlink
        Me.mnuiHyperlink.Index = 8
        resources.ApplyResources(Me.mnuiHyperlink, "mnuiHyperlink")
        'MenuItem65
        Me.MenuItem65.Index = 7
        resources.ApplyResources(Me.MenuItem65, "MenuItem65")
        'mnuHelp
        Me.mnuHelp.Index = 7
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem104, Me.MenuItem105, Me.MenuItem106, Me.MenuItem107, Me.MenuItem119})
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        'MenuItem104
        Me.MenuItem104.Index = 0
        resources.ApplyResources(Me.MenuItem104, "MenuItem104")
        'MenuItem105
        Me.MenuItem105.Index = 1
        resources.ApplyResources(Me.MenuItem105, "MenuItem105")
        'MenuItem106
        Me.MenuItem106.Index = 2
        resources.ApplyResources(Me.MenuItem106, "MenuItem106")
        'MenuItem107
        Me.MenuItem107.Index = 3
        Me.MenuItem107.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem108, Me.MenuItem109, Me.MenuItem110, Me.MenuItem111, Me.MenuItem112, Me.MenuItem113, Me.MenuItem114, Me.MenuItem115, Me.MenuItem116, Me.MenuItem117, Me.MenuItem118})
        resources.ApplyResources(Me.MenuItem107, "MenuItem107")
        'MenuItem108
        Me.MenuItem108.Index = 0
        resources.ApplyResources(Me.MenuItem108, "MenuItem108")
        'MenuItem109
        Me.MenuItem109.Index = 1
        resources.ApplyResources(Me.MenuItem109, "MenuItem109")
        'MenuItem110
        Me.MenuItem110.Index = 2
        resources.ApplyResources(Me.MenuItem110, "MenuItem110")
        'MenuItem111
        Me.MenuItem111.Index = 3
        resources.ApplyResources(Me.MenuItem111, "MenuItem111")
        'MenuItem112
        Me.MenuItem112.Index = 4
        resources.ApplyResources(Me.MenuItem112, "MenuItem112")
        'MenuItem113
        Me.MenuItem113.Index = 5
        resources.ApplyResources(Me.MenuItem113, "MenuItem113")
        'MenuItem114
        Me.MenuItem114.Index = 6
        resources.ApplyResources(Me.MenuItem114, "MenuItem114")
        'MenuItem115
        Me.MenuItem115.Index = 7
        resources.ApplyResources(Me.MenuItem115, "MenuItem115")
        'MenuItem116
        Me.MenuItem116.Index = 8
        resources.ApplyResources(Me.MenuItem116, "MenuItem116")
        'MenuItem117
        Me.MenuItem117.Index = 9
        resources.ApplyResources(Me.MenuItem117, "MenuItem117")
        'MenuItem118
        Me.MenuItem118.Index = 10
        resources.ApplyResources(Me.MenuItem118, "MenuItem118")
        'MenuItem119
        Me.MenuItem119.Index = 4
        resources.ApplyResources(Me.MenuItem119, "MenuItem119")
        'mnuiHorizontalLine
        Me.mnuiHorizontalLine.Index = 3
        resources.ApplyResources(Me.mnuiHorizontalLine, "mnuiHorizontalLine")
        'MenuItem63
        Me.MenuItem63.Index = 4
        resources.ApplyResources(Me.MenuItem63, "MenuItem63")
        'mnuiPicture
        Me.mnuiPicture.Index = 2
        resources.ApplyResources(Me.mnuiPicture, "mnuiPicture")
        'mnuiMybusinessCard
        Me.mnuiMybusinessCard.Index = 5
        resources.ApplyResources(Me.mnuiMybusinessCard, "mnuiMybusinessCard")
        'mnuiSignature
        Me.mnuiSignature.Index = 6
        resources.ApplyResources(Me.mnuiSignature, "mnuiSignature")
        'mnuiTextFromFile
        Me.mnuiTextFromFile.Index = 1
        resources.ApplyResources(Me.mnuiTextFromFile, "mnuiTextFromFile")
        'ContextMenu_Priority
        Me.ContextMenu_Priority.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiHighPriority, Me.mnuiNormalPriority, Me.mnuiLowPriority})
        'mnuiHighPriority
        Me.mnuiHighPriority.Index = 0
        resources.ApplyResources(Me.mnuiHighPriority, "mnuiHighPriority")
        'mnuiNormalPriority
        Me.mnuiNormalPriority.Checked = True
        Me.mnuiNormalPriority.Index = 1
        resources.ApplyResources(Me.mnuiNormalPriority, "mnuiNormalPriority")
        'mnuiLowPriority
        Me.mnuiLowPriority.Index = 2
        resources.ApplyResources(Me.mnuiLowPriority, "mnuiLowPriority")
        'MenuItem14
        Me.MenuItem14.Index = 4
        resources.ApplyResources(Me.MenuItem14, "MenuItem14")
        'mnuiSourcePaste
        Me.mnuiSourcePaste.Index = 2
        resources.ApplyResources(Me.mnuiSourcePaste, "mnuiSourcePaste")
        'ContextMenuSource
        Me.ContextMenuSource.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiSourceCut, Me.mnuiSourceCopy, Me.mnuiSourcePaste, Me.MenuItem5, Me.mnuiSourceSelectAll})
        'mnuiSourceCut
        Me.mnuiSourceCut.Index = 0
        resources.ApplyResources(Me.mnuiSourceCut, "mnuiSourceCut")
        'mnuiSourceCopy
        Me.mnuiSourceCopy.Index = 1
        resources.ApplyResources(Me.mnuiSourceCopy, "mnuiSourceCopy")
        'MenuItem5
        Me.MenuItem5.Index = 3
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        'mnuiSourceSelectAll
        Me.mnuiSourceSelectAll.Index = 4
        resources.ApplyResources(Me.mnuiSourceSelectAll, "mnuiSourceSelectAll")
        'mnuiPreviewSelectALl
        Me.mnuiPreviewSelectALl.Index = 5
        resources.ApplyResources(Me.mnuiPreviewSelectALl, "mnuiPreviewSelectALl")
        'mnuiFileAttachment
        Me.mnuiFileAttachment.Index = 0
        resources.ApplyResources(Me.mnuiFileAttachment, "mnuiFileAttachment")
        'mnuItemMessage
        Me.mnuItemMessage.Index = 6
        Me.mnuItemMessage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem84, Me.MenuItem85, Me.MenuItem99, Me.MenuItem100})
        resources.ApplyResources(Me.mnuItemMessage, "mnuItemMessage")
        'MenuItem84
        Me.MenuItem84.Index = 0
        resources.ApplyResources(Me.MenuItem84, "MenuItem84")
        'MenuItem85
        Me.MenuItem85.Index = 1
        Me.MenuItem85.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem86, Me.MenuItem87, Me.MenuItem88, Me.MenuItem89, Me.MenuItem90, Me.MenuItem91, Me.MenuItem92, Me.MenuItem93, Me.MenuItem94, Me.MenuItem95, Me.MenuItem96, Me.MenuItem97})
        resources.ApplyResources(Me.MenuItem85, "MenuItem85")
        'MenuItem86
        Me.MenuItem86.Index = 0
        resources.ApplyResources(Me.MenuItem86, "MenuItem86")
        'MenuItem87
        Me.MenuItem87.Index = 1
        resources.ApplyResources(Me.MenuItem87, "MenuItem87")
        'MenuItem88
        Me.MenuItem88.Index = 2
        resources.ApplyResources(Me.MenuItem88, "MenuItem88")
        'MenuItem89
        Me.MenuItem89.Index = 3
        resources.ApplyResources(Me.MenuItem89, "MenuItem89")
        'MenuItem90
        Me.MenuItem90.Index = 4
        resources.ApplyResources(Me.MenuItem90, "MenuItem90")
        'MenuItem91
        Me.MenuItem91.Index = 5
        resources.ApplyResources(Me.MenuItem91, "MenuItem91")
        'MenuItem92
        Me.MenuItem92.Index = 6
        resources.ApplyResources(Me.MenuItem92, "MenuItem92")
        'MenuItem93
        Me.MenuItem93.Index = 7
        resources.ApplyResources(Me.MenuItem93, "MenuItem93")
        'MenuItem94
        Me.MenuItem94.Index = 8
        resources.ApplyResources(Me.MenuItem94, "MenuItem94")
        'MenuItem95
        Me.MenuItem95.Index = 9
        resources.ApplyResources(Me.MenuItem95, "MenuItem95")
        'MenuItem96
        Me.MenuItem96.Index = 10
        resources.ApplyResources(Me.MenuItem96, "MenuItem96")
        'MenuItem97
        Me.MenuItem97.Index = 11
        resources.ApplyResources(Me.MenuItem97, "MenuItem97")
        'MenuItem99
        Me.MenuItem99.Index = 2
        resources.ApplyResources(Me.MenuItem99, "MenuItem99")
        'MenuItem100
        Me.MenuItem100.Index = 3
        Me.MenuItem100.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem101, Me.MenuItem102, Me.MenuItem103})
        resources.ApplyResources(Me.MenuItem100, "MenuItem100")
        'MenuItem101
        Me.MenuItem101.Index = 0
        Me.MenuItem101.RadioCheck = True
        resources.ApplyResources(Me.MenuItem101, "MenuItem101")
        'MenuItem102
        Me.MenuItem102.Checked = True
        Me.MenuItem102.Index = 1
        Me.MenuItem102.RadioCheck = True
        resources.ApplyResources(Me.MenuItem102, "MenuItem102")
        'MenuItem103
        Me.MenuItem103.Index = 2
        Me.MenuItem103.RadioCheck = True
        resources.ApplyResources(Me.MenuItem103, "MenuItem103")
        'mnuiDefinition
        Me.mnuiDefinition.Index = 14
        Me.mnuiDefinition.RadioCheck = True
        resources.ApplyResources(Me.mnuiDefinition, "mnuiDefinition")
        'mnuibulltedlist
        Me.mnuibulltedlist.Index = 10
        Me.mnuibulltedlist.RadioCheck = True
        resources.ApplyResources(Me.mnuibulltedlist, "mnuibulltedlist")
        'txtReplyto
        resources.ApplyResources(Me.txtReplyto, "txtReplyto")
        Me.txtReplyto.Name = "txtReplyto"
        Me.ToolTip1.SetToolTip(Me.txtReplyto, resources.GetString("txtReplyto.ToolTip"))
        'txtCc
        resources.ApplyResources(Me.txtCc, "txtCc")
        Me.txtCc.Name = "txtCc"
        Me.ToolTip1.SetToolTip(Me.txtCc, resources.GetString("txtCc.ToolTip"))
        'txtFollowup
        resources.ApplyResources(Me.txtFollowup, "txtFollowup")
        Me.txtFollowup.Name = "txtFollowup"
        Me.ToolTip1.SetToolTip(Me.txtFollowup, resources.GetString("txtFollowup.ToolTip"))
        'txtNewsGroup
        resources.ApplyResources(Me.txtNewsGroup, "txtNewsGroup")
        Me.txtNewsGroup.Name = "txtNewsGroup"
        Me.ToolTip1.SetToolTip(Me.txtNewsGroup, resources.GetString("txtNewsGroup.ToolTip"))
        'PicInsertImage
        resources.ApplyResources(Me.PicInsertImage, "PicInsertImage")
        Me.PicInsertImage.Name = "PicInsertImage"
        Me.PicInsertImage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicInsertImage, resources.GetString("PicInsertImage.ToolTip"))
        'PicHyperlink
        resources.ApplyResources(Me.PicHyperlink, "PicHyperlink")
        Me.PicHyperlink.Name = "PicHyperlink"
        Me.PicHyperlink.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicHyperlink, resources.GetString("PicHyperlink.ToolTip"))
        'picDrawLine
        resources.ApplyResources(Me.picDrawLine, "picDrawLine")
        Me.picDrawLine.Name = "picDrawLine"
        Me.picDrawLine.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDrawLine, resources.GetString("picDrawLine.ToolTip"))
        'picRighttoLeft
        resources.ApplyResources(Me.picRighttoLeft, "picRighttoLeft")
        Me.picRighttoLeft.Name = "picRighttoLeft"
        Me.picRighttoLeft.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRighttoLeft, resources.GetString("picRighttoLeft.ToolTip"))
        'picLeftToRight
        resources.ApplyResources(Me.picLeftToRight, "picLeftToRight")
        Me.picLeftToRight.Name = "picLeftToRight"
        Me.picLeftToRight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLeftToRight, resources.GetString("picLeftToRight.ToolTip"))
        'picAlignJustify
        Me.picAlignJustify.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picAlignJustify, "picAlignJustify")
        Me.picAlignJustify.Name = "picAlignJustify"
        Me.picAlignJustify.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAlignJustify, resources.GetString("picAlignJustify.ToolTip"))
        'picAlignRight
        resources.ApplyResources(Me.picAlignRight, "picAlignRight")
        Me.picAlignRight.Name = "picAlignRight"
        Me.picAlignRight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAlignRight, resources.GetString("picAlignRight.ToolTip"))
        'picAlignCenter
        resources.ApplyResources(Me.picAlignCenter, "picAlignCenter")
        Me.picAlignCenter.Name = "picAlignCenter"
        Me.picAlignCenter.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAlignCenter, resources.GetString("picAlignCenter.ToolTip"))
        'picAlignleft
        resources.ApplyResources(Me.picAlignleft, "picAlignleft")
        Me.picAlignleft.Name = "picAlignleft"
        Me.picAlignleft.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAlignleft, resources.GetString("picAlignleft.ToolTip"))
        'picIncreaseIdentity
        resources.ApplyResources(Me.picIncreaseIdentity, "picIncreaseIdentity")
        Me.picIncreaseIdentity.Name = "picIncreaseIdentity"
        Me.picIncreaseIdentity.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picIncreaseIdentity, resources.GetString("picIncreaseIdentity.ToolTip"))
        'picDecreaseIdentity
        resources.ApplyResources(Me.picDecreaseIdentity, "picDecreaseIdentity")
        Me.picDecreaseIdentity.Name = "picDecreaseIdentity"
        Me.picDecreaseIdentity.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDecreaseIdentity, resources.GetString("picDecreaseIdentity.ToolTip"))
        'picBullet
        resources.ApplyResources(Me.picBullet, "picBullet")
        Me.picBullet.Name = "picBullet"
        Me.picBullet.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBullet, resources.GetString("picBullet.ToolTip"))
        'picNumbers
        resources.ApplyResources(Me.picNumbers, "picNumbers")
        Me.picNumbers.Name = "picNumbers"
        Me.picNumbers.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNumbers, resources.GetString("picNumbers.ToolTip"))
        'Pic_color
        resources.ApplyResources(Me.Pic_color, "Pic_color")
        Me.Pic_color.Name = "Pic_color"
        Me.Pic_color.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_color, resources.GetString("Pic_color.ToolTip"))
        'Pic_underlin
        resources.ApplyResources(Me.Pic_underlin, "Pic_underlin")
        Me.Pic_underlin.Name = "Pic_underlin"
        Me.Pic_underlin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_underlin, resources.GetString("Pic_underlin.ToolTip"))
        'Pic_Italic
        resources.ApplyResources(Me.Pic_Italic, "Pic_Italic")
        Me.Pic_Italic.Name = "Pic_Italic"
        Me.Pic_Italic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_Italic, resources.GetString("Pic_Italic.ToolTip"))
        'Pic_bold
        resources.ApplyResources(Me.Pic_bold, "Pic_bold")
        Me.Pic_bold.Name = "Pic_bold"
        Me.Pic_bold.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_bold, resources.GetString("Pic_bold.ToolTip"))
        'pic_paragraph_style
        resources.ApplyResources(Me.pic_paragraph_style, "pic_paragraph_style")
        Me.pic_paragraph_style.Name = "pic_paragraph_style"
        Me.pic_paragraph_style.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic_paragraph_style, resources.GetString("pic_paragraph_style.ToolTip"))
        'ddlFontSize
        resources.ApplyResources(Me.ddlFontSize, "ddlFontSize")
        Me.ddlFontSize.Items.AddRange(New Object() {resources.GetString("ddlFontSize.Items"), resources.GetString("ddlFontSize.Items1"), resources.GetString("ddlFontSize.Items2"), resources.GetString("ddlFontSize.Items3"), resources.GetString("ddlFontSize.Items4"), resources.GetString("ddlFontSize.Items5"), resources.GetString("ddlFontSize.Items6")})
        Me.ddlFontSize.Name = "ddlFontSize"
        Me.ToolTip1.SetToolTip(Me.ddlFontSize, resources.GetString("ddlFontSize.ToolTip"))
        'btnCancle
        Me.btnCancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancle, "btnCancle")
        Me.btnCancle.Name = "btnCancle"
        'grb_Info
        Me.grb_Info.BackColor = System.Drawing.SystemColors.Control
        Me.grb_Info.Controls.Add(Me.pnl_textEditor)
        Me.grb_Info.Controls.Add(Me.pnltop)
        resources.ApplyResources(Me.grb_Info, "grb_Info")
        Me.grb_Info.Name = "grb_Info"
        Me.grb_Info.TabStop = False
        'pnl_textEditor
        Me.pnl_textEditor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_textEditor.Controls.Add(Me.tlbSourceEdit)
        Me.pnl_textEditor.Controls.Add(Me.stsbarCreateMessage)
        Me.pnl_textEditor.Controls.Add(Me.Pnl_control)
        Me.pnl_textEditor.Controls.Add(Me.rtxMessageEditor)
        resources.ApplyResources(Me.pnl_textEditor, "pnl_textEditor")
        Me.pnl_textEditor.Name = "pnl_textEditor"
        'tlbSourceEdit
        Me.tlbSourceEdit.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbEdit, Me.tlbSource, Me.tlbPreview})
        resources.ApplyResources(Me.tlbSourceEdit, "tlbSourceEdit")
        Me.tlbSourceEdit.Name = "tlbSourceEdit"
        'tlbEdit
        Me.tlbEdit.Name = "tlbEdit"
        Me.tlbEdit.Pushed = True
        resources.ApplyResources(Me.tlbEdit, "tlbEdit")
        'tlbSource
        Me.tlbSource.Name = "tlbSource"
        resources.ApplyResources(Me.tlbSource, "tlbSource")
        'tlbPreview
        Me.tlbPreview.Name = "tlbPreview"
        resources.ApplyResources(Me.tlbPreview, "tlbPreview")
        'stsbarCreateMessage
        resources.ApplyResources(Me.stsbarCreateMessage, "stsbarCreateMessage")
        Me.stsbarCreateMessage.Name = "stsbarCreateMessage"
        Me.stsbarCreateMessage.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stbpMessage})
        Me.stsbarCreateMessage.ShowPanels = True
        'stbpMessage
        resources.ApplyResources(Me.stbpMessage, "stbpMessage")
        'Pnl_control
        Me.Pnl_control.Controls.Add(Me.picDrawLine)
        Me.Pnl_control.Controls.Add(Me.picRighttoLeft)
        Me.Pnl_control.Controls.Add(Me.picLeftToRight)
        Me.Pnl_control.Controls.Add(Me.picAlignJustify)
        Me.Pnl_control.Controls.Add(Me.picAlignRight)
        Me.Pnl_control.Controls.Add(Me.picAlignCenter)
        Me.Pnl_control.Controls.Add(Me.picAlignleft)
        Me.Pnl_control.Controls.Add(Me.picIncreaseIdentity)
        Me.Pnl_control.Controls.Add(Me.picDecreaseIdentity)
        Me.Pnl_control.Controls.Add(Me.picBullet)
        Me.Pnl_control.Controls.Add(Me.picNumbers)
        Me.Pnl_control.Controls.Add(Me.Pic_color)
        Me.Pnl_control.Controls.Add(Me.Pic_underlin)
        Me.Pnl_control.Controls.Add(Me.Pic_Italic)
        Me.Pnl_control.Controls.Add(Me.Pic_bold)
        Me.Pnl_control.Controls.Add(Me.pic_paragraph_style)
        Me.Pnl_control.Controls.Add(Me.ddlFontSize)
        Me.Pnl_control.Controls.Add(Me.PicInsertImage)
        Me.Pnl_control.Controls.Add(Me.PicHyperlink)
        Me.Pnl_control.Controls.Add(Me.ddlFonts)
        resources.ApplyResources(Me.Pnl_control, "Pnl_control")
        Me.Pnl_control.Name = "Pnl_control"
        'ddlFonts
        resources.ApplyResources(Me.ddlFonts, "ddlFonts")
        Me.ddlFonts.Name = "ddlFonts"
        'rtxMessageEditor
        resources.ApplyResources(Me.rtxMessageEditor, "rtxMessageEditor")
        Me.rtxMessageEditor.ContextMenu = Me.ContextMenuEdit
        Me.rtxMessageEditor.HideSelection = False
        Me.rtxMessageEditor.Name = "rtxMessageEditor"
        'ContextMenuEdit
        Me.ContextMenuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiEditCut, Me.mnuiEditCopy, Me.mnuiEditPaste, Me.MenuItem4, Me.mnuiEditSelectAll, Me.MenuItem6, Me.mnuiEditFont, Me.mnuiEditPargraph, Me.MenuItem9, Me.mnuiEditIncreaseIndent, Me.mnuiEditDreaseIndent, Me.MenuItem13, Me.mnuiEditProperties})
        'mnuiEditCut
        Me.mnuiEditCut.Index = 0
        resources.ApplyResources(Me.mnuiEditCut, "mnuiEditCut")
        'mnuiEditCopy
        Me.mnuiEditCopy.Index = 1
        resources.ApplyResources(Me.mnuiEditCopy, "mnuiEditCopy")
        'mnuiEditPaste
        Me.mnuiEditPaste.Index = 2
        resources.ApplyResources(Me.mnuiEditPaste, "mnuiEditPaste")
        'MenuItem4
        Me.MenuItem4.Index = 3
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        'mnuiEditSelectAll
        Me.mnuiEditSelectAll.Index = 4
        resources.ApplyResources(Me.mnuiEditSelectAll, "mnuiEditSelectAll")
        'MenuItem6
        Me.MenuItem6.Index = 5
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        'mnuiEditFont
        Me.mnuiEditFont.Index = 6
        resources.ApplyResources(Me.mnuiEditFont, "mnuiEditFont")
        'mnuiEditPargraph
        Me.mnuiEditPargraph.Index = 7
        resources.ApplyResources(Me.mnuiEditPargraph, "mnuiEditPargraph")
        'MenuItem9
        Me.MenuItem9.Index = 8
        resources.ApplyResources(Me.MenuItem9, "MenuItem9")
        'mnuiEditIncreaseIndent
        Me.mnuiEditIncreaseIndent.Index = 9
        resources.ApplyResources(Me.mnuiEditIncreaseIndent, "mnuiEditIncreaseIndent")
        'mnuiEditDreaseIndent
        Me.mnuiEditDreaseIndent.Index = 10
        resources.ApplyResources(Me.mnuiEditDreaseIndent, "mnuiEditDreaseIndent")
        'MenuItem13
        Me.MenuItem13.Index = 11
        resources.ApplyResources(Me.MenuItem13, "MenuItem13")
        'mnuiEditProperties
        Me.mnuiEditProperties.Index = 12
        resources.ApplyResources(Me.mnuiEditProperties, "mnuiEditProperties")
        'pnltop
        Me.pnltop.BackColor = System.Drawing.SystemColors.Control
        Me.pnltop.Controls.Add(Me.pnTopof)
        resources.ApplyResources(Me.pnltop, "pnltop")
        Me.pnltop.Name = "pnltop"
        'pnTopof
        Me.pnTopof.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.pnTopof, "pnTopof")
        Me.pnTopof.Name = "pnTopof"
        'Panel1
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.pnlSignAndEncrypt)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        'Panel2
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.pnlKeyWord)
        Me.Panel2.Controls.Add(Me.pnlDistribution)
        Me.Panel2.Controls.Add(Me.pnlReplyto)
        Me.Panel2.Controls.Add(Me.pnlBcc)
        Me.Panel2.Controls.Add(Me.pnlFollowUpTo)
        Me.Panel2.Controls.Add(Me.pnlNewsGroup)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        'Panel3
        Me.Panel3.Controls.Add(Me.txtSubject)
        Me.Panel3.Controls.Add(Me.lblSubject)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        'txtSubject
        resources.ApplyResources(Me.txtSubject, "txtSubject")
        Me.txtSubject.Name = "txtSubject"
        'lblSubject
        resources.ApplyResources(Me.lblSubject, "lblSubject")
        Me.lblSubject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSubject.Name = "lblSubject"
        'pnlKeyWord
        Me.pnlKeyWord.Controls.Add(Me.txtKeyWord)
        Me.pnlKeyWord.Controls.Add(Me.lblKeyWord)
        resources.ApplyResources(Me.pnlKeyWord, "pnlKeyWord")
        Me.pnlKeyWord.Name = "pnlKeyWord"
        'txtKeyWord
        resources.ApplyResources(Me.txtKeyWord, "txtKeyWord")
        Me.txtKeyWord.Name = "txtKeyWord"
        'lblKeyWord
        resources.ApplyResources(Me.lblKeyWord, "lblKeyWord")
        Me.lblKeyWord.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKeyWord.Name = "lblKeyWord"
        'pnlDistribution
        Me.pnlDistribution.Controls.Add(Me.txtdistributoin)
        Me.pnlDistribution.Controls.Add(Me.lblDistribution)
        resources.ApplyResources(Me.pnlDistribution, "pnlDistribution")
        Me.pnlDistribution.Name = "pnlDistribution"
        'txtdistributoin
        resources.ApplyResources(Me.txtdistributoin, "txtdistributoin")
        Me.txtdistributoin.Name = "txtdistributoin"
        'lblDistribution
        resources.ApplyResources(Me.lblDistribution, "lblDistribution")
        Me.lblDistribution.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDistribution.Name = "lblDistribution"
        'pnlReplyto
        Me.pnlReplyto.Controls.Add(Me.txtReplyto)
        Me.pnlReplyto.Controls.Add(Me.btnReplyto)
        resources.ApplyResources(Me.pnlReplyto, "pnlReplyto")
        Me.pnlReplyto.Name = "pnlReplyto"
        'btnReplyto
        resources.ApplyResources(Me.btnReplyto, "btnReplyto")
        Me.btnReplyto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReplyto.Name = "btnReplyto"
        'pnlBcc
        Me.pnlBcc.Controls.Add(Me.txtCc)
        Me.pnlBcc.Controls.Add(Me.btnCc)
        resources.ApplyResources(Me.pnlBcc, "pnlBcc")
        Me.pnlBcc.Name = "pnlBcc"
        'btnCc
        resources.ApplyResources(Me.btnCc, "btnCc")
        Me.btnCc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCc.Name = "btnCc"
        'pnlFollowUpTo
        Me.pnlFollowUpTo.Controls.Add(Me.txtFollowup)
        Me.pnlFollowUpTo.Controls.Add(Me.btnFollowupTo)
        resources.ApplyResources(Me.pnlFollowUpTo, "pnlFollowUpTo")
        Me.pnlFollowUpTo.Name = "pnlFollowUpTo"
        'btnFollowupTo
        resources.ApplyResources(Me.btnFollowupTo, "btnFollowupTo")
        Me.btnFollowupTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFollowupTo.Name = "btnFollowupTo"
        'pnlNewsGroup
        Me.pnlNewsGroup.Controls.Add(Me.txtNewsGroup)
        Me.pnlNewsGroup.Controls.Add(Me.btnNewsGroups)
        resources.ApplyResources(Me.pnlNewsGroup, "pnlNewsGroup")
        Me.pnlNewsGroup.Name = "pnlNewsGroup"
        'btnNewsGroups
        resources.ApplyResources(Me.btnNewsGroups, "btnNewsGroups")
        Me.btnNewsGroups.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNewsGroups.Name = "btnNewsGroups"
        'pnlSignAndEncrypt
        Me.pnlSignAndEncrypt.Controls.Add(Me.pic_sign)
        resources.ApplyResources(Me.pnlSignAndEncrypt, "pnlSignAndEncrypt")
        Me.pnlSignAndEncrypt.Name = "pnlSignAndEncrypt"
        'pic_sign
        resources.ApplyResources(Me.pic_sign, "pic_sign")
        Me.pic_sign.Name = "pic_sign"
        Me.pic_sign.TabStop = False
        'ToolBar_Creat
        Me.ToolBar_Creat.AllowDrop = True
        resources.ApplyResources(Me.ToolBar_Creat, "ToolBar_Creat")
        Me.ToolBar_Creat.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_send, Me.tlb_sp1, Me.tlb_Cut, Me.tlb_Copy, Me.tlb_paste, Me.tlb_Undo, Me.tlb_sp2, Me.tlb_Check, Me.tlb_spelling, Me.tlb_sp3, Me.tlb_Attach, Me.tlb_sp4, Me.tlb_Sign, Me.tlb_Offline})
        Me.ToolBar_Creat.ImageList = Me.ImageList_Create_Message
        Me.ToolBar_Creat.Name = "ToolBar_Creat"
        'tlb_send
        resources.ApplyResources(Me.tlb_send, "tlb_send")
        Me.tlb_send.Name = "tlb_send"
        'tlb_sp1
        Me.tlb_sp1.Name = "tlb_sp1"
        Me.tlb_sp1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'tlb_Cut
        resources.ApplyResources(Me.tlb_Cut, "tlb_Cut")
        Me.tlb_Cut.Name = "tlb_Cut"
        'tlb_Copy
        resources.ApplyResources(Me.tlb_Copy, "tlb_Copy")
        Me.tlb_Copy.Name = "tlb_Copy"
        'tlb_paste
        resources.ApplyResources(Me.tlb_paste, "tlb_paste")
        Me.tlb_paste.Name = "tlb_paste"
        'tlb_Undo
        resources.ApplyResources(Me.tlb_Undo, "tlb_Undo")
        Me.tlb_Undo.Name = "tlb_Undo"
        'tlb_sp2
        Me.tlb_sp2.Name = "tlb_sp2"
        Me.tlb_sp2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'tlb_Check
        resources.ApplyResources(Me.tlb_Check, "tlb_Check")
        Me.tlb_Check.Name = "tlb_Check"
        'tlb_spelling
        resources.ApplyResources(Me.tlb_spelling, "tlb_spelling")
        Me.tlb_spelling.Name = "tlb_spelling"
        'tlb_sp3
        Me.tlb_sp3.Name = "tlb_sp3"
        Me.tlb_sp3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'tlb_Attach
        resources.ApplyResources(Me.tlb_Attach, "tlb_Attach")
        Me.tlb_Attach.Name = "tlb_Attach"
        'tlb_sp4
        Me.tlb_sp4.Name = "tlb_sp4"
        Me.tlb_sp4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'tlb_Sign
        resources.ApplyResources(Me.tlb_Sign, "tlb_Sign")
        Me.tlb_Sign.Name = "tlb_Sign"
        'tlb_Offline
        resources.ApplyResources(Me.tlb_Offline, "tlb_Offline")
        Me.tlb_Offline.Name = "tlb_Offline"
        'ImageList_Create_Message
        Me.ImageList_Create_Message.ImageStream = CType(resources.GetObject("ImageList_Create_Message.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Create_Message.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Create_Message.Images.SetKeyName(0, "")
        Me.ImageList_Create_Message.Images.SetKeyName(1, "")
        Me.ImageList_Create_Message.Images.SetKeyName(2, "")
        Me.ImageList_Create_Message.Images.SetKeyName(3, "")
        Me.ImageList_Create_Message.Images.SetKeyName(4, "")
        Me.ImageList_Create_Message.Images.SetKeyName(5, "")
        Me.ImageList_Create_Message.Images.SetKeyName(6, "")
        Me.ImageList_Create_Message.Images.SetKeyName(7, "")
        Me.ImageList_Create_Message.Images.SetKeyName(8, "")
        Me.ImageList_Create_Message.Images.SetKeyName(9, "")
        Me.ImageList_Create_Message.Images.SetKeyName(10, "")
        Me.ImageList_Create_Message.Images.SetKeyName(11, "")
        Me.ImageList_Create_Message.Images.SetKeyName(12, "")
        'mnuiParagraph
        Me.mnuiParagraph.Index = 15
        Me.mnuiParagraph.RadioCheck = True
        resources.ApplyResources(Me.mnuiParagraph, "mnuiParagraph")
        'mnuiNormal
        Me.mnuiNormal.Checked = True
        Me.mnuiNormal.Index = 0
        Me.mnuiNormal.RadioCheck = True
        resources.ApplyResources(Me.mnuiNormal, "mnuiNormal")
        'mnuiNumberList
        Me.mnuiNumberList.Index = 9
        Me.mnuiNumberList.RadioCheck = True
        resources.ApplyResources(Me.mnuiNumberList, "mnuiNumberList")
        'mnuiHeading5
        Me.mnuiHeading5.Index = 7
        Me.mnuiHeading5.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading5, "mnuiHeading5")
        'mnuiHeading4
        Me.mnuiHeading4.Index = 6
        Me.mnuiHeading4.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading4, "mnuiHeading4")
        'mnuiAllHearders
        Me.mnuiAllHearders.Checked = True
        Me.mnuiAllHearders.Index = 0
        resources.ApplyResources(Me.mnuiAllHearders, "mnuiAllHearders")
        'MenuItem37
        Me.MenuItem37.Index = 1
        resources.ApplyResources(Me.MenuItem37, "MenuItem37")
        'mnuiHeading3
        Me.mnuiHeading3.Index = 5
        Me.mnuiHeading3.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading3, "mnuiHeading3")
        'mnuiHeading1
        Me.mnuiHeading1.Index = 3
        Me.mnuiHeading1.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading1, "mnuiHeading1")
        'mnuiView
        Me.mnuiView.Index = 2
        Me.mnuiView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiAllHearders, Me.MenuItem37, Me.mnuiToolbars, Me.mnuiStatusBar, Me.MenuItem44, Me.mnuiSourceEdit})
        resources.ApplyResources(Me.mnuiView, "mnuiView")
        'mnuiToolbars
        Me.mnuiToolbars.Index = 2
        Me.mnuiToolbars.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiStandard, Me.mnuiFormating, Me.MenuItem41, Me.mnuiCustomize})
        resources.ApplyResources(Me.mnuiToolbars, "mnuiToolbars")
        'mnuiStandard
        Me.mnuiStandard.Checked = True
        Me.mnuiStandard.Index = 0
        resources.ApplyResources(Me.mnuiStandard, "mnuiStandard")
        'mnuiFormating
        Me.mnuiFormating.Checked = True
        Me.mnuiFormating.Index = 1
        resources.ApplyResources(Me.mnuiFormating, "mnuiFormating")
        'MenuItem41
        Me.MenuItem41.Index = 2
        resources.ApplyResources(Me.MenuItem41, "MenuItem41")
        'mnuiCustomize
        Me.mnuiCustomize.Index = 3
        resources.ApplyResources(Me.mnuiCustomize, "mnuiCustomize")
        'mnuiStatusBar
        Me.mnuiStatusBar.Checked = True
        Me.mnuiStatusBar.Index = 3
        resources.ApplyResources(Me.mnuiStatusBar, "mnuiStatusBar")
        'MenuItem44
        Me.MenuItem44.Index = 4
        resources.ApplyResources(Me.MenuItem44, "MenuItem44")
        'mnuiSourceEdit
        Me.mnuiSourceEdit.Checked = True
        Me.mnuiSourceEdit.Index = 5
        resources.ApplyResources(Me.mnuiSourceEdit, "mnuiSourceEdit")
        'mnuiDirctoryList
        Me.mnuiDirctoryList.Index = 11
        Me.mnuiDirctoryList.RadioCheck = True
        resources.ApplyResources(Me.mnuiDirctoryList, "mnuiDirctoryList")
        'mnuiPeople
        Me.mnuiPeople.Index = 1
        resources.ApplyResources(Me.mnuiPeople, "mnuiPeople")
        'mnuiMessage
        Me.mnuiMessage.Index = 0
        resources.ApplyResources(Me.mnuiMessage, "mnuiMessage")
        'MenuItem36
        Me.MenuItem36.Index = 7
        resources.ApplyResources(Me.MenuItem36, "MenuItem36")
        'mnuiFind
        Me.mnuiFind.Index = 8
        Me.mnuiFind.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiMessage, Me.mnuiPeople, Me.MenuItem1})
        resources.ApplyResources(Me.mnuiFind, "mnuiFind")
        'MenuItem1
        Me.MenuItem1.Index = 2
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        'mnuiRemoveHyperlink
        Me.mnuiRemoveHyperlink.Index = 10
        resources.ApplyResources(Me.mnuiRemoveHyperlink, "mnuiRemoveHyperlink")
        'mnuiAddress
        Me.mnuiAddress.Index = 2
        Me.mnuiAddress.RadioCheck = True
        resources.ApplyResources(Me.mnuiAddress, "mnuiAddress")
        'mnuiFormatted
        Me.mnuiFormatted.Index = 1
        Me.mnuiFormatted.RadioCheck = True
        resources.ApplyResources(Me.mnuiFormatted, "mnuiFormatted")
        'MenuItem60
        Me.MenuItem60.Index = 9
        resources.ApplyResources(Me.MenuItem60, "MenuItem60")
        'ContextMenu_Paragraph_style
        Me.ContextMenu_Paragraph_style.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiNormal, Me.mnuiFormatted, Me.mnuiAddress, Me.mnuiHeading1, Me.mnuiHeading2, Me.mnuiHeading3, Me.mnuiHeading4, Me.mnuiHeading5, Me.mnuiHeading6, Me.mnuiNumberList, Me.mnuibulltedlist, Me.mnuiDirctoryList, Me.mnuiMenuList, Me.mnuiDefinitionTerm, Me.mnuiDefinition, Me.mnuiParagraph})
        'mnuiHeading2
        Me.mnuiHeading2.Index = 4
        Me.mnuiHeading2.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading2, "mnuiHeading2")
        'mnuiHeading6
        Me.mnuiHeading6.Index = 8
        Me.mnuiHeading6.RadioCheck = True
        resources.ApplyResources(Me.mnuiHeading6, "mnuiHeading6")
        'mnuiMenuList
        Me.mnuiMenuList.Index = 12
        Me.mnuiMenuList.RadioCheck = True
        resources.ApplyResources(Me.mnuiMenuList, "mnuiMenuList")
        'mnuiDefinitionTerm
        Me.mnuiDefinitionTerm.Index = 13
        Me.mnuiDefinitionTerm.RadioCheck = True
        resources.ApplyResources(Me.mnuiDefinitionTerm, "mnuiDefinitionTerm")
        'mnuiInsert
        Me.mnuiInsert.Index = 3
        Me.mnuiInsert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiFileAttachment, Me.mnuiTextFromFile, Me.mnuiPicture, Me.mnuiHorizontalLine, Me.MenuItem63, Me.mnuiMybusinessCard, Me.mnuiSignature, Me.MenuItem65, Me.mnuiHyperlink})
        resources.ApplyResources(Me.mnuiInsert, "mnuiInsert")
        'mnuiSelectAll
        Me.mnuiSelectAll.Index = 6
        resources.ApplyResources(Me.mnuiSelectAll, "mnuiSelectAll")
        'mnuiNewsMessage
        Me.mnuiNewsMessage.Index = 1
        resources.ApplyResources(Me.mnuiNewsMessage, "mnuiNewsMessage")
        'mnuiSendMessage
        Me.mnuiSendMessage.Index = 1
        resources.ApplyResources(Me.mnuiSendMessage, "mnuiSendMessage")
        'mnuiMailMessage
        Me.mnuiMailMessage.Index = 0
        resources.ApplyResources(Me.mnuiMailMessage, "mnuiMailMessage")
        'mnuFile
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiNew, Me.mnuiSendMessage, Me.mnuiSendLater, Me.MenuItem10, Me.mnuiSave, Me.mnuiSaveAs, Me.mnuiSaveAttachments, Me.mnuiSaveAsStaionary, Me.MenuItem17, Me.mnuiMoveToFolder, Me.mnuiCopyToFolder, Me.mnuiDeleteMessage, Me.MenuItem20, Me.mnuiPrint, Me.MenuItem27, Me.mnuiProperties, Me.MenuItem22, Me.mnuiWorkOffline, Me.mnuiClose})
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        'mnuiNew
        Me.mnuiNew.Index = 0
        Me.mnuiNew.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiMailMessage, Me.mnuiNewsMessage})
        resources.ApplyResources(Me.mnuiNew, "mnuiNew")
        'mnuiSendLater
        Me.mnuiSendLater.Index = 2
        resources.ApplyResources(Me.mnuiSendLater, "mnuiSendLater")
        'MenuItem10
        Me.MenuItem10.Index = 3
        resources.ApplyResources(Me.MenuItem10, "MenuItem10")
        'mnuiSave
        Me.mnuiSave.Index = 4
        resources.ApplyResources(Me.mnuiSave, "mnuiSave")
        'mnuiSaveAs
        Me.mnuiSaveAs.Index = 5
        resources.ApplyResources(Me.mnuiSaveAs, "mnuiSaveAs")
        'mnuiSaveAttachments
        Me.mnuiSaveAttachments.Index = 6
        resources.ApplyResources(Me.mnuiSaveAttachments, "mnuiSaveAttachments")
        'mnuiSaveAsStaionary
        Me.mnuiSaveAsStaionary.Index = 7
        resources.ApplyResources(Me.mnuiSaveAsStaionary, "mnuiSaveAsStaionary")
        'MenuItem17
        Me.MenuItem17.Index = 8
        resources.ApplyResources(Me.MenuItem17, "MenuItem17")
        'mnuiMoveToFolder
        Me.mnuiMoveToFolder.Index = 9
        resources.ApplyResources(Me.mnuiMoveToFolder, "mnuiMoveToFolder")
        'mnuiCopyToFolder
        Me.mnuiCopyToFolder.Index = 10
        resources.ApplyResources(Me.mnuiCopyToFolder, "mnuiCopyToFolder")
        'mnuiDeleteMessage
        Me.mnuiDeleteMessage.Index = 11
        resources.ApplyResources(Me.mnuiDeleteMessage, "mnuiDeleteMessage")
        'MenuItem20
        Me.MenuItem20.Index = 12
        resources.ApplyResources(Me.MenuItem20, "MenuItem20")
        'mnuiPrint
        Me.mnuiPrint.Index = 13
        resources.ApplyResources(Me.mnuiPrint, "mnuiPrint")
        'MenuItem27
        Me.MenuItem27.Index = 14
        resources.ApplyResources(Me.MenuItem27, "MenuItem27")
        'mnuiProperties
        Me.mnuiProperties.Index = 15
        resources.ApplyResources(Me.mnuiProperties, "mnuiProperties")
        'MenuItem22
        Me.MenuItem22.Index = 16
        resources.ApplyResources(Me.MenuItem22, "MenuItem22")
        'mnuiWorkOffline
        Me.mnuiWorkOffline.Index = 17
        resources.ApplyResources(Me.mnuiWorkOffline, "mnuiWorkOffline")
        'mnuiClose
        Me.mnuiClose.Index = 18
        resources.ApplyResources(Me.mnuiClose, "mnuiClose")
        'outlook_menu
        Me.outlook_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuiEdit, Me.mnuiView, Me.mnuiInsert, Me.mnuiFormat, Me.mnuTools, Me.mnuItemMessage, Me.mnuHelp})
        'mnuiEdit
        Me.mnuiEdit.Index = 1
        Me.mnuiEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiUndo, Me.MenuItem24, Me.mnuiCut, Me.mnuiCopy, Me.mnuiPaste, Me.MenuItem34, Me.mnuiSelectAll, Me.MenuItem36, Me.mnuiFind, Me.MenuItem60, Me.mnuiRemoveHyperlink})
        resources.ApplyResources(Me.mnuiEdit, "mnuiEdit")
        'mnuiUndo
        Me.mnuiUndo.Index = 0
        resources.ApplyResources(Me.mnuiUndo, "mnuiUndo")
        'MenuItem24
        Me.MenuItem24.Index = 1
        resources.ApplyResources(Me.MenuItem24, "MenuItem24")
        'mnuiCut
        Me.mnuiCut.Index = 2
        resources.ApplyResources(Me.mnuiCut, "mnuiCut")
        'mnuiCopy
        Me.mnuiCopy.Index = 3
        resources.ApplyResources(Me.mnuiCopy, "mnuiCopy")
        'mnuiPaste
        Me.mnuiPaste.Index = 4
        resources.ApplyResources(Me.mnuiPaste, "mnuiPaste")
        'MenuItem34
        Me.MenuItem34.Index = 5
        resources.ApplyResources(Me.MenuItem34, "MenuItem34")
        'mnuTools
        Me.mnuTools.Index = 5
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem70, Me.MenuItem72, Me.MenuItem74, Me.MenuItem75, Me.MenuItem77, Me.MenuItem78, Me.MenuItem79, Me.MenuItem80, Me.MenuItem81, Me.MenuItem82, Me.MenuItem83})
        resources.ApplyResources(Me.mnuTools, "mnuTools")
        'MenuItem70
        Me.MenuItem70.Index = 0
        resources.ApplyResources(Me.MenuItem70, "MenuItem70")
        'MenuItem72
        Me.MenuItem72.Index = 1
        resources.ApplyResources(Me.MenuItem72, "MenuItem72")
        'MenuItem74
        Me.MenuItem74.Index = 2
        resources.ApplyResources(Me.MenuItem74, "MenuItem74")
        'MenuItem75
        Me.MenuItem75.Index = 3
        resources.ApplyResources(Me.MenuItem75, "MenuItem75")
        'MenuItem77
        Me.MenuItem77.Index = 4
        resources.ApplyResources(Me.MenuItem77, "MenuItem77")
        'MenuItem78
        Me.MenuItem78.Index = 5
        resources.ApplyResources(Me.MenuItem78, "MenuItem78")
        'MenuItem79
        Me.MenuItem79.Index = 6
        resources.ApplyResources(Me.MenuItem79, "MenuItem79")
        'MenuItem80
        Me.MenuItem80.Index = 7
        resources.ApplyResources(Me.MenuItem80, "MenuItem80")
        'MenuItem81
        Me.MenuItem81.Index = 8
        resources.ApplyResources(Me.MenuItem81, "MenuItem81")
        'MenuItem82
        Me.MenuItem82.Index = 9
        resources.ApplyResources(Me.MenuItem82, "MenuItem82")
        'MenuItem83
        Me.MenuItem83.Index = 10
        resources.ApplyResources(Me.MenuItem83, "MenuItem83")
        'mnuiPreviewSaveBackgroundAs
        Me.mnuiPreviewSaveBackgroundAs.Index = 3
        resources.ApplyResources(Me.mnuiPreviewSaveBackgroundAs, "mnuiPreviewSaveBackgroundAs")
        'MenuItem16
        Me.MenuItem16.Index = 1
        resources.ApplyResources(Me.MenuItem16, "MenuItem16")
        'mnuiPreviewSavePictureAs
        Me.mnuiPreviewSavePictureAs.Index = 2
        resources.ApplyResources(Me.mnuiPreviewSavePictureAs, "mnuiPreviewSavePictureAs")
        'mnuiPreviewCopy
        Me.mnuiPreviewCopy.Index = 0
        resources.ApplyResources(Me.mnuiPreviewCopy, "mnuiPreviewCopy")
        'ContextMenuPreview
        Me.ContextMenuPreview.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuiPreviewCopy, Me.MenuItem16, Me.mnuiPreviewSavePictureAs, Me.mnuiPreviewSaveBackgroundAs, Me.MenuItem14, Me.mnuiPreviewSelectALl})
        'frmnewsMessage
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.grb_Info)
        Me.Controls.Add(Me.ToolBar_Creat)
        Me.Controls.Add(Me.btnCancle)
        Me.Menu = Me.outlook_menu
        Me.Name = "frmnewsMessage"
        CType(Me.PicInsertImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHyperlink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDrawLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRighttoLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftToRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlignJustify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlignRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlignCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlignleft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIncreaseIdentity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDecreaseIdentity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBullet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_underlin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Italic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_bold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_paragraph_style, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb_Info.ResumeLayout(False)
        Me.pnl_textEditor.ResumeLayout(False)
        Me.pnl_textEditor.PerformLayout()
        CType(Me.stbpMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_control.ResumeLayout(False)
        Me.Pnl_control.PerformLayout()
        Me.pnltop.ResumeLayout(False)
        Me.pnTopof.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlKeyWord.ResumeLayout(False)
        Me.pnlKeyWord.PerformLayout()
        Me.pnlDistribution.ResumeLayout(False)
        Me.pnlDistribution.PerformLayout()
        Me.pnlReplyto.ResumeLayout(False)
        Me.pnlReplyto.PerformLayout()
        Me.pnlBcc.ResumeLayout(False)
        Me.pnlBcc.PerformLayout()
        Me.pnlFollowUpTo.ResumeLayout(False)
        Me.pnlFollowUpTo.PerformLayout()
        Me.pnlNewsGroup.ResumeLayout(False)
        Me.pnlNewsGroup.PerformLayout()
        Me.pnlSignAndEncrypt.ResumeLayout(False)
        CType(Me.pic_sign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
