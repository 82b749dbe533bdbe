Option Strict On
Option Explicit On


Namespace My.Resources

    Friend Partial Module Resources

        Friend ReadOnly Property Message_TextFormat_RichText13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_RichText13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_Select13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_Select13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_SortAZ13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_SortAZ13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_Strike13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_Strike13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_Subscript113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_Subscript113", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_Subscript213() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_Subscript213", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_TextFormat_UnderLine13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_TextFormat_UnderLine13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message_Zoom13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_Zoom13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageExlamination() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageExlamination", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_Action_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_Action_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_Delete13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_Delete13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_MarkUnRead13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_MarkUnRead13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_OneNote_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_OneNote_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_Related13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_Related13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageOpen_Rules_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageOpen_Rules_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessagePreview13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessagePreview13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MessageUnread() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageUnread", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property More13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("More13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveFolder13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveFolder13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveTo13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTo13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property msn2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("msn2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_AllFields13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_AllFields13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_BussCard13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_BussCard13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Certificates13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Certificates13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Details3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Details3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Email13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Email13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Forward13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Forward13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_General13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_General13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Meeting13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Meeting13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_Picture13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_Picture13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_SaveAndClose13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_SaveAndClose13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Contact_SaveAndNew13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Contact_SaveAndNew13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Insert_Equation_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Insert_Equation_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Insert_HorizontalLine_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Insert_HorizontalLine_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_Insert_Symbol_Sm13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_Insert_Symbol_Sm13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContact_MapIt13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContact_MapIt13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_AddMembers_From13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_AddMembers_From13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_AddMembers_MemberImg13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_AddMembers_MemberImg13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_AddMembers_New13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_AddMembers_New13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_ContactGroup_AddMembers13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_ContactGroup_AddMembers13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_ContactGroup_Members13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_ContactGroup_Members13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_ContactGroup_Notes13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_ContactGroup_Notes13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_ContactGroup_RemoveMembers13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_ContactGroup_RemoveMembers13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewContactGroup_ContactGroup_UpdateNow13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewContactGroup_ContactGroup_UpdateNow13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewEmail13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewEmail13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewFolder_F13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewFolder_F13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewItem_Email13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewItem_Email13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewItem13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewItem13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewMeeting13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewMeeting13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewSearchFolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewSearchFolder", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Next_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Next_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Next_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Next_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property next_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("next_hover", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Next_Part_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Next_Part_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Next_Part_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Next_Part_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NextArr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextArr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoCategorize13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoCategorize13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OneNote13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OneNote13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OnlineSupport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OnlineSupport", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenInNewWindow13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenInNewWindow13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageAddressBook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageAddressBook", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageDelete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageForward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageForward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageNext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageNext", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessagePrevious() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessagePrevious", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessagePrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessagePrint", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageReply() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageReply", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenMessageReplyAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenMessageReplyAll", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Options() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Options", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OrganizeFavorites() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OrganizeFavorites", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OtherFolder13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherFolder13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ottlook_Message_TextFormat_Empty_bg13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ottlook_Message_TextFormat_Empty_bg13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property oulook_options_Stationery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oulook_options_Stationery", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Outbox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Outbox", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Outlooj_Task_Tab13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Outlooj_Task_Tab13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property outlook_100__btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_100__btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_accept_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_accept_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_add_text_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_add_text_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_address_block_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_address_block_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_align() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_align", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_align_text_center() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_align_text_center", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_align_text_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_align_text_left", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_align_text_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_align_text_right", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_arrange_all_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_arrange_all_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_auto_check_errors_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_auto_check_errors_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_bibliography_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_bibliography_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_blank_page() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_blank_page", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_block_authors_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_block_authors_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_bold() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_bold", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_Bold_Btn_Inactive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_Bold_Btn_Inactive", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_Bold_Btn_Mouse_Over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_Bold_Btn_Mouse_Over", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_bookmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_bookmark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_borders() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_borders", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_breaks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_breaks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_bring_forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_bring_forward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_browse_headings_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_browse_headings_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_browse_pages_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_browse_pages_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_browse_results_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_browse_results_btn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_bullets() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_bullets", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Outlook_Calender_Tab13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Outlook_Calender_Tab13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_change_case() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_change_case", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_change_style() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outlook_change_style", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
