''' <summary>
''' Edits one note and, when the form closes, saves it and rebuilds the notes view in the main
''' window's list panel. On load it reads the shared strEditCase and intNoteID to either start a
''' blank note or fill the text and date from the stored note. On close, SaveNote inserts or updates
''' using the same two values, so they must be set before the form opens. The panel is then cleared
''' and redrawn as either a five-column grid of note cards or a list control, chosen from the stored
''' notes-view option. Each panel operation targets the Arabic or English main window according to
''' the candidate's language.
''' </summary>
Public Class frmNotes

#Region "Form Closing"

    Private Sub frmNotes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '       if No data just leave the form
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If txtNoteText.Text.Trim = "" Then Exit Sub

        ' Saving runs before the panel is cleared and reloaded, so the reload already sees this
        ' note; a blank note skips both the save and the refresh.
        SaveNote()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''   
        '       Refresh Notes button list on Home form 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        DeleteUserControlHomeNoteDetailButtons()

        Dim Notes_View As Integer
        Dim rows As DataTable
        rows = OutlookDB.GetGeneralOptions(0)

        ' The value -1 marks that no options table came back. opt_Notes_View then picks the view:
        ' 0 gives the card grid of all notes, 1 the unordered list, and any other value the list
        ' ordered by date.
        Notes_View = -1
        If Not rows Is Nothing Then
            Notes_View = rows.Rows(0)("opt_Notes_View")
        End If

        ' Both language branches make the same choice; the language only matters inside LoadNotes
        ' and LoadNotesList, which draw into the matching main window.
        If objGlobalCandidate.CAN_Language = Language.Arabic Then
            If Notes_View <> -1 Then
                If Notes_View = 0 Then
                    LoadNotes(True)
                ElseIf Notes_View = 1 Then
                    LoadNotesList(False)
                Else
                    LoadNotesList(True)
                End If
            Else
                Notes_View = 0
                LoadNotes(True)
            End If
        Else
            If Notes_View <> -1 Then
                If Notes_View = 0 Then
                    LoadNotes(True)
                ElseIf Notes_View = 1 Then
                    LoadNotesList(False)
                Else
                    LoadNotesList(True)
                End If
            Else
                Notes_View = 0
                LoadNotes(True)
            End If
        End If
    End Sub

#End Region

#Region "Form Load"

    Private Sub frmNotes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' "New" starts an empty note stamped with the current time, and "Edit" loads the note
        ' intNoteID. Any other value leaves the controls as designed.
        If strEditCase = "New" Then

            ''''''''''''''''''''''''''''''''''''''''''''
            ' fill form controls with defult data
            ''''''''''''''''''''''''''''''''''''''''''''
            txtNoteText.Text = ""
            ' Shows the first three letters of the English DayOfWeek name, then day/month/year and
            ' 12-hour time with AM/PM; SaveNote stores a string in this same format.
            lblNoteDate.Text = Today.DayOfWeek.ToString.Substring(0, 3) & " " & Format(Now, "dd/MM/yyyy h:mm tt")

        ElseIf strEditCase = "Edit" Then
            LoadNotesByID(intNoteID)

        End If
    End Sub

    ''' <summary>
    ''' Fills the text box and date label from the first row returned for the ID; when the lookup
    ''' returns Nothing, the controls keep their current values.
    ''' </summary>
    Private Sub LoadNotesByID(NoteID As Integer)
        Dim rows As DataTable

        rows = OutlookDB.getNoteByNoteID(NoteID)

        If Not rows Is Nothing Then
            txtNoteText.Text = rows.Rows(0)("Note_Text")
            lblNoteDate.Text = rows.Rows(0)("Note_StrDate")
        End If
    End Sub

#End Region

#Region "Load Notes"
    ''' <summary>
    ''' Builds the card grid. With bolGetAll the source is every note; otherwise it is the notes
    ''' matching the trimmed text in the current main window's search box.
    ''' </summary>
    Private Sub LoadNotes(ByVal bolGetAll As Boolean, Optional ByVal Note As String = "")
        Try
            Dim AllRows As DataTable
            Dim TotalCount As Integer
            Dim RowCount As Integer
            Dim tlpControls As New TableLayoutPanel
            Dim Search_word As String

            If bolGetAll Then
                AllRows = OutlookDB.GetAllNotes
            Else
                If objGlobalCandidate.CAN_Language = Language.Arabic Then
                    Search_word = FenlaNia.frmOutLookMainSimulator.txtSearch.Text.Trim
                Else
                    Search_word = FenlaNia.frmOutLookMainSimulator_En.txtSearch.Text.Trim
                End If

                AllRows = OutlookDB.getNotesByText(Search_word)
            End If

            TotalCount = AllRows.Rows.Count

            TotalCount = AllRows.Rows.Count
            RowCount = 0
            ' Rows for five cards each, as in the main window's grid; for example, 7 notes give
            ' Ceiling(7 / 5) = 2 rows.
            RowCount = Math.Ceiling(TotalCount / 5)
            ' Five columns with one row per five cards; AutoScroll lets the grid scroll when the
            ' rows outgrow the panel.
            tlpControls.ColumnCount = 5
            tlpControls.RowCount = RowCount
            tlpControls.Dock = DockStyle.Fill
            ' DeleteUserControlHomeNoteDetailButtons finds this grid by this exact name when it
            ' clears the panel, so the two must stay in step.
            tlpControls.Name = "tlpControls"
            tlpControls.AutoScroll = True


            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' In Arabic the grid lays out right to left, so the first card sits in the
                ' rightmost column.
                tlpControls.RightToLeft = RightToLeft.Yes
                frmOutLookMainSimulator.pnlListViewMessages.Dock = DockStyle.Fill
                frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(tlpControls)
            Else
                tlpControls.RightToLeft = RightToLeft.No
                frmOutLookMainSimulator_En.pnlListViewMessages.Dock = DockStyle.Fill
                frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(tlpControls)
            End If


            Dim DataRowC As DataRow
            Dim udcNoteDetail As UserControlHomeNoteDetailsButton_En
            udcNoteDetail = New UserControlHomeNoteDetailsButton_En

            udcNoteDetail.Dock = DockStyle.Fill

            Dim NoteID As Integer
            Dim NoteStrDate As String
            Dim NoteText As String
            For Each DataRowC In AllRows.Rows
                ' Null columns become an empty text or date and ID 0, so a row with missing values
                ' still produces a card.
                NoteText = IIf(Not IsDBNull(DataRowC("Note_Text")), DataRowC("Note_Text"), "")
                NoteStrDate = IIf(Not IsDBNull(DataRowC("Note_strDate")), DataRowC("Note_strDate"), "")
                NoteID = IIf(Not IsDBNull(DataRowC("Note_ID")), DataRowC("Note_ID"), 0)

                udcNoteDetail = New UserControlHomeNoteDetailsButton_En
                ' Cards are added in row order, so the TableLayoutPanel fills each row of five
                ' before starting the next.
                tlpControls.Controls.Add(udcNoteDetail)
                udcNoteDetail.lblNote.Text = NoteText
                ' The card keeps its note ID in the label's Tag rather than in a separate field.
                udcNoteDetail.lblNote.Tag = NoteID
                udcNoteDetail.NoteDate = NoteStrDate
            Next
        Catch ex As Exception
            ' Any exception, such as a missing column, is shown to the user, and whatever cards
            ' were already added stay in the panel.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the panel's user controls with the notes list control and passes Ordered on as
    ''' OrderedByDate; it also shows the search box.
    ''' </summary>
    Public Sub LoadNotesList(ByVal Ordered As Boolean)
        Try

            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                frmOutLookMainSimulator.txtSearch.Visible = True

                Dim ctrlControl As Object

                ' Loops backwards because disposing a control removes it from the panel's
                ' collection, which would shift the indexes a forward loop has yet to visit.
                For i As Integer = frmOutLookMainSimulator.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is UserControl Then
                        ctrlControl.dispose()
                    End If
                Next


                Dim dtlpControls As New UserControlHomeNotesListNotes_Ar
                dtlpControls.OrderedByDate = Ordered
                dtlpControls.Dock = DockStyle.Fill
                frmOutLookMainSimulator.pnlListViewMessages.Controls.Add(dtlpControls)
            Else
                frmOutLookMainSimulator_En.txtSearch.Visible = True

                Dim ctrlControl As Object

                For i As Integer = frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator_En.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is UserControl Then
                        ctrlControl.dispose()
                    End If
                Next

                Dim dtlpControls As New UserControlHomeNotesListNotes_En
                dtlpControls.OrderedByDate = Ordered
                dtlpControls.Dock = DockStyle.Fill
                frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Add(dtlpControls)

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Save Note"
    ''' <summary>
    ''' Stamps the note with the current time twice, as a DateTime and as a display string in the
    ''' form's label format. "New" inserts the note, "Edit" updates note intNoteID, and any other
    ''' value saves nothing.
    ''' </summary>
    Private Sub SaveNote()
        Dim Srt_Dt As String
        Dim Dt As DateTime

        Srt_Dt = Today.DayOfWeek.ToString.Substring(0, 3) & " " & Format(Now, "dd/MM/yyyy h:mm tt")
        Dt = DateTime.Now
        If strEditCase = "New" Then
            OutlookDB.insertNote(txtNoteText.Text, Dt, Srt_Dt)
        ElseIf strEditCase = "Edit" Then
            OutlookDB.UpdateNote(txtNoteText.Text, Dt, Srt_Dt, intNoteID)
        End If

    End Sub
#End Region

#Region "Delete UserControlHomeNoteDetailButtons"
    ''' <summary>
    ''' Clears the panel before a redraw. It first disposes user controls placed directly in it,
    ''' such as a list control, then the cards inside the grid named tlpControls, and then the grid
    ''' itself. Exceptions are caught and ignored here, so the close handler always goes on to the
    ''' reload.
    ''' </summary>
    Private Sub DeleteUserControlHomeNoteDetailButtons()
        Try
            If objGlobalCandidate.CAN_Language = Language.Arabic Then

                Dim ctrlControl As Object

                For i As Integer = frmOutLookMainSimulator.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is UserControl Then
                        ctrlControl.dispose()
                    End If
                Next

                frmOutLookMainSimulator.txtSearch.Visible = True

                ' A second pass is needed because the cards sit inside the TableLayoutPanel rather
                ' than directly in the panel, so the first loop never reaches them.
                For i As Integer = frmOutLookMainSimulator.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is TableLayoutPanel Then
                        If ctrlControl.Name = "tlpControls" Then
                            Dim objC As Object
                            For Each objC In ctrlControl.Controls
                                If TypeOf objC Is UserControl Then
                                    objC.Dispose()
                                End If
                            Next
                            ctrlControl.Dispose()
                        End If
                    End If
                Next

            Else

                Dim ctrlControl As Object

                ' Mirrors the Arabic branch step for step against the English main window.
                For i As Integer = frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator_En.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is UserControl Then
                        ctrlControl.dispose()
                    End If
                Next

                frmOutLookMainSimulator_En.txtSearch.Visible = True

                For i As Integer = frmOutLookMainSimulator_En.pnlListViewMessages.Controls.Count - 1 To 0 Step -1
                    ctrlControl = frmOutLookMainSimulator_En.pnlListViewMessages.Controls(i)
                    If TypeOf ctrlControl Is TableLayoutPanel Then
                        If ctrlControl.Name = "tlpControls" Then
                            Dim objC As Object
                            For Each objC In ctrlControl.Controls
                                If TypeOf objC Is UserControl Then
                                    objC.Dispose()
                                End If
                            Next
                            ctrlControl.Dispose()
                        End If
                    End If
                Next

            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
