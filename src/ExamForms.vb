''' <summary>
''' Docks an exam window along the bottom of the screen and locks down the exam's Office application
''' window so the candidate cannot close it or capture the screen. SetLocationsOnScreen sizes the
''' form and the Office window, then waits until a matching top-level window exists.
''' ObtainWindowHandle finds windows whose titles contain a given text, and DisableMsCloseButton
''' strips the Close item from each window found. The command-bar helpers switch one Office menu
''' control on or off through late binding. DisablePrintScreenAndInternetExplorer is a polling check
''' that swaps the clipboard contents when Print Screen is down.
''' </summary>
Public Class ExamForms
#Region " Api Calls and Constants "
    ''' <summary>
    ''' MF_BYPOSITION makes RemoveMenu read its position argument as a zero-based index rather than
    ''' a command ID.
    ''' </summary>
    Private Const MF_BYPOSITION = &H400
    Private Const MF_DISABLED = &H2

    ''' <summary>
    ''' Returns nonzero while the key is down or was pressed since the last call; the Print Screen
    ''' poll relies on this.
    ''' </summary>
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Keys) As Integer
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As Integer, ByVal revert As Integer) As Integer
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal menu As Integer) As Integer
    Private Declare Function RemoveMenu Lib "user32" (ByVal menu As Integer, ByVal position As Integer, ByVal flags As Integer) As Integer
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As Integer) As Integer

    Private Declare Function FormatMessageA Lib "kernel32" (ByVal flags As Integer, ByRef source As Object, ByVal messageID As Integer, ByVal languageID As Integer, ByRef buffer As String, ByVal size As Integer, ByRef arguments As Integer) As Integer

    Public Declare Function GetForegroundWindow Lib "user32" () As Integer
    Public Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As Integer, ByRef lpString As String, ByVal nMaxCount As Integer) As Integer
    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As Integer, ByVal uCmd As Integer) As Integer
    Public Declare Function SetWindowPos Lib "user32.dll" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

#End Region

#Region " Disable Close Button On Form "

    ''' <summary>
    ''' Removes the last item of the form's system menu and redraws the menu bar, so both the
    ''' title-bar Close button and the Close menu entry go away. Reading form.Handle creates the
    ''' window if it does not exist yet.
    ''' </summary>
    Public Shared Sub DisableCloseButton(ByVal form As Form)
        Dim hMenu As Integer
        Dim iMenuItemCount As Integer

        ' Get the handle of the system menu. Where user32 is not there (Mono), the form loses its
        ' window buttons instead, so the candidate still has no Close button.
        Try
            hMenu = GetSystemMenu(form.Handle.ToInt32, False)
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
            form.ControlBox = False
            Return
        End Try

        ' Get the number of items in the system menu
        iMenuItemCount = GetMenuItemCount(hMenu)

        ' Remove the Close menu item (the last one) from the system menu.
        If RemoveMenu(hMenu, iMenuItemCount - 1, MF_BYPOSITION Or MF_DISABLED) Then
            ' Force a re-draw of the system menu. This is necessary
            ' to remove any remnant of the Close menu item which may
            ' be displayed before the end user opens the system menu.
            If DrawMenuBar(form.Handle.ToInt32) Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same Close-item removal to every top-level window that ObtainWindowHandle finds
    ''' for strName, including windows of other processes.
    ''' </summary>
    Public Shared Sub DisableMsCloseButton(Optional ByVal strName As String = "Microsoft")
        Dim vstrX As Integer
        Dim hMenu As Integer
        Dim iMenuItemCount As Integer
        Dim Result As Integer
        For Each vstrX In ObtainWindowHandle(strName)
            Result = vstrX
            hMenu = GetSystemMenu(Result, False)
            iMenuItemCount = GetMenuItemCount(hMenu)
            ' The Close item is taken to be the last entry, so a menu with 7 items has index 6
            ' removed.
            If RemoveMenu(hMenu, iMenuItemCount - 1, MF_BYPOSITION Or MF_DISABLED) Then
                ' Force a re-draw of the system menu. This is necessary
                ' to remove any remnant of the Close menu item which may
                ' be displayed before the end user opens the system menu.
                If DrawMenuBar(Result) Then
                End If
            End If
        Next vstrX
    End Sub

    ''' <summary>
    ''' Asks the system message table (&amp;H1000) for the text of a Win32 error code into a
    ''' 999-character buffer, then removes CR and LF so the text fits on one line.
    ''' </summary>
    Private Shared Function FormatMessage(ByVal [error] As Integer) As String
        Dim text As String = Space$(999)
        Call FormatMessageA(&H1000, 0, [error], 0, text, 999, 0)
        text = Replace(Replace(text, vbCr, ""), vbLf, "")
        ' The API writes a terminating null, and everything from that null onward is padding from
        ' Space$.
        Return text.Substring(0, text.IndexOf(Chr(0)))
    End Function

    ''' <summary>
    ''' Walks the window list from the foreground window down the Z-order. It collects the handles
    ''' whose title contains lpstrCaption, so windows above the foreground one are never examined.
    ''' </summary>
    Private Shared Function ObtainWindowHandle(ByVal lpstrCaption As String) As ArrayList
        Dim wFoundWin As Integer
        Dim wWin As Integer
        Dim wLen As Integer
        Dim wText As New ArrayList
        Dim i As Double
        Dim x As Double
        Dim sTitle As String
        wLen = 255
        wWin = GetForegroundWindow
        ' GetWindow returns 0 after the last window, and that value ends the loop.
        While wWin
            sTitle = Space$(wLen)
            wFoundWin = GetWindowText(wWin, sTitle, wLen)
            ' Only the first wFoundWin characters are real title text, and windows with a blank
            ' title or a leading null are skipped.
            If (Len(Trim$(sTitle)) <> 0) AndAlso (Asc(Trim$(sTitle)) <> 0) AndAlso (InStr(Left$(sTitle, wFoundWin), lpstrCaption) <> 0) Then
                wText.Add(wWin)
            End If
            ' Command 2 is GW_HWNDNEXT, the next window below in Z-order.
            wWin = GetWindow(wWin, 2)
        End While
        Return wText
    End Function


#End Region

#Region " Set Form Locations "
    ''' <summary>
    ''' Stretches objForm across the screen and places it 30 pixels above the bottom edge. When an
    ''' Office window object is passed, the Office window is fitted into the space above the form,
    ''' and the routine blocks until its top-level window can be found. Only then are Close buttons
    ''' stripped from it.
    ''' </summary>
    Public Shared Sub SetLocationsOnScreen(ByVal objForm As Form, Optional ByVal objMicrosoftWindow As Object = Nothing)


        Dim intCurrentWindowHeight As Integer
        Dim width As Integer
        Dim height As Integer
        Dim strSearchWindowName As String
        Dim strFallBackWindowName As String
        Dim wdMaximized As Integer = -4143
        Dim wdRestore As Integer = 0
        Dim wdWindowStateNormal As Integer = 1
        width = My.Computer.Screen.Bounds.Width
        height = My.Computer.Screen.Bounds.Height

        ' The form's height is read before the form is moved, and the Office window's height is
        ' later derived from it.
        intCurrentWindowHeight = objForm.Height

        objForm.Width = width

        With objForm
            ' Example: screen height 1080 and form height 150 give y = 1080 - 180 = 900.
            .Location = New System.Drawing.Point(0, (height - (objForm.Height + 30)))
            strSearchWindowName = ""
            strFallBackWindowName = ""


            ' With no Office window, only the form is placed. Exam types without an Office
            ' application return early from the Select Case.
            If Not objMicrosoftWindow Is Nothing Then
                Dim lista As ArrayList
                Dim listb As ArrayList
                Select Case GlobalDeclarations.objGlobalCurrentExam
                    Case EVVENIXExams.Access
                        SetWindowPos(objMicrosoftWindow.hWndAccessApp, 0, 0, 0, width, (height - (intCurrentWindowHeight + 30)), 0)
                        strFallBackWindowName = "Access"
                        strSearchWindowName = "قواعد بيانات"
                    Case EVVENIXExams.Excel
                        objExcelApplication.ActiveWorkbook.Windows(1).WindowState = wdMaximized
                        strFallBackWindowName = "Excel"
                        strSearchWindowName = "أوراق العمل"
                    Case EVVENIXExams.PowerPoint
                        objMicrosoftWindow.WindowState = wdWindowStateNormal
                        strFallBackWindowName = "PowerPoint"
                        strSearchWindowName = "عروض تقديمية"
                    Case EVVENIXExams.Word
                        objMicrosoftWindow.WindowState = wdRestore
                        strFallBackWindowName = "Word"
                        strSearchWindowName = "معالج النصوص"
                    Case EVVENIXExams.IT
                        Exit Sub
                    Case EVVENIXExams.Internet
                        Exit Sub
                    Case EVVENIXExams.Typing
                        Exit Sub
                    Case EVVENIXExams.Windows
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
                ' Every Office case above sets a non-empty fallback name, so this block runs for
                ' all four of them.
                If strFallBackWindowName <> "" Or strSearchWindowName = "" Then
                    lista = ObtainWindowHandle(strFallBackWindowName)
                    listb = ObtainWindowHandle(strSearchWindowName)
                    ' This loop polls with no delay or limit until a window titled with either
                    ' name exists. If none ever appears, the call never returns.
                    While lista.Count + listb.Count = 0
                        lista = ObtainWindowHandle(strFallBackWindowName)
                        listb = ObtainWindowHandle(strSearchWindowName)
                    End While
                    ' Each name is used as a title substring, so every window containing it loses
                    ' its Close item.
                    DisableMsCloseButton(strSearchWindowName)
                    DisableMsCloseButton(strFallBackWindowName)
                End If
                ' The Access window was already placed by SetWindowPos, so only the other
                ' applications are moved here.
                If GlobalDeclarations.objGlobalCurrentExam <> EVVENIXExams.Access Then
                    objMicrosoftWindow.Left = 0
                    objMicrosoftWindow.Top = 0
                    ' Continuing the example: (1080 - 180) * 0.75 = 675 high, and on a 1920-wide
                    ' screen 1440 wide.
                    objMicrosoftWindow.Height = (height - (intCurrentWindowHeight + 30)) * 0.75
                    objMicrosoftWindow.Width = width * 0.75
                End If
            End If
        End With

    End Sub
#End Region

#Region " Click Office Button "

    ''' <summary>
    ''' Chooses command bar 2, or 1 for Excel or 41 for Word. It then scans the controls of that
    ''' bar's first control and disables the one whose Id is 752.
    ''' </summary>
    Private Shared Sub DeactivateCmdBar(ByVal objApp As Object, Optional ByVal AppType As String = "")
        ' Any late-bound call that fails, such as a missing bar or control, is skipped silently,
        ' so the method never throws.
        On Error Resume Next
        Dim i As Integer = 2
        If GlobalDeclarations.objGlobalCurrentExam = EVVENIXExams.Excel Then
            i = 1
        End If
        If GlobalDeclarations.objGlobalCurrentExam = EVVENIXExams.Word Then
            i = 41
        End If

        Dim cmd As Microsoft.Office.Core.CommandBarControl
        Dim cmstr As String

        cmstr = ""
        For Each cmd In objApp.CommandBars(i).controls(1).controls
            If cmd.Id = 752 Then
                cmd.Enabled = False
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DeactivateCmdBar but re-enables the control. It then blocks the calling thread for
    ''' two seconds.
    ''' </summary>
    Public Shared Sub ActivateCmdBar(ByVal objApp As Object, Optional ByVal AppType As String = "")
        On Error Resume Next
        Dim i As Integer = 2
        If GlobalDeclarations.objGlobalCurrentExam = EVVENIXExams.Excel Then
            i = 1
        End If
        If GlobalDeclarations.objGlobalCurrentExam = EVVENIXExams.Word Then
            i = 41
        End If
        Dim cmd As Microsoft.Office.Core.CommandBarControl

        Dim cmstr As String
        For Each cmd In objApp.CommandBars(i).Controls(1).controls
            cmstr = cmd.Caption
            If cmd.Id = 752 Then
                cmd.Enabled = True
                Threading.Thread.Sleep(2000)
                Exit For
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Meant to be called repeatedly. Each call scans virtual keys 32 to 255 and stops at the first
    ''' one found down.
    ''' </summary>
    Public Shared Sub DisablePrintScreenAndInternetExplorer()
        On Error Resume Next

        Dim i As Integer

        For i = 32 To 255
            If GetAsyncKeyState(i) Then
                ' Key 44 is Print Screen. The clipboard gets the logo image, replacing a fresh
                ' screenshot, and the logo persists after the application exits. If a lower key
                ' such as Space (32) is down at the same time, the loop exits before reaching 44.
                If i = 44 Then
                    Dim c As Bitmap = Bitmap.FromFile(AppDomain.CurrentDomain.BaseDirectory & "images\logo.jpg", True)
                    Clipboard.SetDataObject(c, True)
                    c.Dispose()
                End If
                Exit Sub
            End If
        Next
    End Sub
End Class
