Partial Class frmCreateNewTasks
    ' The task being edited (0 for a new one) and its row as read at opening and at filling.
    Private intCurrentTaskID As Integer
    Private dtblTasks As DataTable
    Private DTTasks As DataTable
    ' The start date of the task last saved or deleted.
    Private dateTask As String

    Private Const WM_LBUTTONDOWN As Integer = &H201

    ''' <summary>
    ''' The mouse press DropDownCalendar sends to a date picker, carried out on the managed
    ''' picker: it takes the focus, from where the keyboard opens its calendar.
    ''' </summary>
    Private Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Dim ctl As Control = Control.FromHandle(hWnd)
        If ctl Is Nothing Then Return 0
        If msg = WM_LBUTTONDOWN Then ctl.Focus()
        Return 1
    End Function
End Class
