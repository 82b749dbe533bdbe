' Runs a message-editing form with a ribbon-style tab strip. The constructor records whether a new
' message is being written or an existing one updated, and the load and closing handlers branch on
' that state. For updates the message is filled in before the form is shown, and on closing the
' user is asked whether to save the edited fields through OutlookDB.UpdateMessage. Selecting the
' File tab stretches the tab control over the form. On that page the Info, Print and account
' buttons act as a mutually exclusive set, each swapping one user control into tlpMainPage.
Imports System.Drawing.Printing
Imports System.Data.SqlServerCe
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Word.Document
Imports Microsoft.Office.Core
Imports ITWordHelper.ITWord
Imports System.Object
Imports ComponentFactory.Krypton.Toolkit
Imports System.Text.UnicodeEncoding
Imports System.Threading
Imports ComponentFactory.Krypton.Ribbon

Partial Public Class frmCreateMessageSimulator
    Inherits KryptonForm

    ''' <summary>
    ''' Controls are declared WithEvents so the Handles clauses below can bind to them; btnInfo,
    ''' btnPrint and btnOfficeAccount are kept mutually exclusive by their click handlers.
    ''' </summary>
    Private WithEvents btnTextFormatNumbering As KryptonDropButton
    Private WithEvents btnTextFormatMultiLevelList As KryptonDropButton
    Friend WithEvents tlpTextFormatStyle As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnTextFormatChangeStyle As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents glTextFormatStyle As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Friend WithEvents imgListStyleBox As System.Windows.Forms.ImageList
    Friend WithEvents pnlTextFormatEdit As System.Windows.Forms.Panel
    Private WithEvents btnTextFormatEdit As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpReviewLanguage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpReviewAudit As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnReviewThesaurus As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReviewNumberOfWords As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReviewSpelling As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReviewResearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReviewLanguage As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnReviewTranslation As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatAlignCenter As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignRight As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignJustify As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatPargraphSpace As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatLtrDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatRtlDirection As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatShading As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatButtomBorder As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatSort As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatParagraphMark As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatAlignLeft As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnTextFormatIncreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnTextFormatBullets As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnTextFormatDecreaseIndent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents imgListIcons As System.Windows.Forms.ImageList
    Friend WithEvents tmrClipboard As System.Windows.Forms.Timer
    Friend WithEvents tlpFileLeftMenu As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnOfficeAccount As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonSeparator
    Private WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonButton

    Public Sub New(MessageState As eMessageState)
        objEx = New UnhandledExceptionRegister.cls_Exception()
        ' TempMessageState holds New until InitializeComponent has built the controls, and only
        ' then takes the caller's state.
        TempMessageState = eMessageState.[New]
        objEditor = New clsSimFont(Nothing, Nothing)
        strmsgTextColor = "Black"
        InitializeComponent()
        TempMessageState = MessageState
        ' In Update mode the message is loaded and the form shown from the constructor itself,
        ' which is why the Load handler skips FillMessage for this state and the fields are not
        ' filled twice.
        If TempMessageState = eMessageState.Update Then
            FillMessage()
            Me.Show()
        End If
    End Sub

    Private Sub frmCreateMessageSimulator_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only Update mode asks about saving; a new message closes with no prompt.
        If TempMessageState = eMessageState.Update Then
            Dim result As MsgBoxResult
            ' The prompt's language follows the current candidate's language setting, Arabic or
            ' otherwise English.
            If GlobalDeclarations.objGlobalCandidate.CAN_Language = Language.Arabic Then
                result = MsgBox("هل تريد الحفظ؟", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "تأكيد")
            Else
                result = MsgBox("Do you want to save?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm")
            End If
            If result = MsgBoxResult.Yes Then
                Dim strBody, strSubject As String
                Dim strTo As String = txtTo.Text
                ' The shared mdlVariables.intFolderID is overwritten with 8 before the call, so
                ' the message is stored with folder 8 and any later reader of that variable also
                ' sees 8.
                mdlVariables.intFolderID = 8
                ' Only the plain Text of the rich text box is saved; the colour is passed
                ' separately as strmsgTextColor, which starts as Black in the constructor.
                strBody = rtbMessageBody.Text
                strSubject = txtSubject.Text
                OutlookDB.UpdateMessage(mdlVariables.intMessageID, strTo, strAttachment, mdlVariables.intFolderID, strBody, strSubject, False, strmsgTextColor)
            ElseIf result = MsgBoxResult.No Then
                ' Answering No cancels the close event and disposes the form directly instead.
                e.Cancel = True
                Dispose()
                Return
            End If
        End If
    End Sub

    Private Sub frmCreateMessageSimulator_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mdlVariables.intFollowUp = 1
            tabCtrlMainMenu.SelectedIndex = 1
            SetSizeOfMe()
            ' GetText returns an empty string when the clipboard holds no text, so non-text
            ' clipboard data also leaves both paste buttons disabled.
            If My.Computer.Clipboard.GetText() = "" Then
                btnPaste.Enabled = False
                btnTextFormatClipboardPaste.Enabled = False
            End If
            ' New clears the body, Update was already filled by the constructor, and any other
            ' state is filled here.
            If TempMessageState = eMessageState.[New] Then
                rtbMessageBody.Text = ""
            ElseIf TempMessageState <> eMessageState.Update Then
                FillMessage()
            End If
            grpFieldsHeaderMessage.Height = 100
        Catch ex As Exception
            ' Every handler prefixes its message with its own number, 1 to 5, so the logged text
            ' shows which handler failed.
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub tabCtrlMainMenu_Selected(sender As Object, e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            Dim navigator As ComponentFactory.Krypton.Docking.KryptonDockableNavigator = CType(sender, ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            ' The File page stretches the navigator to the form height less 40 pixels, e.g. a
            ' 700-pixel form gives 660, while any other page shrinks it back to a 116-pixel strip.
            If navigator.SelectedPage.Name = "tabFile" Then
                navigator.Height = Me.Height - 40
                ' All three page buttons are cleared first, so btnInfo_Click takes its else branch
                ' and re-checks Info, making Info the page shown each time File is opened.
                btnClose.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                btnInfo_Click(sender, e)
            Else
                navigator.Height = 116
            End If
            navigator.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Dim ucInfo As UserControlInfo_SubForm
        Dim ctrl As Control
        Dim i As Integer
        Try
            ' The button never ends unchecked: when checked it clears the other two, and when
            ' unchecked it is checked back.
            If btnInfo.Checked Then
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnInfo.Checked = True
            End If
            ucInfo = New UserControlInfo_SubForm()
            ' Every control after index 0 is removed, from the end backwards so removals don't
            ' shift indices still to be visited; e.g. with 3 controls, i runs 2 then 1 and only
            ' index 0 stays. Each removed control is disposed since nothing holds it any more.
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            ' A fresh user control is created on each click, so the page is rebuilt instead of
            ' reused.
            tlpMainPage.Controls.Add(ucInfo)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim ucPrint As UserControlPrint_SubForm
        Dim ctrl As Control
        Dim i As Integer
        Try
            ' Same exclusive-check pattern as Info, here making Print the only checked page
            ' button.
            If btnPrint.Checked Then
                btnInfo.Checked = False
                btnOfficeAccount.Checked = False
            Else
                btnPrint.Checked = True
            End If
            ucPrint = New UserControlPrint_SubForm()
            ' Same backwards removal as in btnInfo_Click, keeping only the control at index 0.
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucPrint)
            ' The print page's own print and options buttons are disabled after it is added, so
            ' the page opens with both unusable.
            ucPrint.btnUserControlPrint.Enabled = False
            ucPrint.btnUserControlPrintOption.Enabled = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    Private Sub btnOfficeAccount_Click(sender As Object, e As EventArgs) Handles btnOfficeAccount.Click
        Dim ucInstructions As UserControlInstructions_SubForm
        Dim ctrl As Control
        Dim i As Integer
        Try
            ' Same pattern again, making the account button the checked one and replacing the page
            ' with the instructions control.
            If btnOfficeAccount.Checked Then
                btnInfo.Checked = False
                btnPrint.Checked = False
            Else
                btnOfficeAccount.Checked = True
            End If
            ucInstructions = New UserControlInstructions_SubForm()
            If tlpMainPage.Controls.Count > 1 Then
                For i = tlpMainPage.Controls.Count - 1 To 1 Step -1
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucInstructions)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub
End Class
