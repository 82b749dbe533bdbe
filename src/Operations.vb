Imports Microsoft.Win32
Public Class Operations
#Region "CHECK IF AGREED"
    Public Shared Function IsAgreedVersion() As Boolean
        Try
            Dim mstrConnectionString As String = My.Settings.Agca_Server_con.Replace("@@@@", GlobalDeclarations.objGlobalCenter.Tcnt_IP)
            Dim sql As String = "SELECT * FROM table6 "
            Dim dt As DataTable = AGCA.DataAccessLayer.DBClass.ExecuteSelect(sql, mstrConnectionString)
            If dt.Rows.Count > 0 Then
                Dim key As String = dt.Rows(0)("A19641")
                Dim Value As String = dt.Rows(0)("A19640")
                Value = GlobalDeclarations.objGlobalTextCompr.Decode(Value, key)
                If Value = My.Settings.AgreementVersion & "-" & My.Application.Info.Version.ToString Then
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
#Region "DISABLE TSKMANAGER"
    Public Shared Sub DisableTskMngr()
        On Error Resume Next
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", True)
        key.SetValue("DisableTaskMgr", 1)

    End Sub
#End Region
#Region "ENABLE TSKMANAGER"
    Public Shared Sub EnableTskMngr()
        On Error Resume Next
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", True)
        key.SetValue("DisableTaskMgr", 0)

    End Sub
#End Region
End Class
