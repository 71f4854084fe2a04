' One test per job of ../shared/JOBS.md, through the real Form1 and adminconsole,
' against the stand-in server of stubs/ reached as the program's proxy.
Public Class FormTests

    Shared Sub New()
        ' The shared constructor runs once before the first test, so all tests share one server
        ' thread on port 18080 with the single account alice. Its password holds an ampersand and
        ' a space, and the server splits each USER:PASSWORD argument at its first colon only.
        Dim server As New Threading.Thread(Sub() DranezoServer.Main({"18080", "alice:p&ss word"}))
        ' A background thread does not keep the test process alive, which matters because the
        ' server loop never ends.
        server.IsBackground = True
        server.Start()
        ' Every request made through WebRequest, WebClient included, goes to this server whatever
        ' host its URL names. The one-second sleep gives the listener time to start before the
        ' first request.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18080")
        Threading.Thread.Sleep(1000)
    End Sub

    ' Raises an event through the component's own On... method, as Windows Forms does.
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        ' GetMethod with NonPublic and Instance finds the protected On... handlers, and Invoke
        ' passes args as their single parameter.
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ' Lets the window manager act for a second, as the program's message loop does.
    Private Shared Sub Pump()
        ' Always spins about one second of wall-clock time, handling queued window messages.
        Dim limit = Now.AddSeconds(1)
        Do While Now < limit
            Application.DoEvents()
        Loop
    End Sub

    ' Sends the program's requests to another port for one action; nothing listens on port 1.
    Private Shared Sub Through(ByVal port As Integer, ByVal action As Action)
        ' Finally restores the 18080 proxy even when the action throws, so later tests still reach
        ' the server.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port)
        Try
            action()
        Finally
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18080")
        End Try
    End Sub

    Private Shared Function StartMonitoring(ByVal user As String, ByVal password As String) As Form1
        ' The form is shown before typing and clicking. No poll happens here, so a test sees
        ' server answers only after it raises OnTick itself.
        Dim form As New Form1()
        form.Show()
        form.username.Text = user
        form.password.Text = password
        form.controlButton.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub Start_ShowsLoginAndFetchesDataOnce()
        ' Showing the form makes one request with empty fields. An empty username is no account,
        ' so the server answers "403".
        Using form As New Form1()
            form.Show()
            Assert.Equal("DraneZo beAlert - v0.4", form.Text)
            Assert.True(form.username.Visible And form.password.Visible And form.controlButton.Visible)
            Assert.Equal("403", form.outData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Start_OpensWithNoConnection()
        Using form As New Form1()
            ' With the proxy on port 1 the request made by Show cannot connect, yet the form still
            ' appears with outData empty.
            Through(1, Sub() form.Show())
            Assert.True(form.Visible)
            Assert.Equal("", form.outData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartStop_TogglesMonitoringAndLocksLogin()
        ' OnOff, the button caption and the locked fields are checked before any tick, so they
        ' follow from the click alone.
        Using form = StartMonitoring("alice", "p&ss word")
            Assert.Equal("1", form.OnOff.Text)
            Assert.Equal("Stop Monitoring", form.controlButton.Text)
            Assert.False(form.username.Enabled Or form.password.Enabled)
            form.controlButton.PerformClick()
            Assert.Equal("0", form.OnOff.Text)
            Assert.Equal("Start Monitoring", form.controlButton.Text)
            Assert.True(form.username.Enabled And form.password.Enabled)
            ' A tick after stopping must leave the update count at "0".
            Raise(form.timeGet, "OnTick", EventArgs.Empty)
            Assert.Equal("0", form.TS02.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Polling_AlertsNewChatRequestAndCountsUpdates()
        Using form = StartMonitoring("alice", "p&ss word")
            ' Nothing waits for alice yet, so this poll gets "0" and no balloon title is set.
            Raise(form.timeGet, "OnTick", EventArgs.Empty)
            Assert.Equal("0", form.outData.Text)
            Assert.Equal("", form.NotifyIcon1.BalloonTipTitle)
            ' The proxy turns this into a /chat request that raises alice's waiting count. The
            ' next poll takes it back down and receives "1".
            Call New Net.WebClient().DownloadString("http://admin.dranezo.example/chat?username=alice")
            Raise(form.timeGet, "OnTick", EventArgs.Empty)
            Assert.Equal("1", form.outData.Text)
            Assert.Equal("DraneZo Live Chat - beAlert - New chat request", form.NotifyIcon1.BalloonTipTitle)
            ' Two successful polls give "2", and the elapsed label has moved off its zero value.
            Assert.Equal("2", form.TS02.Text)
            Assert.NotEqual("00:00:00", form.ToolStripStatusLabel2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Polling_KeepsMonitoringWhenTheServerFails()
        Using form = StartMonitoring("alice", "p&ss word")
            ' A poll that cannot connect changes neither the update count nor the elapsed label.
            Through(1, Sub() Raise(form.timeGet, "OnTick", EventArgs.Empty))
            Assert.Equal("0", form.TS02.Text)
            Assert.Equal("00:00:00", form.ToolStripStatusLabel2.Text)
            Dim page As New Net.HttpListener()
            page.Prefixes.Add("http://+:18081/")
            page.Start()
            ' BeginGetContext answers one request only, with an HTML page instead of "0", "1" or
            ' "403".
            page.BeginGetContext(Sub(result)
                                     Dim context = page.EndGetContext(result)
                                     Dim bytes = Text.Encoding.UTF8.GetBytes("<html><body>Service unavailable</body></html>")
                                     context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                     context.Response.Close()
                                 End Sub, Nothing)
            Through(18081, Sub() Raise(form.timeGet, "OnTick", EventArgs.Empty))
            page.Close()
            ' That unexpected body must not raise an alert balloon.
            Assert.Equal("", form.NotifyIcon1.BalloonTipTitle)
            ' Back on the working server, the next poll still succeeds with monitoring on.
            Raise(form.timeGet, "OnTick", EventArgs.Empty)
            Assert.Equal("0", form.outData.Text)
            Assert.Equal("1", form.OnOff.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("alice", "wrong")>
    <InlineData("", "p&ss word")>
    Public Sub BadLogin_StopsMonitoringAndUnlocksLogin(ByVal user As String, ByVal password As String)
        ' A wrong password and an empty username both make the server answer "403" to the first
        ' tick.
        Using form = StartMonitoring(user, password)
            Raise(form.timeGet, "OnTick", EventArgs.Empty)
            Assert.Equal("403", form.outData.Text)
            Assert.Equal("0", form.OnOff.Text)
            Assert.Equal("Start Monitoring - Bad Password, Try again.", form.controlButton.Text)
            Assert.True(form.username.Enabled And form.password.Enabled)
            Assert.Equal("DraneZo Live Chat - beAlert - Error", form.NotifyIcon1.BalloonTipTitle)
        End Using
    End Sub

    <Fact>
    Public Sub Tray_MinimizeHidesAndDoubleClickRestores()
        Using form As New Form1()
            form.Show()
            form.WindowState = FormWindowState.Minimized
            ' Hiding the window and showing the info balloon happen only while window messages are
            ' handled, so the asserts come after pumping.
            Pump()
            Assert.False(form.Visible)
            Assert.Equal("DraneZo Info", form.NotifyIcon1.BalloonTipTitle)
            ' Under Mono the window comes back through the window manager: WindowState tells it.
            Raise(form.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            ' The restore also needs the message loop before WindowState is read.
            Pump()
            Assert.Equal(FormWindowState.Normal, form.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub Console_OpensFromMenuAndFromHint()
        Using form As New Form1()
            form.Show()
            form.LiveChatSoftwareToolStripMenuItem.PerformClick()
            ' Single throws unless exactly one console is open, so a second instance would fail
            ' the test.
            Dim console = Application.OpenForms.OfType(Of adminconsole)().Single()
            Assert.Equal("DraneZo Console (Windows)", console.Text)
            ' Closing first lets the Single after the Label4 click prove that the hint opens a new
            ' console.
            console.Close()
            Raise(form.Label4, "OnClick", EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of adminconsole)().Single().Visible)
            ' Closing it here keeps later tests' OpenForms lookups from finding this console.
            Application.OpenForms.OfType(Of adminconsole)().Single().Close()
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheProgram()
        ' No Using block, because the exit item itself must dispose the form, which IsDisposed
        ' checks.
        Dim form As New Form1()
        form.Show()
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
