''' <summary>
''' The Settings dialog of the General page of Internet Options: how often stored pages are checked
''' (rdHistoryTemporaryInternetFiles, the index of the chosen option), the disk space and the days
''' pages stay in history. OK keeps them in objOptions; the Internet Options dialog stores them.
''' </summary>
Public Class frmTemporaryInternetFilesAndHistorySettings

    Private Sub frmTemporaryInternetFilesAndHistorySettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim options() As RadioButton = {rdEveryVisit, rdEveryStart, rdAutomatically, rdNever}
        options(Math.Max(0, Math.Min(3, objOptions.ShowHistTemporaryInternetFiles))).Checked = True
        nudDiskSpace.Value = Math.Max(nudDiskSpace.Minimum, Math.Min(nudDiskSpace.Maximum, objOptions.ShowHistDiskSpace))
        nudDays.Value = Math.Max(nudDays.Minimum, Math.Min(nudDays.Maximum, objOptions.ShowHistPagDays))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim options() As RadioButton = {rdEveryVisit, rdEveryStart, rdAutomatically, rdNever}
        For i As Integer = 0 To options.Length - 1
            If options(i).Checked Then objOptions.ShowHistTemporaryInternetFiles = i
        Next
        objOptions.ShowHistDiskSpace = nudDiskSpace.Value
        objOptions.ShowHistPagDays = nudDays.Value
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
