Partial Class frmCreateMessageSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateMessageSimulator))
        Me.btnTo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTo.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTo.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnTo.Values.Text = resources.GetString("btnTo.Values.Text")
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
        Me.txtCc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        resources.ApplyResources(Me.txtCc, "txtCc")
        Me.txtCc.Name = "txtCc"
        Me.txtTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        resources.ApplyResources(Me.txtTo, "txtTo")
        Me.txtTo.Name = "txtTo"
        resources.ApplyResources(Me.lblAttachments, "lblAttachments")
        Me.lblAttachments.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAttachments.Name = "lblAttachments"
        resources.ApplyResources(Me.lblSubject, "lblSubject")
        Me.lblSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSubject.Name = "lblSubject"
        resources.ApplyResources(Me.txtSubject, "txtSubject")
        Me.txtSubject.Name = "txtSubject"
        resources.ApplyResources(Me.lstViewAttach, "lstViewAttach")
        Me.lstViewAttach.Name = "lstViewAttach"
        Me.lstViewAttach.UseCompatibleStateImageBehavior = False
        Me.lstViewAttach.View = System.Windows.Forms.View.List
        Me.tolTip.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.tolTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.KryptonDropButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton1.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        resources.ApplyResources(Me.KryptonDropButton1, "KryptonDropButton1")
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonDropButton1.Values.Image = Global.FenlaNia.My.Resources.Resources.outlook_Move_Rules
        Me.KryptonDropButton1.Values.Text = resources.GetString("KryptonDropButton1.Values.Text")
        resources.ApplyResources(Me.tlpMessageBodyPanel, "tlpMessageBodyPanel")
        Me.tlpMessageBodyPanel.Name = "tlpMessageBodyPanel"
        resources.ApplyResources(Me.TableLayoutPanel15, "TableLayoutPanel15")
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.KryptonGallery1.DropButtonRanges.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonGalleryRange() {Me.KryptonGalleryRange3})
        Me.KryptonGallery1.ImageList = Nothing
        resources.ApplyResources(Me.KryptonGallery1, "KryptonGallery1")
        Me.KryptonGallery1.Name = "KryptonGallery1"
        resources.ApplyResources(Me.KryptonContextMenuItem4, "KryptonContextMenuItem4")
        Me.ofdFile1.DefaultExt = "*.docx"
        resources.ApplyResources(Me.ofdFile1, "ofdFile1")
        Me.svdFile1.DefaultExt = "*.docx"
        resources.ApplyResources(Me.svdFile1, "svdFile1")
        Me.KryptonContextMenuMonthCalendar1.SelectionEnd = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuMonthCalendar1.SelectionStart = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuMonthCalendar1.TodayDate = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuItems14.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        Me.KryptonContextMenuItem1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuImageSelect7})
        resources.ApplyResources(Me.KryptonContextMenuItem1, "KryptonContextMenuItem1")
        resources.ApplyResources(Me.KryptonContextMenuHeading1, "KryptonContextMenuHeading1")
        resources.ApplyResources(Me.KryptonContextMenuItem3, "KryptonContextMenuItem3")
        resources.ApplyResources(Me.KryptonContextMenuItem5, "KryptonContextMenuItem5")
        resources.ApplyResources(Me.KryptonContextMenuItem6, "KryptonContextMenuItem6")
        Me.imgListIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.imgListIcons, "imgListIcons")
        Me.imgListIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.tmrClipboard.Enabled = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlpMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateMessageSimulator"
        Me.StateCommon.Header.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.StateCommon.Header.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.TextExtra = ""
        Me.SplitContainerMessageBody.Panel1.ResumeLayout(False)
        Me.SplitContainerMessageBody.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMessageBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMessageBody.ResumeLayout(False)
        Me.pnlGroupMessageDetails.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        CType(Me.tabCtrlMainMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrlMainMenu.ResumeLayout(False)
        CType(Me.tabFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFile.ResumeLayout(False)
        Me.tlpFileWrap.ResumeLayout(False)
        Me.tlpFileLeftMenu.ResumeLayout(False)
        CType(Me.KryptonSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMainPage.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMessage.ResumeLayout(False)
        Me.tlpMessage.ResumeLayout(False)
        Me.tlpMessageMarks.ResumeLayout(False)
        Me.cmsHomeTagsFollowUp.ResumeLayout(False)
        Me.tlpMessageEmbded.ResumeLayout(False)
        Me.tlpClipBoard.ResumeLayout(False)
        Me.tlpClipBoardDeatails.ResumeLayout(False)
        Me.tlpFontFormat.ResumeLayout(False)
        Me.tlpFontFamily.ResumeLayout(False)
        CType(Me.ddlFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpFontFamily2.ResumeLayout(False)
        Me.tlpMessageNames.ResumeLayout(False)
        Me.tlpMessageLargeSmall.ResumeLayout(False)
        CType(Me.tabInsert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInsert.ResumeLayout(False)
        Me.tlpInsert.ResumeLayout(False)
        Me.tlpInsertEmbded.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.tlpInsertDiagrams.ResumeLayout(False)
        Me.tlpInsertDiagramsDetails.ResumeLayout(False)
        Me.tlpInsertLinks.ResumeLayout(False)
        Me.tlpInsertTextMain.ResumeLayout(False)
        Me.tlpInsertTextDetail1.ResumeLayout(False)
        Me.tlpInsertTextDetail2.ResumeLayout(False)
        Me.tlpInsertSymbols.ResumeLayout(False)
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOptions.ResumeLayout(False)
        Me.tlpOptions.ResumeLayout(False)
        Me.tlpOptionsFormat.ResumeLayout(False)
        Me.tlpOptionsFormatDetails.ResumeLayout(False)
        Me.tlpOptionsShowFields.ResumeLayout(False)
        Me.pnlOptionsPermission.ResumeLayout(False)
        Me.tlpOptionsTracking.ResumeLayout(False)
        Me.tlpOptionsTrackingDetails.ResumeLayout(False)
        Me.tlpOptionsTrackingDetails.PerformLayout()
        Me.tlpAdditionalOptions.ResumeLayout(False)
        CType(Me.tabFontFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFontFormat.ResumeLayout(False)
        Me.tlpTextFormat.ResumeLayout(False)
        Me.tlpTextFormatPargraph.ResumeLayout(False)
        Me.tlpTextFormatPargraphDetail1.ResumeLayout(False)
        Me.tlpTextFormatPargraphDetail2.ResumeLayout(False)
        Me.tlpTextFormatPargraphDetail3.ResumeLayout(False)
        Me.tlpTextFormatClipboard.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.tlpTextFormat_Format.ResumeLayout(False)
        Me.tlpTextFormatFont.ResumeLayout(False)
        Me.tlpTextFormatFontDetail1.ResumeLayout(False)
        CType(Me.ddlTextFormatFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlTextFormatFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpTextFormatFontDetail2.ResumeLayout(False)
        Me.tlpTextFormatFontDetail3.ResumeLayout(False)
        Me.tlpTextFormatStyle.ResumeLayout(False)
        Me.pnlTextFormatEdit.ResumeLayout(False)
        CType(Me.tabReview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReview.ResumeLayout(False)
        Me.tlpReview.ResumeLayout(False)
        Me.tlpReviewAudit.ResumeLayout(False)
        Me.tlpReviewLanguage.ResumeLayout(False)
        Me.tlpActionBar.ResumeLayout(False)
        Me.tlpStatusBar.ResumeLayout(False)
        Me.tlpStatusBar.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.tlpMessageGroup.ResumeLayout(False)
        Me.pnlMeesageBody.ResumeLayout(False)
        Me.pnlHeaderMessage.ResumeLayout(False)
        Me.grpFieldsHeaderMessage.ResumeLayout(False)
        Me.grpFieldsHeaderMessage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
