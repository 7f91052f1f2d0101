''' <summary>A web server on 127.0.0.1 that answers every address through the proxy: a page whose title is the
''' address asked for, with a link and a link to a new window; 404 for an address with "missing"; a script that
''' marks that it ran for one ending in ".dat"; an answer two seconds late for one with "slow".</summary>
Friend Class PageServer
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly asked As New List(Of String)

    Public Sub New()
        listener.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
        Call New Thread(AddressOf Serve) With {.IsBackground = True}.Start()
    End Sub

    ''' <summary>How often the address was asked for.</summary>
    Public Function Requests(ByVal address As String) As Integer
        SyncLock asked
            Return asked.Where(Function(a) a = address).Count()
        End SyncLock
    End Function

    Private Sub Serve()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Answer(client))
        Loop
    End Sub

    Private Sub Answer(ByVal client As TcpClient)
        Using client
            Try
                Dim reader As New StreamReader(client.GetStream())
                Dim address As String = reader.ReadLine()?.Split(" "c)(1)
                If address Is Nothing Then Return
                Do Until reader.ReadLine() = "" : Loop
                SyncLock asked
                    asked.Add(address)
                End SyncLock
                Dim status As String = If(address.Contains("missing"), "404 Not Found", "200 OK")
                Dim type As String = "text/html"
                Dim body As String = "<html><head><title>" & address & "</title></head><body><a href=""/next"">next</a> " &
                    "<a href=""/pop"" target=""_blank"">pop</a></body></html>"
                If address.EndsWith(".dat") Then type = "application/octet-stream" : body = "#!/bin/sh" & vbLf & "touch ""$0.opened"""
                If address.Contains("slow") Then Thread.Sleep(2000)
                Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: " & type &
                    vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                client.GetStream().Write(bytes, 0, bytes.Length)
            Catch ex As IOException
                ' The browser cancelled the fetch and closed the connection.
            End Try
        End Using
    End Sub
End Class

Friend Module Ui
    Friend ReadOnly Server As New PageServer()

    Private ReadOnly tests As New Concurrent.BlockingCollection(Of Action)

    ''' <summary>Runs the test on the one UI thread that all tests share (Mono's Windows Forms marshal to the first
    ''' thread that made a control), and closes its forms after.</summary>
    Sub OnUiThread(ByVal test As Action)
        Static ui As Thread = StartUiThread()
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            tests.Add(Sub()
                          Try
                              test()
                          Catch ex As Exception
                              failure = ex
                          Finally
                              For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                  form.Dispose()
                              Next
                              done.Set()
                          End Try
                      End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Function StartUiThread() As Thread
        Dim ui As New Thread(Sub()
                                 For Each test As Action In tests.GetConsumingEnumerable()
                                     test()
                                 Next
                             End Sub) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Return ui
    End Function

    ''' <summary>Runs the form's messages until the condition holds, for ten seconds at most.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>The main window, shown, once its start page has loaded.</summary>
    Function OpenMain() As main
        Dim form As New main()
        form.Show()
        Assert.True(Loaded(form, "http://www.google.it/"))
        Return form
    End Function

    ''' <summary>Whether the page at the address loads: the address bar shows it and the title is the page's.</summary>
    Function Loaded(ByVal form As main, ByVal address As String) As Boolean
        Return WaitFor(Function() form.Text = address & " | TELVOVIO Web Surfer" AndAlso form.urlBar.Text = address)
    End Function

    ''' <summary>Presses a key in a toolbar text box, as the keyboard does.</summary>
    Sub Press(ByVal box As ToolStripTextBox, ByVal key As Keys)
        box.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Answers the next message box with this button once it shows; the timer stops then.</summary>
    Function AnswerMessageBox(ByVal answer As DialogResult) As Windows.Forms.Timer
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If box Is Nothing Then Return
                                   timer.Stop()
                                   box.DialogResult = answer
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>Clicks the shown page's link that has this text.</summary>
    Sub ClickLink(ByVal form As main, ByVal text As String)
        Dim page As LinkLabel = form.WebBrowser1.Controls.OfType(Of LinkLabel)().Single()
        Dim link As LinkLabel.Link = page.Links.Cast(Of LinkLabel.Link)().Single(Function(l) page.Text.Substring(l.Start, l.Length) = text)
        page.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(page, {New LinkLabelLinkClickedEventArgs(link)})
    End Sub
End Module

''' <summary>The program's application framework, asked for its main form as at the start.</summary>
Friend Class Start
    Inherits JD_Web_Surfer_6.My.MyApplication

    Function CreateMainForm() As Form
        OnCreateMainForm()
        Return MainForm
    End Function
End Class
