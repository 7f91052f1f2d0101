''' <summary>
''' A browser window form that wires toolbar buttons, a URL bar and a search box to the embedded
''' WebBrowser1 control. Typed addresses go through Navigate, which screens and prefixes them before
''' loading. Searches are URL-encoded into a Google query string. After loads, the
''' document-completed handlers copy the current address into urlBar and put the page title in the
''' caption. Each new-window request opens another independent instance of this same form.
''' </summary>
Public Class main

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub HomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePage.Click
        WebBrowser1.Navigate("http://www.google.com")
        urlBar.Text = WebBrowser1.Url.AbsoluteUri
    End Sub

    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        WebBrowser1.GoBack()
        urlBar.Text = WebBrowser1.Url.AbsoluteUri

    End Sub

    Private Sub Avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avanti.Click
        WebBrowser1.GoForward()
        urlBar.Text = WebBrowser1.Url.AbsoluteUri
    End Sub

    Private Sub Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(urlBar.Text)
        urlBar.Text = WebBrowser1.Url.AbsoluteUri
    End Sub

    ''' <summary>
    ''' Pressing Enter sends the typed text through Navigate, the same path the Go button takes via
    ''' goButton_Click.
    ''' </summary>
    Private Sub urlBar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles urlBar.KeyDown    'inserendo indirizzo tasto Invio l'URL viene caricato non uso piu il Go.
        If e.KeyCode = Keys.Enter Then
            Navigate(urlBar.Text)
        End If
    End Sub


    ''' <summary>
    ''' This handler and WebBrowser_DocumentCompleted both handle DocumentCompleted, so both run
    ''' after each load. If reading the address throws, the catch falls back to the Google home
    ''' page.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            urlBar.Text = WebBrowser1.Url.AbsoluteUri
        Catch ex As Exception
            WebBrowser1.Navigate("http://www.google.com")
        End Try

    End Sub

    Private Sub WebBrowser1_DownloadBegin(ByVal sender As Object, ByVal e As WebKit.FileDownloadBeginEventArgs) Handles WebBrowser1.DownloadBegin

        'Event che cattura l'inizio di un Download

        If MessageBox.Show("Open " & e.Download.FilePath & "?", "Download", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Process.Start(e.Download.FilePath)
        End If

    End Sub
    Private Sub goButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Go.Click
        'Verifica la stringa immessa e effettua la navigazione
        Navigate(urlBar.Text)
    End Sub

    ''' <summary>
    ''' Empty text and about:blank are ignored, so the current page stays.
    ''' </summary>
    Private Sub Navigate(ByVal address As String)
        'Verifica se la stringa è valida.

        If String.IsNullOrEmpty(address) Then
            Return
        End If
        If address.Equals("about:blank") Then
            Return
        End If

        If Not address.StartsWith("http://") And Not address.StartsWith("https://") Then
            address = "http://" & address
        End If
        Try
            'Naviga verso la pagina richiesta
            WebBrowser1.Navigate(address)
        Catch ex As System.UriFormatException
            Return
        End Try
    End Sub

    Private Sub webBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs)
        urlBar.Text = WebBrowser1.Url.ToString()
    End Sub

    Private Sub webBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        urlBar.Text = WebBrowser1.Url.AbsoluteUri
    End Sub

    Private Sub Interrompi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Interrompi.Click

        WebBrowser1.Stop()

    End Sub

    Private Sub GoogleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleSearch.Click

        ' In Visual Basic an empty string compares equal to Nothing, so a blank box also lands on
        ' the Google home page.
        If Me.GoogleBox.Text = Nothing Then

            Me.WebBrowser1.Navigate("http://www.google.com/")

        Else
            Dim searchQuery As String = Me.GoogleBox.Text

            ' Encoding keeps spaces and symbols from breaking the query, so "cats & dogs" becomes
            ' "cats+%26+dogs".
            searchQuery = System.Net.WebUtility.UrlEncode(searchQuery)

            Me.WebBrowser1.Navigate("http://www.google.com/search?hl=en&q=" + searchQuery)
            urlBar.Text = WebBrowser1.Url.AbsoluteUri
        End If

    End Sub

    Private Sub GoogleBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GoogleBox.KeyDown              'inserendo keyword googlebox tasto Invio effettua la ricerca
        ' Unlike GoogleSearch_Click, this path has no blank check, so pressing Enter in an empty
        ' box sends an empty q value.
        If e.KeyCode = Keys.Enter Then
            Dim searchQuery As String = Me.GoogleBox.Text
            searchQuery = System.Net.WebUtility.UrlEncode(searchQuery)
            Me.WebBrowser1.Navigate("http://www.google.com/search?hl=en&q=" + searchQuery)

        End If
        ' This line is outside the If, so it runs on every key press in the box, not only on
        ' Enter.
        urlBar.Text = WebBrowser1.Url.AbsoluteUri
    End Sub

    Private Sub Aggiorna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aggiorna.Click

        WebBrowser1.Refresh()

    End Sub

    Private Sub Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info.Click

        about.Show()
    End Sub

    Private Sub WebBrowser_NewWindowRequest(ByVal sender As Object, ByVal e As WebKit.NewWindowRequestEventArgs) Handles WebBrowser1.NewWindowRequest

        ' The popup is a full copy of this form with its own toolbar and history, and it loads the
        ' URL the page asked for.
        Dim newWindow As main = New main()
        newWindow.Show()

        newWindow.WebBrowser1.Navigate(e.Url.ToString())

    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            urlBar.Text = WebBrowser1.Url.AbsoluteUri
        Catch ex As Exception
            WebBrowser1.Navigate("http://google.com")
        End Try
        ' The caption is the page title followed by a fixed suffix, so a page titled "News" shows
        ' "News | " plus that suffix.
        Me.Text = WebBrowser1.DocumentTitle & " | TELVOVIO Web Surfer"

    End Sub


End Class
