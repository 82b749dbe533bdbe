<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewContactsSimulator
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

    Friend WithEvents cmsEmailAddress As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripcmsEmailAddress1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsEmailAddress2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsEmailAddress3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents KryManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpFileLeftMenu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnHelp As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tabContact As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpContact As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactProcedure As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRedirect As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSaveAndNew As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAndClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDetail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnGeneral As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactShowDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnFields As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactNames As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnVerificationNames As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddressBook As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactCall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactOptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactLargeSmall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnContactLargeSmall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpContactMarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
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
    Friend WithEvents tlpInsertLinks As System.Windows.Forms.TableLayoutPanel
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
    Friend WithEvents btnSymbolsSymbol As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSymbolsFormula As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tabFontFormat As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpTextFormat As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatClipboard As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatClipboardPaste As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatClipboardFormat As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tlpTextFormatStyle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTextFormatChangeStyle As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents imgListStyleBox As System.Windows.Forms.ImageList
    Friend WithEvents tlpTextFormatFont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFontDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFontDeatil2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraph As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraphDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraphDetail2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatEdit As System.Windows.Forms.TableLayoutPanel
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
    Friend WithEvents tolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ddlTextFormatFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ddlTextFormatFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton4 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton5 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton6 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonColorButton1 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents KryptonColorButton2 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonDropButton2 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpMessageBodyPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonGallery1 As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Friend WithEvents KryptonGalleryRange3 As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonContextMenuItems4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ofdFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents svdFile1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonContextMenuImageSelect1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuImageSelect2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuMonthCalendar1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuMonthCalendar
    Friend WithEvents KryptonContextMenuImageSelect4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems13 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuImageSelect7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems15 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuImageSelect8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuItems18 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuImageSelect5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents imgHomeListIcons As System.Windows.Forms.ImageList
End Class
