''' <summary>
''' A dialog where the user picks an exam, a language and a set of parts, then returns that choice
''' in arrTestedParts. Loading the form fills the exam list. Changing the exam or the language
''' reloads the parts list from GetSDFData and clears any parts already picked. Start Exam fills
''' arrTestedParts and closes with DialogResult.OK, so the caller should read the list only after an
''' OK result.
''' </summary>
Public Class frmTestParts

    ''' <summary>
    ''' Both part tables are fetched again on every PopulateParts call, but only the one for the
    ''' selected language is bound.
    ''' </summary>
    Dim dtArabicParts As DataTable

    Dim dtEnglishParts As DataTable

    ''' <summary>
    ''' Layout is fixed by btnStartExam_Click: item 0 is the exam id, item 1 the Language value,
    ''' item 2 the exam's display text, and the selected part ids follow from item 3.
    ''' </summary>
    Public arrTestedParts As New ArrayList

    Private Sub frmTestedParts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title + " " + My.Application.Info.Version.ToString()
        PopulateExams()
    End Sub


    Private Sub ddlLanguages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlLanguages.SelectedIndexChanged
        PopulateParts()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Adds the selected part id only when it is not -1, not Nothing and not already in the
        ' list, so adding the same part twice leaves one entry.
        If ddlParts.SelectedValue <> -1 And Not ddlParts.SelectedValue Is Nothing AndAlso Not lstSelectedParts.Items.Contains(ddlParts.SelectedValue) Then
            lstSelectedParts.Items.Add(ddlParts.SelectedValue)
        End If
        ddlParts.Focus()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If lstSelectedParts.SelectedItems.Count > 0 Then
            lstSelectedParts.Items.Remove(lstSelectedParts.SelectedItems(0))
        End If
    End Sub
    Private Sub btnStartExam_Click(sender As Object, e As EventArgs) Handles btnStartExam.Click
        ' With no parts picked, nothing is recorded and the form stays open.
        If lstSelectedParts.Items.Count > 0 Then
            arrTestedParts.Add(ddlExams.SelectedValue)
            If ddlLanguages.SelectedItem = "Arabic" Then
                arrTestedParts.Add(Language.Arabic)
            Else
                arrTestedParts.Add(Language.English)
            End If
            arrTestedParts.Add(ddlExams.Text)
            ' The list items are texp_id values, because ddlParts uses texp_id as its ValueMember.
            arrTestedParts.AddRange(lstSelectedParts.Items)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub ddlExams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlExams.SelectedIndexChanged
        PopulateParts()
        ' Setting the index raises ddlLanguages_SelectedIndexChanged, which calls PopulateParts
        ' again once a language is chosen.
        If Me.ddlLanguages.SelectedIndex = -1 Then
            Me.ddlLanguages.SelectedIndex = 0
        End If
    End Sub

    Private Sub ddlParts_KeyDown(sender As Object, e As KeyEventArgs) Handles ddlParts.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Pressing Enter in the parts list works the same as clicking Add.
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub btnAdd_MouseHover(sender As Object, e As EventArgs) Handles btnAdd.MouseHover, btnRemove.MouseHover
        ' One handler serves both buttons, so sender is used late-bound to reach whichever button
        ' raised the event.
        sender.BackgroundImage = My.Resources.button2_hover
    End Sub

    Private Sub btnAdd_MouseLeave(sender As Object, e As EventArgs) Handles btnAdd.MouseLeave, btnRemove.MouseLeave
        sender.BackgroundImage = My.Resources.button2
    End Sub

    Private Sub btnStartExam_MouseHover(sender As Object, e As EventArgs) Handles btnStartExam.MouseHover
        btnStartExam.BackgroundImage = My.Resources.button1_hover
    End Sub

    Private Sub btnStartExam_MouseLeave(sender As Object, e As EventArgs) Handles btnStartExam.MouseLeave
        btnStartExam.BackgroundImage = My.Resources.button1
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.close1_hover
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = My.Resources.close1
    End Sub

    Private Sub PopulateExams()
        Dim getData As New GetSDFData

        Dim dtExams As DataTable = getData.GetEVVENIXExams
        ' Exams with texi_id 0, 4 or 12 are removed before binding, so they never appear in the
        ' list.
        For Each row As DataRow In dtExams.Select("texi_id = 0 or texi_id = 4 or texi_id = 12 ")
            dtExams.Rows.Remove(row)
        Next
        ' The display column depends on the login language, while ValueMember stays texi_id, so
        ' SelectedValue is always the exam id.
        If frmLogin.objLanguage = EVVENIXLanguage.English Then
            Me.ddlExams.DisplayMember = "texi_nameAR"
        Else
            ddlExams.DisplayMember = "texi_nameEN"
        End If
        Me.ddlExams.ValueMember = "texi_id"
        Me.ddlExams.DataSource = dtExams

    End Sub

    Private Sub PopulateParts()
        ' Parts load only when an exam and a language are both selected.
        If ddlExams.SelectedValue <> -1 And Not ddlLanguages.SelectedItem Is Nothing Then
            ' Clears picked parts, since they belong to the previous exam or language.
            Me.lstSelectedParts.Items.Clear()
            Dim getData As New GetSDFData
            dtArabicParts = getData.GetPartsByExamIDAndLanguageID(CInt(ddlExams.SelectedValue), 1)
            dtEnglishParts = getData.GetPartsByExamIDAndLanguageID(CInt(ddlExams.SelectedValue), 2)
            If ddlLanguages.SelectedItem = "Arabic" Then
                ddlParts.DataSource = dtArabicParts
            Else
                ddlParts.DataSource = dtEnglishParts
            End If
            ddlParts.DisplayMember = "texp_id"
            ddlParts.ValueMember = "texp_id"
        End If
    End Sub
End Class
