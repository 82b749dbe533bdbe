Partial Class frmCreateMessageSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateMessageSimulator))
        '
        'btnTextFormatClipboardCopy
        '
        Me.btnTextFormatClipboardCopy.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatClipboardCopy, "btnTextFormatClipboardCopy")
        Me.btnTextFormatClipboardCopy.Name = "btnTextFormatClipboardCopy"
        Me.btnTextFormatClipboardCopy.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatClipboardCopy, resources.GetString("btnTextFormatClipboardCopy.ToolTip"))
        Me.btnTextFormatClipboardCopy.Values.Image = My.Resources.Resources.Message_Copy13
        Me.btnTextFormatClipboardCopy.Values.Text = resources.GetString("btnTextFormatClipboardCopy.Values.Text")
        '
        'tlpTextFormat_Format
        '
        resources.ApplyResources(Me.tlpTextFormat_Format, "tlpTextFormat_Format")
        Me.tlpTextFormat_Format.Controls.Add(Me.btnTextFormatRichText, 0, 2)
        Me.tlpTextFormat_Format.Controls.Add(Me.btnTextFormatHTML, 0, 0)
        Me.tlpTextFormat_Format.Controls.Add(Me.btnTextFormatNormalText, 0, 1)
        Me.tlpTextFormat_Format.Name = "tlpTextFormat_Format"
        '
        'btnTextFormatRichText
        '
        Me.btnTextFormatRichText.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatRichText, "btnTextFormatRichText")
        Me.btnTextFormatRichText.Name = "btnTextFormatRichText"
        Me.btnTextFormatRichText.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatRichText.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatRichText.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatRichText.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnTextFormatRichText, resources.GetString("btnTextFormatRichText.ToolTip"))
        Me.btnTextFormatRichText.Values.Image = My.Resources.Resources.Message_TextFormat_RichText13
        Me.btnTextFormatRichText.Values.Text = resources.GetString("btnTextFormatRichText.Values.Text")
        '
        'btnTextFormatHTML
        '
        Me.btnTextFormatHTML.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatHTML, "btnTextFormatHTML")
        Me.btnTextFormatHTML.Name = "btnTextFormatHTML"
        Me.btnTextFormatHTML.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatHTML.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatHTML.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatHTML.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnTextFormatHTML, resources.GetString("btnTextFormatHTML.ToolTip"))
        Me.btnTextFormatHTML.Values.Image = My.Resources.Resources.Message_TextFormat_HTML_Ar13
        Me.btnTextFormatHTML.Values.Text = resources.GetString("btnTextFormatHTML.Values.Text")
        '
        'btnTextFormatNormalText
        '
        Me.btnTextFormatNormalText.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatNormalText, "btnTextFormatNormalText")
        Me.btnTextFormatNormalText.Name = "btnTextFormatNormalText"
        Me.btnTextFormatNormalText.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatNormalText.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatNormalText.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextFormatNormalText.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnTextFormatNormalText, resources.GetString("btnTextFormatNormalText.ToolTip"))
        Me.btnTextFormatNormalText.Values.Image = My.Resources.Resources.Message_TextFormat_PlainText13
        Me.btnTextFormatNormalText.Values.Text = resources.GetString("btnTextFormatNormalText.Values.Text")
        '
        'tlpTextFormatFont
        '
        resources.ApplyResources(Me.tlpTextFormatFont, "tlpTextFormatFont")
        Me.tlpTextFormatFont.Controls.Add(Me.tlpTextFormatFontDetail1, 0, 0)
        Me.tlpTextFormatFont.Controls.Add(Me.tlpTextFormatFontDetail2, 0, 1)
        Me.tlpTextFormatFont.Controls.Add(Me.tlpTextFormatFontDetail3, 0, 2)
        Me.tlpTextFormatFont.Name = "tlpTextFormatFont"
        '
        'tlpTextFormatFontDetail1
        '
        resources.ApplyResources(Me.tlpTextFormatFontDetail1, "tlpTextFormatFontDetail1")
        Me.tlpTextFormatFontDetail1.Controls.Add(Me.ddlTextFormatFontSize, 0, 0)
        Me.tlpTextFormatFontDetail1.Controls.Add(Me.ddlTextFormatFont, 0, 0)
        Me.tlpTextFormatFontDetail1.Name = "tlpTextFormatFontDetail1"
        '
        'ddlTextFormatFontSize
        '
        resources.ApplyResources(Me.ddlTextFormatFontSize, "ddlTextFormatFontSize")
        Me.ddlTextFormatFontSize.DropDownWidth = 42
        Me.ddlTextFormatFontSize.Items.AddRange(New Object() {resources.GetString("ddlTextFormatFontSize.Items"), resources.GetString("ddlTextFormatFontSize.Items1"), resources.GetString("ddlTextFormatFontSize.Items2"), resources.GetString("ddlTextFormatFontSize.Items3"), resources.GetString("ddlTextFormatFontSize.Items4"), resources.GetString("ddlTextFormatFontSize.Items5"), resources.GetString("ddlTextFormatFontSize.Items6"), resources.GetString("ddlTextFormatFontSize.Items7"), resources.GetString("ddlTextFormatFontSize.Items8"), resources.GetString("ddlTextFormatFontSize.Items9"), resources.GetString("ddlTextFormatFontSize.Items10"), resources.GetString("ddlTextFormatFontSize.Items11"), resources.GetString("ddlTextFormatFontSize.Items12"), resources.GetString("ddlTextFormatFontSize.Items13"), resources.GetString("ddlTextFormatFontSize.Items14"), resources.GetString("ddlTextFormatFontSize.Items15")})
        Me.ddlTextFormatFontSize.Name = "ddlTextFormatFontSize"
        Me.tolTip.SetToolTip(Me.ddlTextFormatFontSize, resources.GetString("ddlTextFormatFontSize.ToolTip"))
        '
        'ddlTextFormatFont
        '
        resources.ApplyResources(Me.ddlTextFormatFont, "ddlTextFormatFont")
        Me.ddlTextFormatFont.DropDownWidth = 104
        Me.ddlTextFormatFont.Items.AddRange(New Object() {resources.GetString("ddlTextFormatFont.Items"), resources.GetString("ddlTextFormatFont.Items1"), resources.GetString("ddlTextFormatFont.Items2"), resources.GetString("ddlTextFormatFont.Items3"), resources.GetString("ddlTextFormatFont.Items4")})
        Me.ddlTextFormatFont.Name = "ddlTextFormatFont"
        Me.tolTip.SetToolTip(Me.ddlTextFormatFont, resources.GetString("ddlTextFormatFont.ToolTip"))
        '
        'tlpTextFormatFontDetail2
        '
        resources.ApplyResources(Me.tlpTextFormatFontDetail2, "tlpTextFormatFontDetail2")
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatClearFormating, 6, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatUnderLine, 0, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatItalic, 0, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatBold, 0, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatStrikethrough, 3, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatSubscript, 4, 0)
        Me.tlpTextFormatFontDetail2.Controls.Add(Me.btnTextFormatSuperscript, 5, 0)
        Me.tlpTextFormatFontDetail2.Name = "tlpTextFormatFontDetail2"
        '
        'btnTextFormatClearFormating
        '
        Me.btnTextFormatClearFormating.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatClearFormating, "btnTextFormatClearFormating")
        Me.btnTextFormatClearFormating.Name = "btnTextFormatClearFormating"
        Me.btnTextFormatClearFormating.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2, -2, -2, -3)
        Me.tolTip.SetToolTip(Me.btnTextFormatClearFormating, resources.GetString("btnTextFormatClearFormating.ToolTip"))
        Me.btnTextFormatClearFormating.Values.Image = My.Resources.Resources.Message_ClearAllFormatting13
        Me.btnTextFormatClearFormating.Values.Text = resources.GetString("btnTextFormatClearFormating.Values.Text")
        '
        'btnTextFormatUnderLine
        '
        Me.btnTextFormatUnderLine.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatUnderLine, "btnTextFormatUnderLine")
        Me.btnTextFormatUnderLine.Name = "btnTextFormatUnderLine"
        Me.btnTextFormatUnderLine.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatUnderLine, resources.GetString("btnTextFormatUnderLine.ToolTip"))
        Me.btnTextFormatUnderLine.Values.Image = My.Resources.Resources.Message_TextFormat_UnderLine13
        Me.btnTextFormatUnderLine.Values.Text = resources.GetString("btnTextFormatUnderLine.Values.Text")
        '
        'btnTextFormatItalic
        '
        Me.btnTextFormatItalic.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatItalic, "btnTextFormatItalic")
        Me.btnTextFormatItalic.Name = "btnTextFormatItalic"
        Me.btnTextFormatItalic.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatItalic, resources.GetString("btnTextFormatItalic.ToolTip"))
        Me.btnTextFormatItalic.Values.Image = My.Resources.Resources.Message_TextFormat_Italic13
        Me.btnTextFormatItalic.Values.Text = resources.GetString("btnTextFormatItalic.Values.Text")
        '
        'btnTextFormatBold
        '
        Me.btnTextFormatBold.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatBold, "btnTextFormatBold")
        Me.btnTextFormatBold.Name = "btnTextFormatBold"
        Me.btnTextFormatBold.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatBold, resources.GetString("btnTextFormatBold.ToolTip"))
        Me.btnTextFormatBold.Values.Image = My.Resources.Resources.Message_TextFormat_Bold13
        Me.btnTextFormatBold.Values.Text = resources.GetString("btnTextFormatBold.Values.Text")
        '
        'btnTextFormatStrikethrough
        '
        Me.btnTextFormatStrikethrough.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatStrikethrough, "btnTextFormatStrikethrough")
        Me.btnTextFormatStrikethrough.Name = "btnTextFormatStrikethrough"
        Me.btnTextFormatStrikethrough.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatStrikethrough, resources.GetString("btnTextFormatStrikethrough.ToolTip"))
        Me.btnTextFormatStrikethrough.Values.Image = My.Resources.Resources.Message_TextFormat_Strike13
        Me.btnTextFormatStrikethrough.Values.Text = resources.GetString("btnTextFormatStrikethrough.Values.Text")
        '
        'btnTextFormatSubscript
        '
        Me.btnTextFormatSubscript.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatSubscript, "btnTextFormatSubscript")
        Me.btnTextFormatSubscript.Name = "btnTextFormatSubscript"
        Me.btnTextFormatSubscript.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatSubscript, resources.GetString("btnTextFormatSubscript.ToolTip"))
        Me.btnTextFormatSubscript.Values.Image = My.Resources.Resources.Message_TextFormat_Subscript113
        Me.btnTextFormatSubscript.Values.Text = resources.GetString("btnTextFormatSubscript.Values.Text")
        '
        'btnTextFormatSuperscript
        '
        Me.btnTextFormatSuperscript.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatSuperscript, "btnTextFormatSuperscript")
        Me.btnTextFormatSuperscript.Name = "btnTextFormatSuperscript"
        Me.btnTextFormatSuperscript.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatSuperscript, resources.GetString("btnTextFormatSuperscript.ToolTip"))
        Me.btnTextFormatSuperscript.Values.Image = My.Resources.Resources.Message_TextFormat_Subscript213
        Me.btnTextFormatSuperscript.Values.Text = resources.GetString("btnTextFormatSuperscript.Values.Text")
        '
        'tlpTextFormatFontDetail3
        '
        resources.ApplyResources(Me.tlpTextFormatFontDetail3, "tlpTextFormatFontDetail3")
        Me.tlpTextFormatFontDetail3.Controls.Add(Me.btnTextFormatGrowFont, 0, 0)
        Me.tlpTextFormatFontDetail3.Controls.Add(Me.btnTextFormatFontColor, 0, 0)
        Me.tlpTextFormatFontDetail3.Controls.Add(Me.btnTextFormatTextHighlightColor, 0, 0)
        Me.tlpTextFormatFontDetail3.Controls.Add(Me.btnTextFormatShrinkFont, 3, 0)
        Me.tlpTextFormatFontDetail3.Controls.Add(Me.btnTextFormatChangeCase, 4, 0)
        Me.tlpTextFormatFontDetail3.Name = "tlpTextFormatFontDetail3"
        '
        'btnTextFormatGrowFont
        '
        Me.btnTextFormatGrowFont.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatGrowFont, "btnTextFormatGrowFont")
        Me.btnTextFormatGrowFont.Name = "btnTextFormatGrowFont"
        Me.btnTextFormatGrowFont.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatGrowFont, resources.GetString("btnTextFormatGrowFont.ToolTip"))
        Me.btnTextFormatGrowFont.Values.Image = My.Resources.Resources.Message_TextFormat_IncreaseFontSize13
        Me.btnTextFormatGrowFont.Values.Text = resources.GetString("btnTextFormatGrowFont.Values.Text")
        '
        'btnTextFormatFontColor
        '
        Me.btnTextFormatFontColor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatFontColor, "btnTextFormatFontColor")
        Me.btnTextFormatFontColor.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.btnTextFormatFontColor.Name = "btnTextFormatFontColor"
        Me.btnTextFormatFontColor.SelectedColor = System.Drawing.Color.Transparent
        Me.btnTextFormatFontColor.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.btnTextFormatFontColor.Strings.MoreColors = resources.GetString("btnTextFormatFontColor.Strings.MoreColors")
        Me.btnTextFormatFontColor.Strings.NoColor = resources.GetString("btnTextFormatFontColor.Strings.NoColor")
        Me.btnTextFormatFontColor.Strings.RecentColors = resources.GetString("btnTextFormatFontColor.Strings.RecentColors")
        Me.btnTextFormatFontColor.Strings.StandardColors = resources.GetString("btnTextFormatFontColor.Strings.StandardColors")
        Me.btnTextFormatFontColor.Strings.ThemeColors = resources.GetString("btnTextFormatFontColor.Strings.ThemeColors")
        Me.tolTip.SetToolTip(Me.btnTextFormatFontColor, resources.GetString("btnTextFormatFontColor.ToolTip"))
        Me.btnTextFormatFontColor.Values.Image = My.Resources.Resources.Message_TextFormat_FontColor13
        Me.btnTextFormatFontColor.Values.Text = resources.GetString("btnTextFormatFontColor.Values.Text")
        '
        'btnTextFormatTextHighlightColor
        '
        Me.btnTextFormatTextHighlightColor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatTextHighlightColor, "btnTextFormatTextHighlightColor")
        Me.btnTextFormatTextHighlightColor.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.btnTextFormatTextHighlightColor.Name = "btnTextFormatTextHighlightColor"
        Me.btnTextFormatTextHighlightColor.SelectedColor = System.Drawing.Color.Transparent
        Me.btnTextFormatTextHighlightColor.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.btnTextFormatTextHighlightColor.Strings.MoreColors = resources.GetString("btnTextFormatTextHighlightColor.Strings.MoreColors")
        Me.btnTextFormatTextHighlightColor.Strings.NoColor = resources.GetString("btnTextFormatTextHighlightColor.Strings.NoColor")
        Me.btnTextFormatTextHighlightColor.Strings.RecentColors = resources.GetString("btnTextFormatTextHighlightColor.Strings.RecentColors")
        Me.btnTextFormatTextHighlightColor.Strings.StandardColors = resources.GetString("btnTextFormatTextHighlightColor.Strings.StandardColors")
        Me.btnTextFormatTextHighlightColor.Strings.ThemeColors = resources.GetString("btnTextFormatTextHighlightColor.Strings.ThemeColors")
        Me.tolTip.SetToolTip(Me.btnTextFormatTextHighlightColor, resources.GetString("btnTextFormatTextHighlightColor.ToolTip"))
        Me.btnTextFormatTextHighlightColor.Values.Image = My.Resources.Resources.Message_TextFormat_HightLight13
        Me.btnTextFormatTextHighlightColor.Values.Text = resources.GetString("btnTextFormatTextHighlightColor.Values.Text")
        '
        'btnTextFormatShrinkFont
        '
        Me.btnTextFormatShrinkFont.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatShrinkFont, "btnTextFormatShrinkFont")
        Me.btnTextFormatShrinkFont.Name = "btnTextFormatShrinkFont"
        Me.btnTextFormatShrinkFont.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatShrinkFont, resources.GetString("btnTextFormatShrinkFont.ToolTip"))
        Me.btnTextFormatShrinkFont.Values.Image = My.Resources.Resources.Message_TextFormat_DecreaseFontSize13
        Me.btnTextFormatShrinkFont.Values.Text = resources.GetString("btnTextFormatShrinkFont.Values.Text")
        '
        'btnTextFormatChangeCase
        '
        Me.btnTextFormatChangeCase.AllowDrop = True
        Me.btnTextFormatChangeCase.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatChangeCase, "btnTextFormatChangeCase")
        Me.btnTextFormatChangeCase.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.btnTextFormatChangeCase.Name = "btnTextFormatChangeCase"
        Me.btnTextFormatChangeCase.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatChangeCase, resources.GetString("btnTextFormatChangeCase.ToolTip"))
        Me.btnTextFormatChangeCase.Values.Image = My.Resources.Resources.Message_TextFormat_ChangeCase13
        Me.btnTextFormatChangeCase.Values.Text = resources.GetString("btnTextFormatChangeCase.Values.Text")
        '
        'tlpTextFormatStyle
        '
        resources.ApplyResources(Me.tlpTextFormatStyle, "tlpTextFormatStyle")
        Me.tlpTextFormatStyle.Controls.Add(Me.btnTextFormatChangeStyle, 0, 0)
        Me.tlpTextFormatStyle.Controls.Add(Me.glTextFormatStyle, 0, 0)
        Me.tlpTextFormatStyle.Name = "tlpTextFormatStyle"
        '
        'btnTextFormatChangeStyle
        '
        Me.btnTextFormatChangeStyle.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatChangeStyle, "btnTextFormatChangeStyle")
        Me.btnTextFormatChangeStyle.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnTextFormatChangeStyle.Name = "btnTextFormatChangeStyle"
        Me.btnTextFormatChangeStyle.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatChangeStyle.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatChangeStyle.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatChangeStyle.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTextFormatChangeStyle.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnTextFormatChangeStyle.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, -2)
        Me.btnTextFormatChangeStyle.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatChangeStyle.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatChangeStyle.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnTextFormatChangeStyle, resources.GetString("btnTextFormatChangeStyle.ToolTip"))
        Me.btnTextFormatChangeStyle.Values.Image = My.Resources.Resources.Message_TextFormat_ChangeStyle13
        Me.btnTextFormatChangeStyle.Values.Text = resources.GetString("btnTextFormatChangeStyle.Values.Text")
        '
        'glTextFormatStyle
        '
        resources.ApplyResources(Me.glTextFormatStyle, "glTextFormatStyle")
        Me.glTextFormatStyle.ImageList = Me.imgListStyleBox
        Me.glTextFormatStyle.Name = "glTextFormatStyle"
        '
        'imgListStyleBox
        '
        Me.imgListStyleBox.ImageStream = CType(resources.GetObject("imgListStyleBox.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListStyleBox.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListStyleBox.Images.SetKeyName(0, "Message_Review_Style_Header_Ar13.png")
        Me.imgListStyleBox.Images.SetKeyName(1, "Message_Review_Style_Header2_Ar13.png")
        Me.imgListStyleBox.Images.SetKeyName(2, "Message_Review_Style_Header3_Ar13.png")
        Me.imgListStyleBox.Images.SetKeyName(3, "Message_Review_Style_Header4_Ar13.png")
        Me.imgListStyleBox.Images.SetKeyName(4, "Message_Review_Style_Header5_Ar13.png")
        Me.imgListStyleBox.Images.SetKeyName(5, "Message_Review_Style_Header6_Ar13.png")
        '
        'pnlTextFormatEdit
        '
        Me.pnlTextFormatEdit.Controls.Add(Me.btnTextFormatEdit)
        resources.ApplyResources(Me.pnlTextFormatEdit, "pnlTextFormatEdit")
        Me.pnlTextFormatEdit.Name = "pnlTextFormatEdit"
        '
        'btnTextFormatEdit
        '
        Me.btnTextFormatEdit.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatEdit, "btnTextFormatEdit")
        Me.btnTextFormatEdit.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnTextFormatEdit.Name = "btnTextFormatEdit"
        Me.btnTextFormatEdit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatEdit.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatEdit.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatEdit.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTextFormatEdit.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnTextFormatEdit, resources.GetString("btnTextFormatEdit.ToolTip"))
        Me.btnTextFormatEdit.Values.Image = My.Resources.Resources.Message_TextFormat_Find13
        Me.btnTextFormatEdit.Values.Text = resources.GetString("btnTextFormatEdit.Values.Text")
        '
        'tabReview
        '
        Me.tabReview.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabReview.Controls.Add(Me.tlpReview)
        Me.tabReview.Flags = 65534
        Me.tabReview.LastVisibleSet = True
        resources.ApplyResources(Me.tabReview, "tabReview")
        Me.tabReview.Name = "tabReview"
        Me.tabReview.UniqueName = "096B52704C7947FC8B85C41A2EAEBB70"
        '
        'tlpReview
        '
        Me.tlpReview.BackColor = System.Drawing.Color.Transparent
        Me.tlpReview.BackgroundImage = My.Resources.Resources.Outlook_Message_Review_Empty_bgAr13
        resources.ApplyResources(Me.tlpReview, "tlpReview")
        Me.tlpReview.Controls.Add(Me.tlpReviewAudit, 0, 0)
        Me.tlpReview.Controls.Add(Me.tlpReviewLanguage, 1, 0)
        Me.tlpReview.Name = "tlpReview"
        '
        'tlpReviewAudit
        '
        resources.ApplyResources(Me.tlpReviewAudit, "tlpReviewAudit")
        Me.tlpReviewAudit.Controls.Add(Me.btnReviewThesaurus, 0, 0)
        Me.tlpReviewAudit.Controls.Add(Me.btnReviewNumberOfWords, 0, 0)
        Me.tlpReviewAudit.Controls.Add(Me.btnReviewSpelling, 0, 0)
        Me.tlpReviewAudit.Controls.Add(Me.btnReviewResearch, 0, 0)
        Me.tlpReviewAudit.Name = "tlpReviewAudit"
        '
        'btnReviewThesaurus
        '
        Me.btnReviewThesaurus.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewThesaurus, "btnReviewThesaurus")
        Me.btnReviewThesaurus.Name = "btnReviewThesaurus"
        Me.btnReviewThesaurus.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewThesaurus.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReviewThesaurus.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewThesaurus.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewThesaurus, resources.GetString("btnReviewThesaurus.ToolTip"))
        Me.btnReviewThesaurus.Values.Image = My.Resources.Resources.Message_Review_Thesaurus13
        Me.btnReviewThesaurus.Values.Text = resources.GetString("btnReviewThesaurus.Values.Text")
        '
        'btnReviewNumberOfWords
        '
        Me.btnReviewNumberOfWords.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewNumberOfWords, "btnReviewNumberOfWords")
        Me.btnReviewNumberOfWords.Name = "btnReviewNumberOfWords"
        Me.btnReviewNumberOfWords.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewNumberOfWords.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReviewNumberOfWords.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewNumberOfWords.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewNumberOfWords, resources.GetString("btnReviewNumberOfWords.ToolTip"))
        Me.btnReviewNumberOfWords.Values.Image = My.Resources.Resources.Message_Review_WordCount13
        Me.btnReviewNumberOfWords.Values.Text = resources.GetString("btnReviewNumberOfWords.Values.Text")
        '
        'btnReviewSpelling
        '
        Me.btnReviewSpelling.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewSpelling, "btnReviewSpelling")
        Me.btnReviewSpelling.Name = "btnReviewSpelling"
        Me.btnReviewSpelling.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewSpelling.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReviewSpelling.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewSpelling.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewSpelling, resources.GetString("btnReviewSpelling.ToolTip"))
        Me.btnReviewSpelling.Values.Image = My.Resources.Resources.Message_Review_SpellingandGrammar13
        Me.btnReviewSpelling.Values.Text = resources.GetString("btnReviewSpelling.Values.Text")
        '
        'btnReviewResearch
        '
        Me.btnReviewResearch.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewResearch, "btnReviewResearch")
        Me.btnReviewResearch.Name = "btnReviewResearch"
        Me.btnReviewResearch.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewResearch.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReviewResearch.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewResearch.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewResearch, resources.GetString("btnReviewResearch.ToolTip"))
        Me.btnReviewResearch.Values.Image = My.Resources.Resources.Message_Review_Research13
        Me.btnReviewResearch.Values.Text = resources.GetString("btnReviewResearch.Values.Text")
        '
        'tlpReviewLanguage
        '
        resources.ApplyResources(Me.tlpReviewLanguage, "tlpReviewLanguage")
        Me.tlpReviewLanguage.Controls.Add(Me.btnReviewLanguage, 0, 0)
        Me.tlpReviewLanguage.Controls.Add(Me.btnReviewTranslation, 0, 0)
        Me.tlpReviewLanguage.Name = "tlpReviewLanguage"
        '
        'btnReviewLanguage
        '
        Me.btnReviewLanguage.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewLanguage, "btnReviewLanguage")
        Me.btnReviewLanguage.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnReviewLanguage.Name = "btnReviewLanguage"
        Me.btnReviewLanguage.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewLanguage.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewLanguage.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnReviewLanguage.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnReviewLanguage.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnReviewLanguage.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewLanguage.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnReviewLanguage.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewLanguage, resources.GetString("btnReviewLanguage.ToolTip"))
        Me.btnReviewLanguage.Values.Image = My.Resources.Resources.Message_Review_Language3
        Me.btnReviewLanguage.Values.Text = resources.GetString("btnReviewLanguage.Values.Text")
        '
        'btnReviewTranslation
        '
        Me.btnReviewTranslation.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReviewTranslation, "btnReviewTranslation")
        Me.btnReviewTranslation.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnReviewTranslation.Name = "btnReviewTranslation"
        Me.btnReviewTranslation.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReviewTranslation.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewTranslation.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnReviewTranslation.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnReviewTranslation.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnReviewTranslation.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReviewTranslation.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnReviewTranslation.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReviewTranslation, resources.GetString("btnReviewTranslation.ToolTip"))
        Me.btnReviewTranslation.Values.Image = My.Resources.Resources.Message_Review_Translate13
        Me.btnReviewTranslation.Values.Text = resources.GetString("btnReviewTranslation.Values.Text")
        '
        'tlpActionBar
        '
        Me.tlpActionBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        resources.ApplyResources(Me.tlpActionBar, "tlpActionBar")
        Me.tlpActionBar.Controls.Add(Me.btnRedo, 2, 0)
        Me.tlpActionBar.Name = "tlpActionBar"
        '
        'btnRedo
        '
        Me.btnRedo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnRedo, "btnRedo")
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Values.Text = resources.GetString("btnRedo.Values.Text")
        '
        'tlpStatusBar
        '
        resources.ApplyResources(Me.tlpStatusBar, "tlpStatusBar")
        Me.tlpStatusBar.Controls.Add(Me.lblPageNumber, 0, 0)
        Me.tlpStatusBar.Controls.Add(Me.lblWords, 1, 0)
        Me.tlpStatusBar.Name = "tlpStatusBar"
        '
        'lblPageNumber
        '
        resources.ApplyResources(Me.lblPageNumber, "lblPageNumber")
        Me.lblPageNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPageNumber.Name = "lblPageNumber"
        '
        'lblWords
        '
        resources.ApplyResources(Me.lblWords, "lblWords")
        Me.lblWords.BackColor = System.Drawing.Color.Transparent
        Me.lblWords.Name = "lblWords"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.tlpMessageGroup)
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Name = "pnlMain"
        '
        'tlpMessageGroup
        '
        resources.ApplyResources(Me.tlpMessageGroup, "tlpMessageGroup")
        Me.tlpMessageGroup.Controls.Add(Me.pnlMeesageBody, 0, 1)
        Me.tlpMessageGroup.Controls.Add(Me.pnlHeaderMessage, 0, 0)
        Me.tlpMessageGroup.Name = "tlpMessageGroup"
        '
        'pnlMeesageBody
        '
        Me.pnlMeesageBody.Controls.Add(Me.SplitContainerMessageBody)
        resources.ApplyResources(Me.pnlMeesageBody, "pnlMeesageBody")
        Me.pnlMeesageBody.Name = "pnlMeesageBody"
        '
        'pnlHeaderMessage
        '
        Me.pnlHeaderMessage.Controls.Add(Me.grpFieldsHeaderMessage)
        resources.ApplyResources(Me.pnlHeaderMessage, "pnlHeaderMessage")
        Me.pnlHeaderMessage.Name = "pnlHeaderMessage"
        '
        'grpFieldsHeaderMessage
        '
        Me.grpFieldsHeaderMessage.BackColor = System.Drawing.Color.White
        Me.grpFieldsHeaderMessage.Controls.Add(Me.btnCc)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.btnTo)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.btnSendEmail)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtCc)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtTo)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblAttachments)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblSubject)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtSubject)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lstViewAttach)
        resources.ApplyResources(Me.grpFieldsHeaderMessage, "grpFieldsHeaderMessage")
        Me.grpFieldsHeaderMessage.Name = "grpFieldsHeaderMessage"
        Me.grpFieldsHeaderMessage.TabStop = False
        '
        'btnCc
        '
        Me.btnCc.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCc, "btnCc")
        Me.btnCc.Name = "btnCc"
        Me.btnCc.StateCommon.Border.Color1 = System.Drawing.Color.Gray
        Me.btnCc.StateCommon.Border.Color2 = System.Drawing.Color.Gray
        Me.btnCc.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnCc.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCc.StateCommon.Border.Rounding = 0
        Me.btnCc.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCc.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCc.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnCc.Values.Text = resources.GetString("btnCc.Values.Text")
        '
        'btnTo
        '
        Me.btnTo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTo, "btnTo")
        Me.btnTo.Name = "btnTo"
        Me.btnTo.StateCommon.Border.Color1 = System.Drawing.Color.Gray
        Me.btnTo.StateCommon.Border.Color2 = System.Drawing.Color.Gray
        Me.btnTo.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTo.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnTo.StateCommon.Border.Rounding = 0
    End Sub

End Class
