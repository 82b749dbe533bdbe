' Stand-in for the browser engine of the WebBrowser control (the browser simulator's WebBrowser1),
' which shows nothing under Mono here (Navigate leaves Url empty and raises no events). PageBrowser
' loads a local page of the simulator (src/htmlpages_ar, src/htmlpages_en), raises Navigating and
' DocumentCompleted as WebBrowser does, and shows the page plainly: its text, with its links as
' clickable link areas. Link clicks do not navigate by themselves: they raise the link's MouseUp,
' which the browser form handles.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class PageBrowser
    Inherits Panel

    Public Event Navigating(ByVal sender As Object, ByVal e As WebBrowserNavigatingEventArgs)
    Public Event DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)

    Private mUrl As Uri
    Private mDocument As PageDocument
    Private lblPage As PageView

    Public Property IsWebBrowserContextMenuEnabled As Boolean
    Public Property WebBrowserShortcutsEnabled As Boolean

    Public Sub New()
        BackColor = Color.White
        AutoScroll = True
        lblPage = NewView()
    End Sub

    Private Function NewView() As PageView
        Dim view As New PageView
        view.AutoSize = True
        view.Location = New Point(8, 8)
        view.Font = New Font(FontFamily.GenericSansSerif, 11)
        Controls.Add(view)
        Return view
    End Function

    Public ReadOnly Property Url As Uri
        Get
            Return mUrl
        End Get
    End Property

    Public ReadOnly Property Document As PageDocument
        Get
            Return mDocument
        End Get
    End Property

    Public ReadOnly Property DocumentText As String
        Get
            If mDocument Is Nothing Then Return ""
            Return mDocument.Html
        End Get
    End Property

    Public Sub Navigate(ByVal urlString As String)
        Dim target As New Uri(urlString)
        Dim args As New WebBrowserNavigatingEventArgs(target, "")
        RaiseEvent Navigating(Me, args)
        If args.Cancel Then Return
        mUrl = target
        Dim strHtml As String = ""
        If File.Exists(target.LocalPath) Then strHtml = File.ReadAllText(target.LocalPath)
        mDocument = New PageDocument(strHtml, target)
        ' A new view for each page: Mono's LinkLabel keeps the focused link of its old links.
        Controls.Remove(lblPage)
        lblPage.Dispose()
        lblPage = NewView()
        lblPage.Show(mDocument)
        AutoScrollPosition = New Point(0, 0)
        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(target))
    End Sub

    Public Overrides Sub Refresh()
        MyBase.Refresh()
        If mUrl IsNot Nothing Then Navigate(mUrl.AbsoluteUri)
    End Sub

    Public Sub [Stop]()
    End Sub

    Public Sub ShowSaveAsDialog()
        Using dlg As New SaveFileDialog
            dlg.Filter = "Web page (*.htm)|*.htm"
            If mUrl IsNot Nothing Then dlg.FileName = Path.GetFileName(mUrl.LocalPath)
            If dlg.ShowDialog() = DialogResult.OK Then File.WriteAllText(dlg.FileName, DocumentText)
        End Using
    End Sub

    ''' <summary>The page as text, with one link area for each of the document's links.</summary>
    Private Class PageView
        Inherits LinkLabel

        Private mDocument As PageDocument

        Public Overloads Sub Show(ByVal doc As PageDocument)
            mDocument = doc
            Text = doc.Text
            Links.Clear()
            For Each lnk As PageLink In doc.Links
                Links.Add(lnk.Start, lnk.InnerText.Length, lnk)
            Next
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim hit As LinkLabel.Link = PointInLink(e.X, e.Y)
            If hit IsNot Nothing Then CType(hit.LinkData, PageLink).RaiseMouseUp(e)
        End Sub

        ''' <summary>A right click on a link opens the link's own menu (its MouseUp), not the page's menu too.</summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = &H7B Then
                Dim pt As Point = PointToClient(Cursor.Position)
                If PointInLink(pt.X, pt.Y) IsNot Nothing Then Return
            End If
            MyBase.WndProc(m)
        End Sub
    End Class
End Class

''' <summary>The loaded page: its html, plain text and links.</summary>
Public Class PageDocument
    Public ReadOnly Html As String
    Public ReadOnly Text As String
    Public ReadOnly Links As New List(Of PageLink)

    ''' <summary>Links are kept as absolute addresses, resolved against the page's own address.</summary>
    Public Sub New(ByVal strHtml As String, ByVal objUrl As Uri)
        Html = strHtml
        Dim body As String = Regex.Replace(strHtml, "<head>.*?</head>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        body = Regex.Replace(body, "\s+", " ")
        body = Regex.Replace(body, "<(br|/p|/h\d|/li|/div|/tr|/title)[^>]*>", vbLf, RegexOptions.IgnoreCase)
        Dim sb As New Text.StringBuilder
        Dim pos As Integer = 0
        For Each a As Match In Regex.Matches(body, "<a\s[^>]*href\s*=\s*[""']([^""']*)[""'][^>]*>(.*?)</a>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Append(sb, body.Substring(pos, a.Index - pos))
            Dim lnk As New PageLink(New Uri(objUrl, Net.WebUtility.HtmlDecode(a.Groups(1).Value)).AbsoluteUri, Plain(a.Groups(2).Value).Trim, sb.Length)
            If lnk.InnerText = "" Then lnk = New PageLink(lnk.Href, lnk.Href, sb.Length)
            sb.Append(lnk.InnerText)
            Links.Add(lnk)
            pos = a.Index + a.Length
        Next
        Append(sb, body.Substring(pos))
        Text = sb.ToString
    End Sub

    ''' <summary>Adds the text of a piece of html; the page starts with its first visible character.</summary>
    Private Shared Sub Append(ByVal sb As Text.StringBuilder, ByVal strHtml As String)
        If sb.Length = 0 Then sb.Append(Plain(strHtml).TrimStart) Else sb.Append(Plain(strHtml))
    End Sub

    Private Shared Function Plain(ByVal strHtml As String) As String
        Return Net.WebUtility.HtmlDecode(Regex.Replace(strHtml, "<[^>]*>", "")).Replace(vbLf & " ", vbLf)
    End Function

    ''' <summary>Copy puts the page text on the clipboard; other commands do nothing.</summary>
    Public Function ExecCommand(ByVal command As String, ByVal showUI As Boolean, ByVal value As Object) As Boolean
        If command = "Copy" AndAlso Text.Trim <> "" Then
            Clipboard.SetText(Text.Trim)
            Return True
        End If
        Return False
    End Function
End Class

''' <summary>One link of a page.</summary>
Public Class PageLink
    Public ReadOnly Href As String
    Public ReadOnly InnerText As String
    Friend ReadOnly Start As Integer
    Public Event MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

    Public Sub New(ByVal strHref As String, ByVal strText As String, ByVal intStart As Integer)
        Href = strHref
        InnerText = strText
        Start = intStart
    End Sub

    Public Function GetAttribute(ByVal name As String) As String
        If name.ToLower = "href" Then Return Href
        Return ""
    End Function

    Friend Sub RaiseMouseUp(ByVal e As MouseEventArgs)
        RaiseEvent MouseUp(Me, e)
    End Sub
End Class
