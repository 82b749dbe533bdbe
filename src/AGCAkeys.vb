''' <summary>
''' The program's text keys in Arabic and English. Keys are message numbers or names; texts keep
''' the markers the callers replace: "####" and "###" line breaks, "@@@@"/"@@@" substitutions,
''' "[version]" and "[object]".
''' </summary>
Public Class AGCAkeys
    Private Shared ReadOnly tblKeys As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
        {"2", {"هل تريد إنهاء [object] والانتقال إلى الجزء التالي؟", "Do you want to finish [object] and move to the next part?"}},
        {"3", {"هل تريد إنهاء الامتحان؟", "Do you want to finish the exam?"}},
        {"5", {"هل تريد بدء امتحان @@@@ الآن؟", "Do you want to start the @@@@ exam now?"}},
        {"8", {"ملفات الامتحان غير موجودة للأجزاء: @@@", "The exam files are missing for the parts: @@@"}},
        {"10", {"إنهاء الجزء العربي", "Finish the Arabic part"}},
        {"11", {"إنهاء الجزء الإنجليزي", "Finish the English part"}},
        {"16", {"مبروك####لقد نجحت في الامتحان", "Congratulations####You have passed the exam"}},
        {"17", {"للأسف####لم تنجح في الامتحان", "Sorry####You have not passed the exam"}},
        {"18", {"لا توجد أجزاء كافية لهذا الامتحان.", "There are not enough parts for this exam."}},
        {"19", {"هل تريد حذف العناصر المحددة؟", "Do you want to delete the selected items?"}},
        {"24", {"أدخل نصاً في أحد الحقول###قبل بدء البحث.", "Type text in one of the fields###before you start the search."}},
        {"25", {"لم يتم العثور على أي عنوان###يطابق معايير البحث.", "No entries were found###that match the search."}},
        {"27", {"اكتب اسماً للمجلد.", "Type a name for the folder."}},
        {"28", {"لا يمكن إنشاء المجلد هنا.###اختر مجلداً آخر.", "The folder cannot be created here.###Choose another folder."}},
        {"29", {"اختر تصنيفاً لجهة الاتصال###قبل الحفظ.", "Choose a classification for the contact###before you save it."}},
        {"30", {"عنوان البريد الإلكتروني غير صحيح.###هل تريد حفظه على أي حال؟", "The e-mail address is not valid.###Do you want to save it anyway?"}},
        {"31", {"أدخل الشارع والمدينة###لعرض الخريطة.", "Enter the street and the city###to show the map."}},
        {"32", {"اكتب اسماً للمجلد الجديد.", "Type a name for the new folder."}},
        {"33", {"يوجد مجلد بهذا الاسم.###اكتب اسماً آخر.", "A folder with this name already exists.###Type another name."}},
        {"34", {"سيتم حظر الرسائل من @@@.###ستنقل رسائله إلى مجلد البريد غير الهام.", "Messages from @@@ will be blocked.###Its messages move to the Junk E-mail folder."}},
        {"35", {"لا يمكن إغلاق البرنامج أثناء الامتحان.###استخدم زر الإنهاء.", "The program cannot be closed during the exam.###Use the finish button."}},
        {"36", {"هل تريد حذف المجلد @ ونقل محتوياته إلى العناصر المحذوفة؟", "Do you want to delete the folder @ and move its contents to Deleted Items?"}},
        {"37", {"هل تريد حذف المجلد @@@ نهائياً؟", "Do you want to delete the folder @@@ permanently?"}},
        {"38", {"هل تريد حذف جهة الاتصال هذه؟", "Do you want to delete this contact?"}},
        {"39", {"تم حفظ كلمة المرور.###سيتم استخدامها عند الاتصال التالي.", "The password has been saved.###It is used the next time you connect."}},
        {"40", {"كلمة المرور غير صحيحة.###حاول مرة أخرى.", "The password is not correct.###Try again."}},
        {"41", {"سيتم حذف العناصر المحددة نهائياً. هل تريد المتابعة؟", "The selected items will be deleted permanently. Do you want to continue?"}},
        {"45", {"لا يمكن نقل @@@ إلى هذا المجلد.", "@@@ cannot be moved to this folder."}},
        {"46", {"نظام التشغيل غير مدعوم لهذا الامتحان.", "This operating system is not supported for the exam."}},
        {"81", {"توقف البرنامج المستخدم في الجزء @@@. لن تحتسب أسئلة هذا الجزء.", "The application of part @@@ has stopped. The questions of this part are not counted."}},
        {"82", {"البرنامج مشغول. أغلق أي نافذة حوار مفتوحة ثم اضغط موافق.", "The application is busy. Close any open dialog box, then press OK."}},
        {"key_copyrights", {"جميع الحقوق محفوظة####الإصدار [version]", "All rights reserved####Version [version]"}},
        {"Key_resltmsg", {"انتهى الامتحان. تم حفظ نتيجتك.", "The exam is over. Your result has been saved."}},
        {"key_can_name", {"اسم المتقدم:", "Candidate name:"}},
        {"key_exam_name", {"اسم الامتحان:", "Exam name:"}},
        {"key_pass_mark", {"علامة النجاح:", "Pass mark:"}},
        {"key_mark", {"علامتك:", "Your mark:"}},
        {"key_network_error", {"تعذر الاتصال بخادم المركز.", "The centre server could not be reached."}},
        {"key_correct_words", {"الكلمات الصحيحة:", "Correct words:"}},
        {"key_wrong_words", {"الكلمات الخاطئة:", "Wrong words:"}},
        {"key_forget_words", {"الكلمات المنسية:", "Missed words:"}},
        {"key_typing_speed", {"سرعة الطباعة:", "Typing speed:"}},
        {"key_exam_duration", {"مدة الامتحان:", "Exam duration:"}},
        {"key_minute", {"دقيقة", "minutes"}},
        {"key_start_exam", {"ابدأ الامتحان", "Start exam"}},
        {"key_copy_error", {"تعذر نسخ ملفات الامتحان.", "The exam files could not be copied."}},
        {"key_file_in_use", {"ملفات الامتحان مستخدمة. أغلق البرامج المفتوحة ثم اضغط موافق.", "The exam files are in use. Close the open programs, then press OK."}},
        {"key_deleted_items", {"هل تريد حذف كل العناصر في مجلد العناصر المحذوفة نهائياً؟", "Do you want to permanently delete all items in the Deleted Items folder?"}},
        {"key_empty_groupName", {"اكتب اسماً للمجموعة.", "Type a name for the group."}},
        {"key_internetsecurity_high", {"عالٍ", "High"}},
        {"key_internetsecurity_medium_high", {"متوسط إلى عالٍ", "Medium-high"}},
        {"key_internetsecurity_medium", {"متوسط", "Medium"}},
        {"key_internetsecurity_medium_low", {"متوسط إلى منخفض", "Medium-low"}},
        {"key_internetsecurity_low", {"منخفض", "Low"}},
        {"key_internetsecurity_Accepted_All", {"قبول كل ملفات تعريف الارتباط", "Accept All Cookies"}},
        {"key_internetsecurity_restricted_All", {"حظر كل ملفات تعريف الارتباط", "Block All Cookies"}},
        {"key_trusted_sites", {"المواقع الموثوق بها", "Trusted sites"}},
        {"key_restricted_sites", {"المواقع المقيدة", "Restricted sites"}},
        {"key_trusted_restricted_sites", {"هذا الموقع موجود في قائمة أخرى.", "This site is already in another list."}},
        {"key_require_server_verification", {"يجب أن تبدأ عناوين المواقع في هذه المنطقة بـ https://", "Sites in this zone must start with https://"}},
        {"key_turn_on_popup_blocker", {"تشغيل أداة حظر النوافذ المنبثقة", "Turn on Pop-up Blocker"}},
        {"key_turn_off_popup_blocker", {"إيقاف تشغيل أداة حظر النوافذ المنبثقة", "Turn off Pop-up Blocker"}},
        {"key_rule_creation", {"تم إنشاء القاعدة للرسائل من @@@.", "The rule was created for messages from @@@."}},
        {"key_login_empty", {"أدخل رمز المتقدم.", "Enter the candidate code."}},
        {"key_login_unknown", {"رمز المتقدم غير معروف.", "The candidate code is not known."}},
        {"key_time_left", {"الوقت المتبقي", "Time left"}},
        {"key_part", {"الجزء", "Part"}},
        {"key_next_part", {"الجزء التالي", "Next part"}},
        {"key_finish_exam", {"إنهاء الامتحان", "Finish exam"}}
    }

    ''' <summary>
    ''' Returns the text of a key. EVVENIXLanguage.[Nothing] takes the candidate's language (the
    ''' login's LanguageID before a candidate is loaded); an unknown key returns the key itself.
    ''' </summary>
    Public Function GetKey(ByVal objKey As Object, Optional ByVal enmLanguage As EVVENIXLanguage = EVVENIXLanguage.[Nothing]) As String
        If enmLanguage = EVVENIXLanguage.[Nothing] Then
            Dim enmCandidateLanguage As Language = LanguageID
            If Not objGlobalCandidate Is Nothing Then enmCandidateLanguage = objGlobalCandidate.CAN_Language
            enmLanguage = If(enmCandidateLanguage = Language.Arabic, EVVENIXLanguage.Arabic, EVVENIXLanguage.English)
        End If
        Dim arrTexts() As String = Nothing
        If Not tblKeys.TryGetValue(CStr(objKey), arrTexts) Then Return CStr(objKey)
        Return arrTexts(If(enmLanguage = EVVENIXLanguage.Arabic, 0, 1))
    End Function
End Class
