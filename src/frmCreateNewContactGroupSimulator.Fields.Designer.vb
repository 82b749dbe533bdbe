<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewContactGroupSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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

    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpFileLeftMenu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonSeparator
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tlpContact As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactCall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEmail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactProcedure As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRedirect As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsForwardGroup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAndClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnNotes As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnMembers As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactLargeSmall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactMarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSpecial As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripcmsHomeTagsFollowUp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsFollowUp7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsCategorize As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripcmsHomeTagsCategorize1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsCategorize6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsCategorize8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddMembers As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsAddMembers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsOutlookContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddressBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsNewEmailContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabInsert As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpInsert As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertEmbded As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnInsertBusinessCard As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnElement As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAttache As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnInsertSignature As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpInsertTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpInsertDiagrams As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnScreenShot As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnChart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPicture As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOnlinePic As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSmartArt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnShapes As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpInsertLinks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnHyperLink As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAreference As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpInsertTextMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnWordArt As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnQuickParts As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpInsertTextDetail2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnObject As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDropCap As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnDateTime As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpInsertSymbols As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSymbolsHorizontalLine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSymbolsFormula As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSymbolsSymbol As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tabFontFormat As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpTextFormat As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatClipboard As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatClipboardPaste As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatClipboardFormat As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatClipboardCut As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTextFormatClipboardCopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTextFormatStyle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatChangeStyle As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents glTextFormatStyle As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Friend WithEvents imgListStyleBox As System.Windows.Forms.ImageList
    Friend WithEvents tlpTextFormatFont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFontDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnGrowFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ddlFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ddlFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnShrinkFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChangeChar As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnClearFormating As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTextFormatFontDeatil2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnUnderLine As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnItalic As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnBold As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnStrikethrough As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatSubscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatSuperscript As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextHighlightColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents btnFontColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents tlpTextFormatParagraph As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraphDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatMultiLevelList As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatNumbering As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatBullets As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnDecreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnIncreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRtlDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnLtrDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatSort As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatParagraphMark As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tlpTextFormatParagraphDetail2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatAlignLeft As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatAlignCenter As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatAlignRight As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatAlignJustify As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatPargraphSpace As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatShading As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatButtomBorder As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpTextFormatEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSelect As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatEdit As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnReplace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tabReview As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpReview As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReviewAudit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReviewThesaurus As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewNumberOfWords As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewSpelling As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewResearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpReviewLanguage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReviewLanguage As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnReviewTranslation As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpActionBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRedo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpStatusBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPageNumber As System.Windows.Forms.Label
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents tlpBody As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpGroupName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents ColImage As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgMembers As System.Windows.Forms.ImageList
End Class
