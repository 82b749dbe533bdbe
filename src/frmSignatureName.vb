''' <summary>
''' A dialog that asks for a signature name, either to create a new signature or to rename an
''' existing one. The caller chooses which by setting StrOp to "New" or "Rename" and may preset
''' SignatureName; a rename also needs SignatureID. On OK, the trimmed name is checked against
''' OutlookDB for duplicates. SaveSignature then inserts a record built from frmSignature's
''' controls, or UpdateSignatureName renames the record with SignatureID. A refused name sets
''' bolNameRefused so the dialog stays open. Exceptions in Load, OK and both save routines are
''' caught and dropped without notice.
''' </summary>
Public Class frmSignatureName
    Public SignatureName As String = ""
    Public SignatureID As Integer
    ''' <summary>
    ''' Expected to be "New" or "Rename". Any other value leaves the title as it is, and OK then
    ''' closes the dialog without saving anything.
    ''' </summary>
    Public StrOp As String = ""
    ' Set when the name typed is refused, so that OK leaves the dialog open for another name.
    Private bolNameRefused As Boolean

    Private Sub frmSignatureName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' The title changes only for the two known operations. Otherwise it keeps whatever
                ' the designer set.
                If StrOp = "Rename" Then
                    Me.Text = "إعادة تسمية التوقيع"
                ElseIf StrOp = "New" Then
                    Me.Text = "توقيع جديد"
                End If
            Else
                If StrOp = "Rename" Then
                    Me.Text = "Rename Signature"
                ElseIf StrOp = "New" Then
                    Me.Text = "New Signature"
                End If
            End If
            txtSignatureName.Text = SignatureName

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so these fields and the name box, which the caller reads, carry no name or operation
        ' after a cancel.
        SignatureName = ""
        txtSignatureName.Text = ""
        StrOp = ""
        Me.Close()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' This is reset on every click, so a refusal from an earlier click does not keep the
            ' dialog open after a valid name is entered.
            bolNameRefused = False
            ' A name of only spaces, such as "   ", trims to "" and is refused like an empty box.
            If txtSignatureName.Text.Trim <> "" Then
                If StrOp = "Rename" Then
                    UpdateSignatureName()
                ElseIf StrOp = "New" Then
                    SaveSignature(txtSignatureName.Text.Trim)
                End If
            Else
                Dim strMsg As String = ""
                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    strMsg = "لا يمكن أن يتضمن التوقيع أي من الأحرف التاليةالرجاء اختيار اسما آخر \/:*<>>."
                Else
                    strMsg = "A signature name can not contain any of the following character: \/:*?<>>. Choose a different name"
                End If
                MsgBox(strMsg,, "Microsoft Outlook")
                bolNameRefused = True
            End If
            ' A refused name keeps the dialog open; otherwise it closes.
            If bolNameRefused Then Exit Sub
            StrOp = ""
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveSignature(ByVal SigName As String)
        Try
            ' The lookup uses the trimmed name. Any matching row means the name is taken, so a new
            ' signature can never share a stored name.
            Dim dtSign As DataTable = OutlookDB.getSignatureDetailsBySignatureName(SigName)
            If dtSign.Rows.Count > 0 Then
                Dim strMsg As String = ""
                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    strMsg = "الإسم الذي قمت بإدخاله مستخدم بالفعل استخدم اسما آخر."
                Else
                    strMsg = "the name you entered is already in use. Choose a different name"
                End If
                MsgBox(strMsg,, "Microsoft Outlook")
                bolNameRefused = True
            Else
                ' The other settings are read from frmSignature's controls, so that form must
                ' already hold the account, text and default choices. The signature text is
                ' trimmed before it is stored.
                OutlookDB.insertSignature(SigName, CStr(frmSignature.cmbMailACount.SelectedItem()), _
                                       frmSignature.txtSigtxt.Text.Trim, CStr(frmSignature.cmbNewMessages.SelectedValue), _
                                       CStr(frmSignature.cmbRepliesAndForwards.SelectedValue))
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UpdateSignatureName()
        Try
            If SignatureID > 0 Then

                Dim dtSign As DataTable = OutlookDB.getSignatureDetailsBySignatureName(txtSignatureName.Text.Trim)
                If dtSign.Rows.Count > 0 Then
                    ' A match with the same Sig_ID is the signature itself. For example, renaming
                    ' ID 5 to its current name passes the check and is saved again.
                    If dtSign.Rows(0).Item("Sig_ID") <> SignatureID Then
                        Dim strMsg As String = ""
                        If objGlobalCandidate.CAN_Language = Language.Arabic Then
                            strMsg = "الإسم الذي قمت بإدخاله مستخدم بالفعل استخدم اسما آخر."
                        Else
                            strMsg = "the name you entered is already in use. Choose a different name"
                        End If
                        MsgBox(strMsg,, "Microsoft Outlook")
                        bolNameRefused = True
                        Exit Sub
                    End If
                End If
                OutlookDB.ChangeSignatureName(txtSignatureName.Text.Trim, SignatureID)
            End If
            ' Reached after a rename or when no ID was set, but not after a refused name. That way
            ' a retry keeps the ID.
            SignatureID = 0
        Catch ex As Exception

        End Try
    End Sub
End Class
