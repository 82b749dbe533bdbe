' Shows a checked list of column names and lets the user check, uncheck and reorder them. On load
' and on reset it checks each item whose text matches an entry in the semicolon-separated
' strListColumnus. The selection handler enables the move and show/hide buttons to suit the
' selected item. OK writes the checked items, in list order, to strColumns and closes; Cancel
' closes and leaves strColumns as it was.
Imports System.Runtime.InteropServices

Public Class frmColumns
    Public strColumns As String

    ''' <summary>
    ''' Must be set before the form loads; entries are split on ";" and compared with each item's
    ''' text by exact match.
    ''' </summary>
    Public strListColumnus As String = ""

    Const GWL_STYLE As Integer = (-16)
    Const ES_NUMBER As Integer = &H2000
    Private Declare Function SetWindowLong Lib "user32" _
         Alias "SetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, _
         ByVal dwNewint32 As Integer) As Integer
    Private Declare Function GetWindowLong Lib "user32" _
    Alias "GetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer

    Private Sub frmColumns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        reset()


        Dim bytWidth As Integer
        ' Reading the current style and ORing in ES_NUMBER keeps the box's other styles while
        ' limiting typed input to digits.
        ' Where user32 is not there (Mono), the box takes any text.
        Try
            bytWidth = GetWindowLong(txtColsWidth.Handle, GWL_STYLE)
            SetWindowLong(txtColsWidth.Handle, GWL_STYLE, bytWidth Or ES_NUMBER)
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim strfields As String = ""
        Dim i As Integer = 0

        For index As Integer = 0 To chklCols.Items.Count - 1
            If chklCols.GetItemChecked(index) = True Then
                strfields = strfields & (chklCols.Items(index) & ";")
            End If
        Next
        Dim linw As Integer = 0


        Integer.TryParse(txtColsWidth.Text, linw)

        ' Example: with "Name" and "Priority" checked in that order, strfields is
        ' "Name;Priority;", which becomes "Name;!;". Replace acts on any substring, so an item
        ' "Priority2" would become "!2".
        strColumns = strfields
        strColumns = strColumns.Replace("Priority", "!")
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnMoveDown_Click(sender As Object, e As EventArgs) Handles btnMoveDown.Click
        With chklCols
            ' Beeps when nothing is selected or the last item is selected, since there is no place
            ' below it.
            If .SelectedIndex < 0 Or .SelectedIndex = .Items.Count - 1 Then
                Beep()
            Else
                Dim ind As Integer = .SelectedIndex
                Dim chk As CheckState = .GetItemCheckState(ind)
                Dim item As Object = .Items(.SelectedIndex)
                .Items.RemoveAt(ind)
                ' The inserted text is only a placeholder; the saved item object replaces it once
                ' the new position is selected.
                .Items.Insert(ind + 1, .Text)
                .SetSelected(ind + 1, True)
                .Items(.SelectedIndex) = item
                ' A newly inserted item is unchecked, so the saved check state is put back.
                .SetItemCheckState(.SelectedIndex, chk)
            End If
        End With
    End Sub

    Private Sub btnMoveUp_Click(sender As Object, e As EventArgs) Handles btnMoveUp.Click
        With chklCols
            If .SelectedIndex <= 0 Then
                Beep()
            Else
                Dim ind As Integer = .SelectedIndex
                Dim chk As CheckState = .GetItemCheckState(ind)
                Dim item As Object = .Items(.SelectedIndex)
                ' Inserting above first shifts the original item down one place, so it is then
                ' removed at ind + 1. Example: with ind = 2, the insert goes at 1 and the original
                ' moves from 2 to 3.
                .Items.Insert(ind - 1, .Text)
                .Items.RemoveAt(ind + 1)
                .SetSelected(ind - 1, True)
                .Items(.SelectedIndex) = item
                .SetItemCheckState(.SelectedIndex, chk)
            End If
        End With
    End Sub

    Private Sub chklCols_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chklCols.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected; the buttons keep their current state in
        ' that case.
        If chklCols.SelectedIndex >= 0 Then
            If chklCols.SelectedIndex = 0 Then
                btnMoveUp.Enabled = False
            Else
                btnMoveUp.Enabled = True
            End If

            If chklCols.SelectedIndex = chklCols.Items.Count - 1 Then
                btnMoveDown.Enabled = False
            Else
                btnMoveDown.Enabled = True
            End If
            If chklCols.GetItemChecked(chklCols.SelectedIndex) Then
                btnShow.Enabled = False
                btnHide.Enabled = True
            Else
                btnHide.Enabled = False
                btnShow.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ' Needs a selected item, because an index of -1 throws.
        chklCols.SetItemChecked(chklCols.SelectedIndex, True)
    End Sub

    Private Sub btnHide_Click(sender As Object, e As EventArgs) Handles btnHide.Click
        chklCols.SetItemChecked(chklCols.SelectedIndex, False)
    End Sub

    Private Sub btnRest_Click(sender As Object, e As EventArgs) Handles btnRest.Click
        reset()
    End Sub


    ''' <summary>
    ''' Only checks matching items and never unchecks any, so items checked since loading stay
    ''' checked after Reset.
    ''' </summary>
    Public Sub reset()
        Dim listfields As String() = strListColumnus.Split(";"c)
        For i As Integer = 0 To chklCols.Items.Count - 1
            For Each ch As String In listfields
                If ch = chklCols.Items(i) Then
                    chklCols.SetItemChecked(i, True)
                End If

            Next
        Next

        ' Selecting the first item raises SelectedIndexChanged, which sets the button states. This
        ' throws if the list has no items.
        chklCols.SetSelected(0, True)
    End Sub

End Class
