Partial Class frmCreateNewِMeeting
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateNewِMeeting))
        Dim ToolStripItem_cmsHomeTagsFollowUp() As System.Windows.Forms.ToolStripItem
        '
        'btnTextFormatParagraphMark.Values
        '
        CType(Me.btnTextFormatParagraphMark, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("btnTextFormatParagraphMark.Values.Text")
        '
        'tlpTextFormatParagraphDetail2
        '
        resources.ApplyResources(Me.tlpTextFormatParagraphDetail2, "tlpTextFormatParagraphDetail2")
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatAlignCenter, 0, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatAlignJustify, 3, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatPargraphSpace, 4, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatShading, 5, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatButtomBorder, 6, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatAlignRight, 2, 0)
        Me.tlpTextFormatParagraphDetail2.Controls.Add(Me.btnTextFormatAlignLeft, 0, 0)
        Me.tlpTextFormatParagraphDetail2.Name = "tlpTextFormatParagraphDetail2"
        '
        'btnTextFormatAlignCenter
        '
        CType(Me.btnTextFormatAlignCenter, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatAlignCenter, "btnTextFormatAlignCenter")
        Me.btnTextFormatAlignCenter.Name = "btnTextFormatAlignCenter"
        CType(Me.btnTextFormatAlignCenter, ComponentFactory.Krypton.Toolkit.KryptonButton).StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatAlignCenter, resources.GetString("btnTextFormatAlignCenter.ToolTip"))
        CType(Me.btnTextFormatAlignCenter, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_AlignCenter13
        CType(Me.btnTextFormatAlignCenter, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("btnTextFormatAlignCenter.Values.Text")
        '
        'btnTextFormatAlignJustify
        '
        Me.btnTextFormatAlignJustify.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatAlignJustify, "btnTextFormatAlignJustify")
        Me.btnTextFormatAlignJustify.Name = "btnTextFormatAlignJustify"
        Me.tolTip.SetToolTip(Me.btnTextFormatAlignJustify, resources.GetString("btnTextFormatAlignJustify.ToolTip"))
        Me.btnTextFormatAlignJustify.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_Justify13
        Me.btnTextFormatAlignJustify.Values.Text = resources.GetString("btnTextFormatAlignJustify.Values.Text")
        '
        'btnTextFormatPargraphSpace
        '
        Me.btnTextFormatPargraphSpace.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatPargraphSpace, "btnTextFormatPargraphSpace")
        Me.btnTextFormatPargraphSpace.Name = "btnTextFormatPargraphSpace"
        Me.tolTip.SetToolTip(Me.btnTextFormatPargraphSpace, resources.GetString("btnTextFormatPargraphSpace.ToolTip"))
        Me.btnTextFormatPargraphSpace.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_LinePargSpacing13
        Me.btnTextFormatPargraphSpace.Values.Text = resources.GetString("btnTextFormatPargraphSpace.Values.Text")
        '
        'btnTextFormatShading
        '
        Me.btnTextFormatShading.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatShading, "btnTextFormatShading")
        Me.btnTextFormatShading.Name = "btnTextFormatShading"
        Me.tolTip.SetToolTip(Me.btnTextFormatShading, resources.GetString("btnTextFormatShading.ToolTip"))
        Me.btnTextFormatShading.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_Shading13
        Me.btnTextFormatShading.Values.Text = resources.GetString("btnTextFormatShading.Values.Text")
        '
        'btnTextFormatButtomBorder
        '
        Me.btnTextFormatButtomBorder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatButtomBorder, "btnTextFormatButtomBorder")
        Me.btnTextFormatButtomBorder.Name = "btnTextFormatButtomBorder"
        Me.tolTip.SetToolTip(Me.btnTextFormatButtomBorder, resources.GetString("btnTextFormatButtomBorder.ToolTip"))
        Me.btnTextFormatButtomBorder.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_Borders13
        Me.btnTextFormatButtomBorder.Values.Text = resources.GetString("btnTextFormatButtomBorder.Values.Text")
        '
        'btnTextFormatAlignRight
        '
        CType(Me.btnTextFormatAlignRight, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatAlignRight, "btnTextFormatAlignRight")
        Me.btnTextFormatAlignRight.Name = "btnTextFormatAlignRight"
        CType(Me.btnTextFormatAlignRight, ComponentFactory.Krypton.Toolkit.KryptonButton).StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.tolTip.SetToolTip(Me.btnTextFormatAlignRight, resources.GetString("btnTextFormatAlignRight.ToolTip"))
        CType(Me.btnTextFormatAlignRight, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_AlignRight13
        CType(Me.btnTextFormatAlignRight, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("btnTextFormatAlignRight.Values.Text")
        '
        'btnTextFormatAlignLeft
        '
        CType(Me.btnTextFormatAlignLeft, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatAlignLeft, "btnTextFormatAlignLeft")
        Me.btnTextFormatAlignLeft.Name = "btnTextFormatAlignLeft"
        Me.tolTip.SetToolTip(Me.btnTextFormatAlignLeft, resources.GetString("btnTextFormatAlignLeft.ToolTip"))
        CType(Me.btnTextFormatAlignLeft, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TestFormat_AlignLeft13
        CType(Me.btnTextFormatAlignLeft, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("btnTextFormatAlignLeft.Values.Text")
        '
        'tlpTextFormatEdit
        '
        resources.ApplyResources(Me.tlpTextFormatEdit, "tlpTextFormatEdit")
        Me.tlpTextFormatEdit.Controls.Add(Me.btnReplace, 0, 1)
        Me.tlpTextFormatEdit.Controls.Add(Me.btnTextFormatEdit, 0, 0)
        Me.tlpTextFormatEdit.Controls.Add(Me.btnSelect, 0, 2)
        Me.tlpTextFormatEdit.Name = "tlpTextFormatEdit"
        '
        'btnReplace
        '
        Me.btnReplace.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReplace, "btnReplace")
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReplace.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.btnReplace.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnReplace, resources.GetString("btnReplace.ToolTip"))
        Me.btnReplace.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Replace13
        Me.btnReplace.Values.Text = resources.GetString("btnReplace.Values.Text")
        '
        'btnTextFormatEdit
        '
        Me.btnTextFormatEdit.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnTextFormatEdit, "btnTextFormatEdit")
        Me.btnTextFormatEdit.Name = "btnTextFormatEdit"
        Me.btnTextFormatEdit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatEdit.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatEdit.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatEdit.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTextFormatEdit.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTextFormatEdit.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2, -1, -2, -2)
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTextFormatEdit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnTextFormatEdit, resources.GetString("btnTextFormatEdit.ToolTip"))
        Me.btnTextFormatEdit.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Find13
        Me.btnTextFormatEdit.Values.Text = resources.GetString("btnTextFormatEdit.Values.Text")
        '
        'btnSelect
        '
        Me.btnSelect.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnSelect, "btnSelect")
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSelect.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnSelect.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSelect.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSelect.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSelect.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnSelect.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSelect.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSelect.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnSelect, resources.GetString("btnSelect.ToolTip"))
        Me.btnSelect.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Select13
        Me.btnSelect.Values.Text = resources.GetString("btnSelect.Values.Text")
        '
        'tabReview
        '
        Me.tabReview.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabReview.Controls.Add(Me.tlpReview)
        Me.tabReview.Flags = 65534
        Me.tabReview.LastVisibleSet = True
        Me.tabReview.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabReview.Name = "tabReview"
        resources.ApplyResources(Me.tabReview, "tabReview")
        Me.tabReview.UniqueName = "096B52704C7947FC8B85C41A2EAEBB70"
        '
        'tlpReview
        '
        Me.tlpReview.BackColor = System.Drawing.Color.Transparent
        Me.tlpReview.BackgroundImage = Global.FenlaNia.My.Resources.Resources.Outlook_Message_Review_Empty_bgAr13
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
        Me.btnReviewThesaurus.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_Thesaurus13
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
        Me.btnReviewNumberOfWords.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_WordCount13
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
        Me.btnReviewSpelling.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_SpellingandGrammar13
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
        Me.btnReviewResearch.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_Research13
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
        Me.btnReviewLanguage.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_Language3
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
        Me.btnReviewTranslation.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Review_Translate13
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
        Me.tlpStatusBar.BackColor = System.Drawing.Color.White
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
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.tlpMessageGroup)
        resources.ApplyResources(Me.PanelMain, "PanelMain")
        Me.PanelMain.Name = "PanelMain"
        '
        'tlpMessageGroup
        '
        Me.tlpMessageGroup.BackColor = System.Drawing.Color.White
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
        Me.grpFieldsHeaderMessage.Controls.Add(Me.btnSendEmail)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.btnTo)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtTo)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.chbAllDayEvent)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtEndDate)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtStartDate)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.cmbEndTime)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.cmbStartTime)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.dtpEnd)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.dtpStart)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblEndTime)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblStartTime)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtLocation)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblLocation)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.lblSubject)
        Me.grpFieldsHeaderMessage.Controls.Add(Me.txtSubject)
        resources.ApplyResources(Me.grpFieldsHeaderMessage, "grpFieldsHeaderMessage")
        Me.grpFieldsHeaderMessage.Name = "grpFieldsHeaderMessage"
        Me.grpFieldsHeaderMessage.TabStop = False
        '
        'btnSendEmail
        '
        Me.btnSendEmail.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnSendEmail, "btnSendEmail")
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.StateCommon.Border.Color1 = System.Drawing.Color.Gray
        Me.btnSendEmail.StateCommon.Border.Color2 = System.Drawing.Color.Gray
        Me.btnSendEmail.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSendEmail.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSendEmail.StateCommon.Border.Rounding = 0
        Me.btnSendEmail.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSendEmail.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendEmail.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, 15)
        Me.btnSendEmail.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.btnSendEmail.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSendEmail.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_Send13
        Me.btnSendEmail.Values.Text = resources.GetString("btnSendEmail.Values.Text")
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
        Me.btnTo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTo.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTo.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnTo.Values.Text = resources.GetString("btnTo.Values.Text")
        '
        'txtTo
        '
        Me.txtTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        resources.ApplyResources(Me.txtTo, "txtTo")
        Me.txtTo.Name = "txtTo"
        '
        'chbAllDayEvent
        '
        resources.ApplyResources(Me.chbAllDayEvent, "chbAllDayEvent")
        Me.chbAllDayEvent.Name = "chbAllDayEvent"
        Me.chbAllDayEvent.UseVisualStyleBackColor = True
        '
        'txtEndDate
        '
        Me.txtEndDate.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnsaEndDate})
        resources.ApplyResources(Me.txtEndDate, "txtEndDate")
        Me.txtEndDate.Name = "txtEndDate"
        '
        'btnsaEndDate
        '
        Me.btnsaEndDate.Image = Global.FenlaNia.My.Resources.Resources.Outlook_New_Appointment_DateTime
        Me.btnsaEndDate.UniqueName = "2051978C134B4C43F38230B3C02C9C81"
        '
        'txtStartDate
        '
        Me.txtStartDate.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnsaStartDate})
        resources.ApplyResources(Me.txtStartDate, "txtStartDate")
        Me.txtStartDate.Name = "txtStartDate"
        '
        'btnsaStartDate
        '
        Me.btnsaStartDate.Image = Global.FenlaNia.My.Resources.Resources.Outlook_New_Appointment_DateTime
        Me.btnsaStartDate.UniqueName = "2051978C134B4C43F38230B3C02C9C81"
        '
        'cmbEndTime
        '
        Me.cmbEndTime.FormattingEnabled = True
        Me.cmbEndTime.Items.AddRange(New Object() {resources.GetString("cmbEndTime.Items"), resources.GetString("cmbEndTime.Items1"), resources.GetString("cmbEndTime.Items2"), resources.GetString("cmbEndTime.Items3"), resources.GetString("cmbEndTime.Items4"), resources.GetString("cmbEndTime.Items5"), resources.GetString("cmbEndTime.Items6"), resources.GetString("cmbEndTime.Items7"), resources.GetString("cmbEndTime.Items8"), resources.GetString("cmbEndTime.Items9"), resources.GetString("cmbEndTime.Items10"), resources.GetString("cmbEndTime.Items11"), resources.GetString("cmbEndTime.Items12"), resources.GetString("cmbEndTime.Items13"), resources.GetString("cmbEndTime.Items14"), resources.GetString("cmbEndTime.Items15"), resources.GetString("cmbEndTime.Items16"), resources.GetString("cmbEndTime.Items17"), resources.GetString("cmbEndTime.Items18"), resources.GetString("cmbEndTime.Items19"), resources.GetString("cmbEndTime.Items20"), resources.GetString("cmbEndTime.Items21"), resources.GetString("cmbEndTime.Items22"), resources.GetString("cmbEndTime.Items23"), resources.GetString("cmbEndTime.Items24"), resources.GetString("cmbEndTime.Items25"), resources.GetString("cmbEndTime.Items26"), resources.GetString("cmbEndTime.Items27"), resources.GetString("cmbEndTime.Items28"), resources.GetString("cmbEndTime.Items29"), resources.GetString("cmbEndTime.Items30"), resources.GetString("cmbEndTime.Items31"), resources.GetString("cmbEndTime.Items32"), resources.GetString("cmbEndTime.Items33"), resources.GetString("cmbEndTime.Items34"), resources.GetString("cmbEndTime.Items35"), resources.GetString("cmbEndTime.Items36"), resources.GetString("cmbEndTime.Items37"), resources.GetString("cmbEndTime.Items38"), resources.GetString("cmbEndTime.Items39"), resources.GetString("cmbEndTime.Items40"), resources.GetString("cmbEndTime.Items41"), resources.GetString("cmbEndTime.Items42"), resources.GetString("cmbEndTime.Items43"), resources.GetString("cmbEndTime.Items44"), resources.GetString("cmbEndTime.Items45"), resources.GetString("cmbEndTime.Items46"), resources.GetString("cmbEndTime.Items47")})
        resources.ApplyResources(Me.cmbEndTime, "cmbEndTime")
        Me.cmbEndTime.Name = "cmbEndTime"
        '
        'cmbStartTime
        '
        Me.cmbStartTime.FormattingEnabled = True
        Me.cmbStartTime.Items.AddRange(New Object() {resources.GetString("cmbStartTime.Items"), resources.GetString("cmbStartTime.Items1"), resources.GetString("cmbStartTime.Items2"), resources.GetString("cmbStartTime.Items3"), resources.GetString("cmbStartTime.Items4"), resources.GetString("cmbStartTime.Items5"), resources.GetString("cmbStartTime.Items6"), resources.GetString("cmbStartTime.Items7"), resources.GetString("cmbStartTime.Items8"), resources.GetString("cmbStartTime.Items9"), resources.GetString("cmbStartTime.Items10"), resources.GetString("cmbStartTime.Items11"), resources.GetString("cmbStartTime.Items12"), resources.GetString("cmbStartTime.Items13"), resources.GetString("cmbStartTime.Items14"), resources.GetString("cmbStartTime.Items15"), resources.GetString("cmbStartTime.Items16"), resources.GetString("cmbStartTime.Items17"), resources.GetString("cmbStartTime.Items18"), resources.GetString("cmbStartTime.Items19"), resources.GetString("cmbStartTime.Items20"), resources.GetString("cmbStartTime.Items21"), resources.GetString("cmbStartTime.Items22"), resources.GetString("cmbStartTime.Items23"), resources.GetString("cmbStartTime.Items24"), resources.GetString("cmbStartTime.Items25"), resources.GetString("cmbStartTime.Items26"), resources.GetString("cmbStartTime.Items27"), resources.GetString("cmbStartTime.Items28"), resources.GetString("cmbStartTime.Items29"), resources.GetString("cmbStartTime.Items30"), resources.GetString("cmbStartTime.Items31"), resources.GetString("cmbStartTime.Items32"), resources.GetString("cmbStartTime.Items33"), resources.GetString("cmbStartTime.Items34"), resources.GetString("cmbStartTime.Items35"), resources.GetString("cmbStartTime.Items36"), resources.GetString("cmbStartTime.Items37"), resources.GetString("cmbStartTime.Items38"), resources.GetString("cmbStartTime.Items39"), resources.GetString("cmbStartTime.Items40"), resources.GetString("cmbStartTime.Items41"), resources.GetString("cmbStartTime.Items42"), resources.GetString("cmbStartTime.Items43"), resources.GetString("cmbStartTime.Items44"), resources.GetString("cmbStartTime.Items45"), resources.GetString("cmbStartTime.Items46"), resources.GetString("cmbStartTime.Items47")})
        resources.ApplyResources(Me.cmbStartTime, "cmbStartTime")
        Me.cmbStartTime.Name = "cmbStartTime"
        '
        'dtpEnd
        '
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpEnd, "dtpEnd")
        Me.dtpEnd.Name = "dtpEnd"
        '
        'dtpStart
        '
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpStart, "dtpStart")
        Me.dtpStart.Name = "dtpStart"
        '
        'lblEndTime
        '
        resources.ApplyResources(Me.lblEndTime, "lblEndTime")
        Me.lblEndTime.ForeColor = System.Drawing.Color.Black
        Me.lblEndTime.Name = "lblEndTime"
        '
        'lblStartTime
        '
        resources.ApplyResources(Me.lblStartTime, "lblStartTime")
        Me.lblStartTime.ForeColor = System.Drawing.Color.Black
        Me.lblStartTime.Name = "lblStartTime"
        '
        'txtLocation
        '
        Me.txtLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.Name = "txtLocation"
        '
        'lblLocation
        '
        resources.ApplyResources(Me.lblLocation, "lblLocation")
        Me.lblLocation.Name = "lblLocation"
        '
        'lblSubject
        '
        resources.ApplyResources(Me.lblSubject, "lblSubject")
        Me.lblSubject.ForeColor = System.Drawing.Color.Black
        Me.lblSubject.Name = "lblSubject"
        '
        'txtSubject
        '
        resources.ApplyResources(Me.txtSubject, "txtSubject")
        Me.txtSubject.Name = "txtSubject"
        '
        'cmsHomeTagsFollowUp
        '
        Me.cmsHomeTagsFollowUp.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmsHomeTagsFollowUp, "cmsHomeTagsFollowUp")
        ToolStripItem_cmsHomeTagsFollowUp = New System.Windows.Forms.ToolStripItem(10) {}
        ToolStripItem_cmsHomeTagsFollowUp(0) = Me.ToolStripMenuItem23
        ToolStripItem_cmsHomeTagsFollowUp(1) = Me.ToolStripMenuItem24
        ToolStripItem_cmsHomeTagsFollowUp(2) = Me.ToolStripMenuItem25
        ToolStripItem_cmsHomeTagsFollowUp(3) = Me.ToolStripMenuItem26
        ToolStripItem_cmsHomeTagsFollowUp(4) = Me.ToolStripMenuItem27
        ToolStripItem_cmsHomeTagsFollowUp(5) = Me.ToolStripMenuItem28
        ToolStripItem_cmsHomeTagsFollowUp(6) = Me.ToolStripSeparator1
        ToolStripItem_cmsHomeTagsFollowUp(7) = Me.ToolStripMenuItem29
        ToolStripItem_cmsHomeTagsFollowUp(8) = Me.ToolStripMenuItem30
        ToolStripItem_cmsHomeTagsFollowUp(9) = Me.ToolStripMenuItem31
        ToolStripItem_cmsHomeTagsFollowUp(10) = Me.ToolStripMenuItem32
        Me.cmsHomeTagsFollowUp.Items.AddRange(ToolStripItem_cmsHomeTagsFollowUp)
        Me.cmsHomeTagsFollowUp.Name = "cmsHomeClean"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem23.Image = Global.FenlaNia.My.Resources.Resources.FollowUpToday13
        resources.ApplyResources(Me.ToolStripMenuItem23, "ToolStripMenuItem23")
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem24.Image = Global.FenlaNia.My.Resources.Resources.FollowUpTommorrow13
        resources.ApplyResources(Me.ToolStripMenuItem24, "ToolStripMenuItem24")
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Image = Global.FenlaNia.My.Resources.Resources.FollowUpThisWeek13
        resources.ApplyResources(Me.ToolStripMenuItem25, "ToolStripMenuItem25")
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Image = Global.FenlaNia.My.Resources.Resources.FollowUpNextWeek13
        resources.ApplyResources(Me.ToolStripMenuItem26, "ToolStripMenuItem26")
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Image = Global.FenlaNia.My.Resources.Resources.FollowUpNoDate13
        resources.ApplyResources(Me.ToolStripMenuItem27, "ToolStripMenuItem27")
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Image = Global.FenlaNia.My.Resources.Resources.FollowUpCustom13
        resources.ApplyResources(Me.ToolStripMenuItem28, "ToolStripMenuItem28")
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Image = Global.FenlaNia.My.Resources.Resources.FollowUpReminder13
        resources.ApplyResources(Me.ToolStripMenuItem29, "ToolStripMenuItem29")
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Image = Global.FenlaNia.My.Resources.Resources.FollowUpMarkcoplete13
        resources.ApplyResources(Me.ToolStripMenuItem30, "ToolStripMenuItem30")
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        resources.ApplyResources(Me.ToolStripMenuItem31, "ToolStripMenuItem31")
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        resources.ApplyResources(Me.ToolStripMenuItem32, "ToolStripMenuItem32")
        '
        'tolTip
        '
        Me.tolTip.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.tolTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        '
        'ddlTextFormatFontSize
        '
        resources.ApplyResources(Me.ddlTextFormatFontSize, "ddlTextFormatFontSize")
        Me.ddlTextFormatFontSize.DropDownWidth = 42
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
        'KryptonComboBox1
        '
        resources.ApplyResources(Me.KryptonComboBox1, "KryptonComboBox1")
        Me.KryptonComboBox1.DropDownWidth = 42
        Me.KryptonComboBox1.Name = "KryptonComboBox1"
        Me.tolTip.SetToolTip(Me.KryptonComboBox1, resources.GetString("KryptonComboBox1.ToolTip"))
        '
        'KryptonComboBox2
        '
        resources.ApplyResources(Me.KryptonComboBox2, "KryptonComboBox2")
        Me.KryptonComboBox2.DropDownWidth = 104
        Me.KryptonComboBox2.Items.AddRange(New Object() {resources.GetString("KryptonComboBox2.Items"), resources.GetString("KryptonComboBox2.Items1"), resources.GetString("KryptonComboBox2.Items2"), resources.GetString("KryptonComboBox2.Items3"), resources.GetString("KryptonComboBox2.Items4")})
        Me.KryptonComboBox2.Name = "KryptonComboBox2"
        Me.tolTip.SetToolTip(Me.KryptonComboBox2, resources.GetString("KryptonComboBox2.ToolTip"))
        '
        'KryptonButton5
        '
        Me.KryptonButton5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton5, "KryptonButton5")
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.tolTip.SetToolTip(Me.KryptonButton5, resources.GetString("KryptonButton5.ToolTip"))
        Me.KryptonButton5.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_ClearAllFormatting13
        Me.KryptonButton5.Values.Text = resources.GetString("KryptonButton5.Values.Text")
        '
        'KryptonCheckButton1
        '
        CType(Me.KryptonCheckButton1, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton1, "KryptonCheckButton1")
        Me.KryptonCheckButton1.Name = "KryptonCheckButton1"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton1, resources.GetString("KryptonCheckButton1.ToolTip"))
        CType(Me.KryptonCheckButton1, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = CType(resources.GetObject("KryptonCheckButton1.Values.Image"), System.Drawing.Image)
        CType(Me.KryptonCheckButton1, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton1.Values.Text")
        '
        'KryptonCheckButton2
        '
        CType(Me.KryptonCheckButton2, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton2, "KryptonCheckButton2")
        Me.KryptonCheckButton2.Name = "KryptonCheckButton2"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton2, resources.GetString("KryptonCheckButton2.ToolTip"))
        CType(Me.KryptonCheckButton2, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = CType(resources.GetObject("KryptonCheckButton2.Values.Image"), System.Drawing.Image)
        CType(Me.KryptonCheckButton2, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton2.Values.Text")
        '
        'KryptonCheckButton3
        '
        CType(Me.KryptonCheckButton3, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton3, "KryptonCheckButton3")
        Me.KryptonCheckButton3.Name = "KryptonCheckButton3"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton3, resources.GetString("KryptonCheckButton3.ToolTip"))
        CType(Me.KryptonCheckButton3, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = CType(resources.GetObject("KryptonCheckButton3.Values.Image"), System.Drawing.Image)
        CType(Me.KryptonCheckButton3, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton3.Values.Text")
        '
        'KryptonCheckButton4
        '
        CType(Me.KryptonCheckButton4, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton4, "KryptonCheckButton4")
        Me.KryptonCheckButton4.Name = "KryptonCheckButton4"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton4, resources.GetString("KryptonCheckButton4.ToolTip"))
        CType(Me.KryptonCheckButton4, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Strike13
        CType(Me.KryptonCheckButton4, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton4.Values.Text")
        '
        'KryptonCheckButton5
        '
        CType(Me.KryptonCheckButton5, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton5, "KryptonCheckButton5")
        Me.KryptonCheckButton5.Name = "KryptonCheckButton5"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton5, resources.GetString("KryptonCheckButton5.ToolTip"))
        CType(Me.KryptonCheckButton5, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Subscript113
        CType(Me.KryptonCheckButton5, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton5.Values.Text")
        '
        'KryptonCheckButton6
        '
        CType(Me.KryptonCheckButton6, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonCheckButton6, "KryptonCheckButton6")
        Me.KryptonCheckButton6.Name = "KryptonCheckButton6"
        Me.tolTip.SetToolTip(Me.KryptonCheckButton6, resources.GetString("KryptonCheckButton6.ToolTip"))
        CType(Me.KryptonCheckButton6, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_Subscript113
        CType(Me.KryptonCheckButton6, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = resources.GetString("KryptonCheckButton6.Values.Text")
        '
        'KryptonButton6
        '
        Me.KryptonButton6.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton6, "KryptonButton6")
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.tolTip.SetToolTip(Me.KryptonButton6, resources.GetString("KryptonButton6.ToolTip"))
        Me.KryptonButton6.Values.Image = CType(resources.GetObject("KryptonButton6.Values.Image"), System.Drawing.Image)
        Me.KryptonButton6.Values.Text = resources.GetString("KryptonButton6.Values.Text")
        '
        'KryptonColorButton1
        '
        Me.KryptonColorButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonColorButton1, "KryptonColorButton1")
        Me.KryptonColorButton1.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonColorButton1.Name = "KryptonColorButton1"
        Me.KryptonColorButton1.SelectedColor = System.Drawing.Color.Transparent
        Me.tolTip.SetToolTip(Me.KryptonColorButton1, resources.GetString("KryptonColorButton1.ToolTip"))
        Me.KryptonColorButton1.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_FontColor13
        Me.KryptonColorButton1.Values.Text = resources.GetString("KryptonColorButton1.Values.Text")
        '
        'KryptonColorButton2
        '
        Me.KryptonColorButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonColorButton2, "KryptonColorButton2")
        Me.KryptonColorButton2.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonColorButton2.Name = "KryptonColorButton2"
        Me.KryptonColorButton2.SelectedColor = System.Drawing.Color.Transparent
        Me.tolTip.SetToolTip(Me.KryptonColorButton2, resources.GetString("KryptonColorButton2.ToolTip"))
        Me.KryptonColorButton2.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_HightLight13
        Me.KryptonColorButton2.Values.Text = resources.GetString("KryptonColorButton2.Values.Text")
        '
        'KryptonButton7
        '
        Me.KryptonButton7.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton7, "KryptonButton7")
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.tolTip.SetToolTip(Me.KryptonButton7, resources.GetString("KryptonButton7.ToolTip"))
        Me.KryptonButton7.Values.Image = CType(resources.GetObject("KryptonButton7.Values.Image"), System.Drawing.Image)
        Me.KryptonButton7.Values.Text = resources.GetString("KryptonButton7.Values.Text")
        '
        'KryptonDropButton2
        '
        Me.KryptonDropButton2.AllowDrop = True
        Me.KryptonDropButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonDropButton2, "KryptonDropButton2")
        Me.KryptonDropButton2.Name = "KryptonDropButton2"
        Me.tolTip.SetToolTip(Me.KryptonDropButton2, resources.GetString("KryptonDropButton2.ToolTip"))
        Me.KryptonDropButton2.Values.Image = Global.FenlaNia.My.Resources.Resources.Message_TextFormat_RichText13
        Me.KryptonDropButton2.Values.Text = resources.GetString("KryptonDropButton2.Values.Text")
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton1, "KryptonButton1")
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.Values.Image = Global.FenlaNia.My.Resources.Resources.MessageOpen_Delete13
        Me.KryptonButton1.Values.Text = resources.GetString("KryptonButton1.Values.Text")
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
    End Sub

End Class
