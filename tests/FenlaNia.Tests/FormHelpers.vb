' What the tests share to drive the program's forms.
Friend Module FormHelpers
    ''' <summary>
    ''' Runs the action on the next shown form of this type that fits (a modal dialog blocks the
    ''' test until then). Disposing the timer returned gives up the wait.
    ''' </summary>
    Friend Function AnswerNext(Of T As Form)(action As Action(Of T), Optional fits As Func(Of T, Boolean) = Nothing) As Timer
        Dim tmr As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler tmr.Tick, Sub()
                                 Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso (fits Is Nothing OrElse fits(f)))
                                 If frm Is Nothing Then Exit Sub
                                 tmr.Dispose()
                                 action(frm)
                             End Sub
        Return tmr
    End Function

    ''' <summary>The first node of the tree, at any depth, that fits.</summary>
    Friend Function FindNode(ByVal nodes As TreeNodeCollection, ByVal fits As Func(Of TreeNode, Boolean)) As TreeNode
        For Each node As TreeNode In nodes
            If fits(node) Then Return node
            Dim found As TreeNode = FindNode(node.Nodes, fits)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Runs the action with the dates of ar-JO (day first), as on an Arabic Windows.</summary>
    Friend Sub InDayFirstCulture(action As Action)
        Dim ciOld As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ar-JO")
        Try
            action()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ciOld
        End Try
    End Sub

    ''' <summary>Answers Mono's next save dialog with the file name given, as if typed and saved.</summary>
    Friend Sub AnswerNextSaveDialog(strFile As String)
        ' The dialog's form names the dialog, whose file name box and Save button it holds.
        AnswerNext(Of Form)(Sub(f)
                                Dim dlg As Object = f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                                GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg).Text = strFile
                                GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg).PerformClick()
                            End Sub, Function(f) f.GetType().Name = "DialogForm")
    End Sub

    ''' <summary>
    ''' Runs the action and returns the text of the message box it shows, closing that box
    ''' (Nothing when none shows).
    ''' </summary>
    Friend Function MessageShownBy(action As Action) As String
        Dim strText As String = Nothing
        ' Mono's message box form keeps its text in msgbox_text.
        Dim tmr As Timer = AnswerNext(Of Form)(Sub(frmOpen)
                                                   strText = CStr(frmOpen.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frmOpen))
                                                   frmOpen.Close()
                                               End Sub, Function(f) f.GetType().Name = "MessageBoxForm")
        action()
        tmr.Dispose()
        Return strText
    End Function
End Module
