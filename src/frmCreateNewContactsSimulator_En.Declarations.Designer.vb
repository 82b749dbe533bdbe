<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewContactsSimulator_En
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

    Friend WithEvents btnAddressBook As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAreference As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAttache As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnCertificates As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClipArt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnContactBusinessCard As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnContactLargeSmall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnContactPicture As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnDateTime As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDetail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDropCap As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnElement As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEmail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFields As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnHyperLink As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnInsertBusinessCard As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnInsertSignature As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnMore As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnObject As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPicture As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnQuickParts As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnRedirect As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnRedo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewLanguage As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnReviewNumberOfWords As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewResearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewSpelling As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewThesaurus As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReviewTranslation As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSaveAndClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAndNew As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnScreenShot As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnShapes As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSmartArt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSpecial As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSymbolsFormula As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnSymbolsHorizontalLine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSymbolsSymbol As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTextBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatChangeStyle As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatClipboardFormat As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatClipboardPaste As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnVerificationNames As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnWordArt As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsEmailAddress As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ddlTextFormatFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents imageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents imgHomeListIcons As System.Windows.Forms.ImageList
    Friend WithEvents imgListStyleBox As System.Windows.Forms.ImageList
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton4 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton5 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonCheckButton6 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonColorButton1 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents KryptonColorButton2 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents KryptonComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuImageSelect7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuMonthCalendar1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuMonthCalendar
    Friend WithEvents KryptonDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonDropButton2 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonGalleryRange3 As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents lblPageNumber As System.Windows.Forms.Label
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents ofdFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents svdFile1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tabContact As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabFontFormat As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabInsert As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpActionBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContact As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactCall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactLargeSmall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactMarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactNames As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactOptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactProcedure As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContactShowDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsert As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertDiagrams As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertEmbded As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertLinks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertSymbols As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertTextDetail2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertTextMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMessageBodyPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReview As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReviewAudit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReviewLanguage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpStatusBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormat As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatClipboard As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFontDeatil2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatFontDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraph As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraphDetail1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatParagraphDetail2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTextFormatStyle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripcmsEmailAddress1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsEmailAddress2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsEmailAddress3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryManager As ComponentFactory.Krypton.Toolkit.KryptonManager

End Class
