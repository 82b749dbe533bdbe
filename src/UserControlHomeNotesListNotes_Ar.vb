' Lists notes in a ListView and passes the chosen note's ID to the shared intNoteID, which
' frmNotes reads when a double click opens it for editing. fillNotes loads every note and sorts by
' Note_Date. When OrderedByDate is set, it narrows the list to the past week. The flag is cleared
' after each fill, so it affects only the next call. Each item's Tag carries Note_ID, which the
' selection and double-click handlers read.
Imports System.Windows.Forms
Imports System.Linq
Public Class UserControlHomeNotesListNotes_Ar
    Public NoteDate As Date
    Public OrderedByDate As Boolean
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    Private Sub UserControlHomeNotesListNotes_Ar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstvNotes.Items.Clear()
        lstvNotes.Columns.Clear()
        ' The columns are rebuilt before filling because fillNotes reads the Tags of Columns(1)
        ' and Columns(2) as the names of the DataTable fields to show.
        lstvNotes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Note_Text, Me.Note_StrDate, Me.ColumnHeader4})
        fillNotes(Me.lstvNotes)
    End Sub

    Private Sub lstvNotes_DoubleClick(sender As Object, e As EventArgs) Handles lstvNotes.DoubleClick
        Try
            If lstvNotes.SelectedItems(0).Tag > 0 Then
                properties()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstvNotes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstvNotes.SelectedIndexChanged
        Try
            ' SelectedIndexChanged also fires when the selection is cleared. SelectedItems(0) then
            ' throws, and the empty Catch ignores it, leaving intNoteID unchanged.
            If lstvNotes.SelectedItems(0).Tag > 0 Then
                intNoteID = lstvNotes.SelectedItems(0).Tag
            End If
        Catch ex As Exception
        End Try
    End Sub
#Region "Methods"
    Public Sub fillNotes(ByVal lstView As ListView)
        Try
            lstView.Items.Clear()

            Dim DATE_MIN As Date
            Dim penDB As New OutlookDB
            Dim dt, dtTmp, dtAll As New DataTable
            dtAll = OutlookDB.GetAllNotes

            Dim dVue As DataView = dtAll.DefaultView

            If Me.OrderedByDate = False Then
                dVue.Sort = "Note_Date ASC "
            Else
                dVue.Sort = "Note_Date desc "
            End If
            dtAll = dVue.ToTable

            ' DATE_MIN is midnight seven days ago. The filter below takes notes after that instant
            ' up to today's midnight inclusive, so a note timed 09:00 today fails the upper bound.
            DATE_MIN = DateTime.Today.AddDays(-7)

            Dim drRois() As DataRow

            If OrderedByDate Then
                ' Dates go inside # delimiters in invariant MM/dd/yyyy form, which DataTable
                ' expressions parse whatever the current culture is. This query only checks
                ' whether any recent note exists; the rows shown come from getNotesByOneWeek and
                ' are not the sorted dtAll.
                drRois = dtAll.Select("Note_Date > #" & DATE_MIN.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# and Note_Date <= #" & DateTime.Today.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#")
                If drRois.Length = 0 Then
                    dt = Nothing
                Else
                    dt = OutlookDB.getNotesByOneWeek(DATE_MIN)
                End If
            Else
                dt = dtAll
            End If

            If Not dt Is Nothing Then

                For i As Integer = 0 To dt.Rows.Count - 1

                    lstView.Items.Add("", 1) 'titre
                    Dim Index As Integer = lstView.Items.Count - 1
                    ' The column Tags name the DataTable fields for subitems 1 and 2. Subitem 3
                    ' stays empty and subitem 4 holds Note_ID.
                    Dim Column_Index As String = lstView.Columns(1).Tag
                    Dim Column_Index2 As String = lstView.Columns(2).Tag
                    lstView.Items(Index).SubItems.Add("" & dt.Rows(i)(Column_Index))
                    lstView.Items(Index).SubItems.Add("" & dt.Rows(i)(Column_Index2))
                    lstView.Items(Index).SubItems.Add("")
                    lstView.Items(Index).SubItems.Add(dt.Rows(i)("Note_ID"))
                    lstView.Items(Index).ImageIndex = 0
                    lstView.Items(Index).StateImageIndex = 0
                    lstView.Items(Index).Tag = dt.Rows(i)("Note_ID")
                Next
            End If
            If lstView.Items.Count > 0 Then
                lstView.Items(0).Selected = True
            End If
            OrderedByDate = False
        Catch ex As Exception
            objEx.DoMyExceptionEvent("fillNotes:" & ex.Message)
        End Try
    End Sub
    Private Sub properties()
        Try
            strEditCase = "Edit"
            intNoteID = lstvNotes.SelectedItems(0).Tag
            frmNotes.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try

    End Sub
#End Region

End Class
