' Stand-in for the WebKit.NET browser control (WebKit.WebKitBrowser), a native renderer that no registry here serves.
' It fetches pages with System.Net (so http_proxy is honoured) and shows their text and links; no scripts,
' styles, images or cookies.

Public Class WebKitBrowser
    Inherits Control

    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
    Public Event DownloadBegin(ByVal sender As Object, ByVal e As FileDownloadBeginEventArgs)
    Public Event NewWindowRequest(ByVal sender As Object, ByVal e As NewWindowRequestEventArgs)

    Private ReadOnly history As New List(Of Uri)
    Private index As Integer = -1
    Private fetch As WebClient
    Private ReadOnly view As New LinkLabel With {.Dock = DockStyle.Fill, .UseMnemonic = False}

    Public Sub New()
        Controls.Add(view)
        AddHandler view.LinkClicked, AddressOf view_LinkClicked
    End Sub

    Public ReadOnly Property DocumentTitle() As String = ""

    Public Property Url() As Uri
        Get
            Return If(index < 0, Nothing, history(index))
        End Get
        Set(ByVal value As Uri)
            history.RemoveRange(index + 1, history.Count - index - 1)
            history.Add(value)
            index += 1
            Load()
        End Set
    End Property

    ''' <summary>Throws UriFormatException for an address that is not absolute.</summary>
    Public Sub Navigate(ByVal address As String)
        Url = New Uri(address)
    End Sub

    Public Sub GoBack()
        If index > 0 Then index -= 1 : Load()
    End Sub

    Public Sub GoForward()
        If index < history.Count - 1 Then index += 1 : Load()
    End Sub

    ''' <summary>Fetches the page again; Control.Refresh, which Windows Forms calls to repaint, stays a repaint.</summary>
    Public Shadows Sub Refresh()
        If index >= 0 Then Load()
    End Sub

    ''' <summary>Cancels a running fetch, which then raises nothing.</summary>
    Public Sub [Stop]()
        If fetch IsNot Nothing Then fetch.CancelAsync()
        fetch = Nothing
    End Sub

    Private Sub Load()
        [Stop]()
        fetch = New WebClient()
        AddHandler fetch.DownloadDataCompleted, AddressOf Fetched
        fetch.DownloadDataAsync(Url)
    End Sub

    ''' <summary>Runs on the UI thread, through the synchronization context that the control installed.</summary>
    Private Sub Fetched(ByVal sender As Object, ByVal e As DownloadDataCompletedEventArgs)
        If sender IsNot fetch Then Return
        fetch = Nothing
        If e.Error IsNot Nothing Then
            ShowPage("", e.Error.Message)
        Else
            Dim headers As WebHeaderCollection = CType(sender, WebClient).ResponseHeaders
            Dim type As String = If(headers("Content-Type"), "text/html")
            Dim disposition As String = If(headers("Content-Disposition"), "")
            If disposition.StartsWith("attachment") OrElse Not type.StartsWith("text/") Then
                Dim name As Match = Regex.Match(disposition, "filename=""?([^"";]+)")
                Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(),
                    IO.Path.GetFileName(If(name.Success, name.Groups(1).Value, Url.Segments.Last())))
                File.WriteAllBytes(path, e.Result)
                RaiseEvent DownloadBegin(Me, New FileDownloadBeginEventArgs(New Download(path)))
                Return
            End If
            Dim text As String = Encoding.UTF8.GetString(e.Result)
            If type.Contains("html") Then ShowHtml(text) Else ShowPage("", text)
        End If
        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(Url))
    End Sub

    Private Sub ShowPage(ByVal title As String, ByVal text As String)
        _DocumentTitle = title
        view.Text = text
        view.Links.Clear()
    End Sub

    ''' <summary>Shows the body's text, with each link where its text stands.</summary>
    Private Sub ShowHtml(ByVal html As String)
        Dim title As Match = Regex.Match(html, "<title[^>]*>([\s\S]*?)</title>", RegexOptions.IgnoreCase)
        html = Regex.Replace(html, "<(head|script|style)\b[\s\S]*?</\1>", "", RegexOptions.IgnoreCase)
        Dim text As New StringBuilder()
        Dim links As New List(Of LinkLabel.Link)
        Dim at As Integer = 0
        For Each a As Match In Regex.Matches(html, "<a\b([^>]*)>([\s\S]*?)</a>", RegexOptions.IgnoreCase)
            text.Append(Plain(html.Substring(at, a.Index - at)))
            Dim label As String = Plain(a.Groups(2).Value)
            Dim href As Match = Regex.Match(a.Groups(1).Value, "href\s*=\s*[""']?([^""'\s>]*)", RegexOptions.IgnoreCase)
            If href.Success Then
                Dim blank As Boolean = Regex.IsMatch(a.Groups(1).Value, "target\s*=\s*[""']?_blank", RegexOptions.IgnoreCase)
                links.Add(New LinkLabel.Link(text.Length, label.Length, {WebUtility.HtmlDecode(href.Groups(1).Value), blank}))
            End If
            text.Append(label)
            at = a.Index + a.Length
        Next
        text.Append(Plain(html.Substring(at)))
        ShowPage(If(title.Success, Plain(title.Groups(1).Value).Trim(), ""), text.ToString())
        For Each link As LinkLabel.Link In links
            view.Links.Add(link)
        Next
    End Sub

    Private Shared Function Plain(ByVal html As String) As String
        html = Regex.Replace(html, "\s+", " ")
        html = Regex.Replace(html, "</?(br|p|div|h\d|li|tr)\b[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
        Return WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", ""))
    End Function

    ''' <summary>A link navigates here, resolved against the page's address; target="_blank" asks for a new window.</summary>
    Private Sub view_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim data As Object() = CType(e.Link.LinkData, Object())
        Dim address As New Uri(Url, CStr(data(0)))
        If CBool(data(1)) Then
            RaiseEvent NewWindowRequest(Me, New NewWindowRequestEventArgs(address.AbsoluteUri))
        Else
            Url = address
        End If
    End Sub
End Class

Public Class Download
    Public ReadOnly Property FilePath() As String

    Public Sub New(ByVal filePath As String)
        Me.FilePath = filePath
    End Sub
End Class

Public Class FileDownloadBeginEventArgs
    Inherits EventArgs

    Public ReadOnly Property Download() As Download

    Public Sub New(ByVal download As Download)
        Me.Download = download
    End Sub
End Class

Public Class NewWindowRequestEventArgs
    Inherits EventArgs

    Public ReadOnly Property Url() As String

    Public Sub New(ByVal url As String)
        Me.Url = url
    End Sub
End Class
