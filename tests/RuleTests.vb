''' <summary>The rules that the browser's jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub AddressBarIgnoresEmptyBlankAndMalformedAddresses()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ' The cases are an empty address, about:blank, and a host containing a
                       ' space.
                       For Each address As String In {"", "about:blank", "http://bad host/"}
                           form.urlBar.Text = address
                           Press(form.urlBar, Keys.Enter)
                           ' Any navigation would change the stub's Url as soon as it was set, so
                           ' no waiting is needed to see that none happened.
                           Assert.Equal("http://www.google.it/", form.WebBrowser1.Url.AbsoluteUri)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub SearchJoinsWordsWithPlusAndAnEmptyBoxLoadsGoogle()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.GoogleBox.Text = "blue sky today"
                       ' Enter in the search box must search just as the button does.
                       Press(form.GoogleBox, Keys.Enter)
                       Assert.True(Loaded(form, "http://www.google.com/search?hl=en&q=blue+sky+today"))
                       form.GoogleBox.Text = ""
                       form.GoogleSearch.PerformClick()
                       ' An empty box opens the home page instead of a search with an empty q.
                       Assert.True(Loaded(form, "http://www.google.com/"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BackAndForwardDoNothingAtTheEndsOfHistory()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ' At the start, history holds only the start page, so Back leaves the
                       ' address as it is.
                       form.Indietro.PerformClick()
                       Assert.Equal("http://www.google.it/", form.urlBar.Text)
                       form.HomePage.PerformClick()
                       ' HomePage has just added the newest entry, so there is nothing to go
                       ' forward to.
                       form.Avanti.PerformClick()
                       Assert.Equal("http://www.google.com/", form.urlBar.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FailedFetchShowsTheErrorWithAnEmptyTitle()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.urlBar.Text = "www.example.com/missing"
                       Press(form.urlBar, Keys.Enter)
                       ' The server answers 404 for "missing"; the stub then shows the error with
                       ' an empty title, leaving only the separator and the program's name.
                       Assert.True(WaitFor(Function() form.Text = " | TELVOVIO Web Surfer"))
                       Assert.Equal("http://www.example.com/missing", form.urlBar.Text)
                       ' Controls(0) is the stub's LinkLabel, whose text is the error message.
                       Assert.Contains("404", form.WebBrowser1.Controls(0).Text)
                   End Sub)
    End Sub
End Class
