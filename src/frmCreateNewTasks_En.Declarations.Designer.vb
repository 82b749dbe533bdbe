<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewTasks_En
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

    Friend WithEvents SplitContainerMessageBody As System.Windows.Forms.SplitContainer
    Friend WithEvents rtbTaskDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlGroupMessageDetails As System.Windows.Forms.Panel
    Friend WithEvents grpMessageDetails As System.Windows.Forms.GroupBox
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpFileLeftMenu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOfficeAccount As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonSeparator
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tabContact As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpTask As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTags As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsCategorize As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripcmsHomeTagsCategorize1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsCategorize3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsCategorize8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsCategorize9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlpTagsSub As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnLowImportance As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPrivate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnHighImportance As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRecurr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTaskActions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnForward As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAndClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpAppoShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTaskDetails As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnShowTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpManageTask As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSendReport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAssignTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnMarkComplete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnZoom As ComponentFactory.Krypton.Toolkit.KryptonButton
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
    Friend WithEvents btnClipArt As ComponentFactory.Krypton.Toolkit.KryptonButton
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
    Friend WithEvents btnSymbolsFormula As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSymbolsSymbol As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSymbolsHorizontalLine As ComponentFactory.Krypton.Toolkit.KryptonButton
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
    Friend WithEvents galConTextFormatStyle As ComponentFactory.Krypton.Ribbon.KryptonGallery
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
    Friend WithEvents btnTextFormatAlignCenter As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatAlignJustify As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatPargraphSpace As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatShading As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatButtomBorder As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatAlignRight As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatAlignLeft As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tlpTextFormatEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSelect As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatEdit As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnReplace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tabReview As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpReview As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReviewAudit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReviewThesaurus As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewSpelling As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewNumberOfWords As ComponentFactory.Krypton.Toolkit.KryptonButton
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
    Friend WithEvents tlpMessageGroup As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMeesageBody As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderMessage As System.Windows.Forms.Panel
    Friend WithEvents grpFieldsHeaderMessage As System.Windows.Forms.GroupBox
    Friend WithEvents dtpReminderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents nComplete As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblComplete As System.Windows.Forms.Label
    Friend WithEvents lblOwnerVal As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents btnReminderAudio As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblProirity As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmbReminderTime As System.Windows.Forms.ComboBox
    Friend WithEvents txtReminderDate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnsaReminderDate As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents chkReminder As System.Windows.Forms.CheckBox
    Friend WithEvents txtDueDate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnsaDueDate As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnsaStartDate As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label

End Class
