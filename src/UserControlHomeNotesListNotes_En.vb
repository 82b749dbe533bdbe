' Fills a list view with notes read through OutlookDB and passes the chosen note's id on to
' frmNotes for editing. Loading rebuilds the columns and calls fillNotes. Selecting a row copies
' its Tag into intNoteID. Double-clicking sets strEditCase to "Edit" and shows frmNotes.
' OrderedByDate picks between all notes in ascending date order and only the last week's notes.
' fillNotes clears it after every run, so a caller must set it again before each refresh that
' should show the week view.
Imports System.Data.SqlClient
Imports GARRIVELSmartIndex
Imports ComponentFactory.Krypton.Toolkit
Public Class UserControlHomeNotesListNotes_En
    Public NoteDate As Date
    Public OrderedByDate As Boolean
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    Private Sub UserControlHomeNotesListNotes_En_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstvNotes.Items.Clear()
        lstvNotes.Columns.Clear()


        lstvNotes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader1, Note_Text, Note_StrDate, ColumnHeader4})

        fillNotes(lstvNotes)
    End Sub

    Private Sub lstvNotes_DoubleClick(sender As Object, e As EventArgs) Handles lstvNotes.DoubleClick
        Try

            ' SelectedItems(0) throws when no row is selected, and the empty Catch swallows that,
            ' so a double-click on empty space does nothing.
            If lstvNotes.SelectedItems(0).Tag > 0 Then
                properties()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstvNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvNotes.SelectedIndexChanged

        Try

            If lstvNotes.SelectedItems(0).Tag > 0 Then

                ' Row Tags hold Note_ID, so this keeps intNoteID in step with the highlighted
                ' note.
                intNoteID = lstvNotes.SelectedItems(0).Tag
            End If
        Catch ex As Exception

        End Try
    End Sub

    Sub fillNotes(lstView As ListView)

        Try

            lstView.Items.Clear()
            Dim objOutDb As New OutlookDB
            Dim Notesdata As New DataTable
            Dim Notesdata_Tri_ByDate As New DataTable
            Dim tblWoN As New DataTable
            Notesdata = OutlookDB.GetAllNotes()

            Dim DVN As DataView = Notesdata.DefaultView
            If OrderedByDate = False Then
                DVN.Sort = "Note_Date ASC "
            Else
                DVN.Sort = "Note_Date desc "
            End If

            Notesdata_Tri_ByDate = DVN.ToTable

            Dim date_inter1 As Date = Date.Today.AddDays(-7)
            If OrderedByDate Then

                ' The dates are written in invariant MM/dd/yyyy form because Select reads #
                ' literals that way. With today on the 15th, the test keeps notes after the 8th up
                ' to the 15th. If none match, the list stays empty; otherwise the rows come from
                ' getNotesByOneWeek instead of the sorted table.
                If Notesdata_Tri_ByDate.Select("Note_Date > #" & date_inter1.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# and Note_Date <= #" & Date.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#").Length = 0 Then
                    Notesdata = Nothing
                Else
                    Notesdata = OutlookDB.getNotesByOneWeek(date_inter1)
                End If
            Else
                Notesdata = Notesdata_Tri_ByDate

            End If


            '********************************************************
            If Notesdata IsNot Nothing Then
                For index As Integer = 0 To Notesdata.Rows.Count - 1
                    lstView.Items.Add("", 1)
                    Dim itemIndex As Integer
                    itemIndex = lstView.Items.Count - 1
                    Dim NoteTextColumn As String
                    ' The column headers' Tags name the DataTable columns used for the text and
                    ' date cells.
                    NoteTextColumn = lstView.Columns(1).Tag
                    Dim NoteStrDateColumn As String
                    NoteStrDateColumn = lstView.Columns(2).Tag
                    lstView.Items(itemIndex).SubItems.Add("" & Notesdata.Rows(index)(NoteTextColumn))
                    lstView.Items(itemIndex).SubItems.Add("" & Notesdata.Rows(index)(NoteStrDateColumn))
                    lstView.Items(itemIndex).SubItems.Add("")
                    lstView.Items(itemIndex).SubItems.Add(Notesdata.Rows(index)("Note_ID"))
                    lstView.Items(itemIndex).ImageIndex = 0
                    lstView.Items(itemIndex).StateImageIndex = 0
                    ' The Tag set here is what the selection and double-click handlers read as the
                    ' note id.
                    lstView.Items(itemIndex).Tag = Notesdata.Rows(index)!Note_ID

                Next
            End If
            If lstView.Items.Count > 0 Then
                ' Selecting the first row raises SelectedIndexChanged, which sets intNoteID to
                ' that note's id.
                lstView.Items(0).Selected = True
            End If
            OrderedByDate = False
        Catch ex As Exception
            ' The flag is cleared on failure too, so the next fill falls back to the full list.
            OrderedByDate = False
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try

    End Sub

    Private Sub properties()
        Try
            ' Re-reading the id here uses the row under the double-click, even if no selection
            ' event has set intNoteID yet.
            strEditCase = "Edit"
            intNoteID = lstvNotes.SelectedItems(0).Tag
            frmNotes.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try

    End Sub


End Class
