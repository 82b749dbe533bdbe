' Shows one note as a label that a click selects and a double click opens for editing. Selecting
' clears the highlight on every sibling note label in the note panel of the main simulator form,
' so only one label stays CornflowerBlue. The Arabic or English form is picked from the
' candidate's language. Both paths copy lblNote.Tag into the shared intNoteID. The double click
' also sets strEditCase to "Edit" before showing frmNotes, which reads that state.
Imports System.Windows.Forms

Public Class UserControlHomeNoteDetailsButton_En
    Public NoteDate As String
    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    Private Sub UserControlHomeNoteDetailsButton_En_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Transparent is the unselected state that SelectNote tests for; a label with any other
        ' colour is left alone by its toggle.
        lblNote.BackColor = Color.Transparent
    End Sub

    Private Sub UserControlHomeNoteDetailsButton_En_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        properties()
    End Sub
    Private Sub lblNote_DoubleClick(sender As Object, e As EventArgs) Handles lblNote.DoubleClick
        properties()
    End Sub

    Private Sub lblNote_Click(sender As Object, e As EventArgs) Handles lblNote.Click
        SelectNote()
    End Sub
#Region "methods"
    ''' <summary>
    ''' The shared state is set before frmNotes is shown so that the form opens this note for
    ''' editing. Any exception from reading the Tag or showing the form is reported through objEx
    ''' with the prefix "1:".
    ''' </summary>
    Private Sub properties()
        Try
            strEditCase = "Edit"
            intNoteID = lblNote.Tag
            frmNotes.Show()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try

    End Sub

    Private Sub SelectNote()


        ' A blue label is deselected and intNoteID keeps its value; a transparent label becomes
        ' the only selection.
        If lblNote.BackColor = Color.CornflowerBlue Then
            lblNote.BackColor = Color.Transparent
        ElseIf lblNote.BackColor = Color.Transparent Then
            If objGlobalCandidate.CAN_Language = Language.Arabic Then
                ' Walks panel, then TableLayoutPanel rows, then note controls, then their inner
                ' TableLayoutPanel, then labels, so only labels nested at exactly that depth are
                ' cleared.
                For Each tableL In frmOutLookMainSimulator.pnlListViewMessages.Controls
                    If TypeOf tableL Is TableLayoutPanel Then
                        For Each UserCNTEBN In tableL.controls
                            If TypeOf UserCNTEBN Is UserControlHomeNoteDetailsButton_En Then
                                For Each tablleE In UserCNTEBN.controls
                                    If TypeOf tablleE Is TableLayoutPanel Then
                                        For Each labl In tablleE.controls
                                            If TypeOf labl Is Label Then
                                                labl.BackColor = Color.Transparent
                                            End If
                                        Next
                                    End If
                                Next
                            End If

                        Next
                    End If
                Next
            Else
                For Each tableL In frmOutLookMainSimulator_En.pnlListViewMessages.Controls
                    If TypeOf tableL Is TableLayoutPanel Then
                        For Each UserCNTEBN In tableL.controls
                            If TypeOf UserCNTEBN Is UserControlHomeNoteDetailsButton_En Then
                                For Each tablleE In UserCNTEBN.controls
                                    If TypeOf tablleE Is TableLayoutPanel Then
                                        For Each labl In tablleE.controls
                                            If TypeOf labl Is Label Then
                                                labl.BackColor = Color.Transparent
                                            End If
                                        Next
                                    End If
                                Next
                            End If

                        Next
                    End If
                Next

            End If
            ' Highlighting after the sweep keeps this label blue, because the sweep cleared it
            ' too.
            lblNote.BackColor = Color.CornflowerBlue
            intNoteID = lblNote.Tag
        End If

    End Sub

#End Region
End Class
