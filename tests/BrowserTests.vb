''' <summary>Each job of the browser, driven through the main window as a user drives it.</summary>
Public Class BrowserTests

    <Fact>
    Public Sub StartOpensMainOnItsDesignerPage()
        OnUiThread(Sub()
                       ' Start calls the application framework's OnCreateMainForm, so this checks
                       ' the form the program itself would open at launch, not one the test
                       ' builds.
                       Dim form As main = Assert.IsType(Of main)(New Start().CreateMainForm())
                       Assert.Equal("TELVOVIO Web Surfer 6", form.Text)
                       ' Url is read before Show, and the stub's Url is Nothing until something
                       ' has navigated, so the start page must already be requested while the form
                       ' is built.
                       Assert.Equal("http://www.google.it/", form.WebBrowser1.Url.AbsoluteUri)
                       form.Show()
                       ' The test server titles every page with the absolute address it was asked
                       ' for, so Loaded waits for the window title to become that address, " | ",
                       ' then the program's name.
                       Assert.True(Loaded(form, "http://www.google.it/"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub HomePageLoadsGoogle()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.HomePage.PerformClick()
                       ' This is checked straight after the click, with no messages pumped, so the
                       ' address bar must change at once rather than when the page completes.
                       Assert.Equal("http://www.google.com/", form.urlBar.Text)
                       Assert.True(Loaded(form, "http://www.google.com/"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EnterInAddressBarLoadsTheAddress()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.urlBar.Text = "www.example.com/typed"
                       Press(form.urlBar, Keys.Enter)
                       Assert.True(Loaded(form, "http://www.example.com/typed"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GoLoadsTheAddressOnce()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.urlBar.Text = "www.example.com/go"
                       form.Go.PerformClick()
                       Assert.True(Loaded(form, "http://www.example.com/go"))
                       ' After Go, Back must return to the start page; the stub's GoBack fetches
                       ' it again from the server.
                       form.Indietro.PerformClick()
                       Assert.True(Loaded(form, "http://www.google.it/"))
                       ' Requests counts the request lines the server logged, so 1 means the click
                       ' navigated once and not twice.
                       Assert.Equal(1, Server.Requests("http://www.example.com/go"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BackAndForwardMoveThroughHistory()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ClickLink(form, "next")
                       Assert.True(Loaded(form, "http://www.google.it/next"))
                       form.Indietro.PerformClick()
                       Assert.Equal("http://www.google.it/", form.urlBar.Text)
                       Assert.True(Loaded(form, "http://www.google.it/"))
                       form.Avanti.PerformClick()
                       Assert.True(Loaded(form, "http://www.google.it/next"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RefreshFetchesThePageAgain()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.urlBar.Text = "www.example.com/refreshed"
                       Press(form.urlBar, Keys.Enter)
                       Assert.True(Loaded(form, "http://www.example.com/refreshed"))
                       form.Aggiorna.PerformClick()
                       ' The server is counted rather than the title, because the title is already
                       ' the same before the refresh and Loaded would pass at once; 2 counts the
                       ' Enter fetch plus the refresh.
                       Assert.True(WaitFor(Function() Server.Requests("http://www.example.com/refreshed") = 2))
                   End Sub)
    End Sub

    <Fact>
    Public Sub StopLeavesTheLoadingPageUnshown()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.urlBar.Text = "www.example.com/slow"
                       Press(form.urlBar, Keys.Enter)
                       ' The slow page answers after two seconds, so Stop lands while it is still
                       ' loading.
                       form.Interrompi.PerformClick()
                       ' A condition that never holds just pumps messages for three seconds, which
                       ' is long enough for the late answer to arrive and be ignored.
                       WaitFor(Function() False, 3)
                       Assert.Equal("http://www.google.it/ | TELVOVIO Web Surfer", form.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub GoogleSearchLoadsTheResults()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       form.GoogleBox.Text = "red apple"
                       form.GoogleSearch.PerformClick()
                       ' The words are joined with "+" into the q parameter.
                       Assert.True(Loaded(form, "http://www.google.com/search?hl=en&q=red+apple"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub LinkToNewWindowOpensAnotherMainWindow()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ClickLink(form, "pop")
                       ' The "pop" link carries target="_blank", so the stub raises
                       ' NewWindowRequest instead of navigating, and a second main window is
                       ' expected.
                       Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of main)().Count() = 2))
                       Dim popup As main = Application.OpenForms.OfType(Of main)().Single(Function(f) f IsNot form)
                       Assert.True(Loaded(popup, "http://www.google.it/pop"))
                       Assert.Equal("http://www.google.it/ | TELVOVIO Web Surfer", form.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DownloadSavesTheFileAndOpensItOnlyWhenTheUserSaysYes()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ' A fresh GUID name keeps a file from an earlier run from already having an
                       ' ".opened" mark.
                       Dim name As String = Guid.NewGuid().ToString() & ".dat"
                       Dim saved As String = Path.Combine(Path.GetTempPath(), name)
                       ' Mono opens only an executable file: the saved file keeps the mode of the one made here,
                       ' and the served one is a script that leaves a mark when it runs.
                       File.WriteAllText(saved, "")
                       Process.Start("chmod", "+x " & saved).WaitForExit()
                       ' The answer is No first, so the Yes round cannot pass on a mark left by
                       ' the No round.
                       For Each answer As DialogResult In {DialogResult.No, DialogResult.Yes}
                           Dim asking As Windows.Forms.Timer = AnswerMessageBox(answer)
                           form.urlBar.Text = "www.example.com/" & name
                           Press(form.urlBar, Keys.Enter)
                           ' The timer stops only once it has found a modal form and answered it,
                           ' so this waits until the question was shown.
                           Assert.True(WaitFor(Function() Not asking.Enabled))
                           ' The stub saves the download to the temp folder under the address's
                           ' last segment, which is the same path as saved; with No, the mark must
                           ' still be absent after two seconds.
                           Assert.Equal(answer = DialogResult.Yes, WaitFor(Function() File.Exists(saved & ".opened"), 2))
                       Next
                       Assert.Equal("http://www.google.it/ | TELVOVIO Web Surfer", form.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub InfoShowsTheProgramFactsAndOkClosesIt()
        OnUiThread(Sub()
                       Dim form As main = OpenMain()
                       ' The box is opened twice, so a fresh about box must be found and closed
                       ' each time.
                       For Each time As Integer In {1, 2}
                           form.Info.PerformClick()
                           Dim box As about = Application.OpenForms.OfType(Of about)().Single()
                           Assert.Equal("About su TELVOVIO Web Surfer 6", box.Text)
                           Assert.Equal("TELVOVIO Web Surfer 6", box.LabelProductName.Text)
                           Assert.Equal("Version 6.0.0.0", box.LabelVersion.Text)
                           Assert.Equal("Copyright © Example Software House", box.LabelCopyright.Text)
                           Assert.Equal("Example Software House", box.LabelCompanyName.Text)
                           Assert.Contains("web browser", box.TextBoxDescription.Text)
                           box.OKButton.PerformClick()
                           Assert.True(box.IsDisposed)
                       Next
                   End Sub)
    End Sub
End Class
