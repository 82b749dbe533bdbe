<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewTasks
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
    Friend WithEvents tabTask As ComponentFactory.Krypton.Navigator.KryptonPage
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
    Friend WithEvents tabReview As ComponentFactory.Krypton.Navigator.KryptonPage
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
End Class
