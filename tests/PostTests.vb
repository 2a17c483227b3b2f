Imports System.Collections
Imports System.Net
Imports System.Net.Sockets

<TestFixture>
Public Class PostTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    ''' <summary>A port on 127.0.0.1 where nothing listens.</summary>
    Friend Shared Function FreePort() As Integer
        ' Port 0 makes the OS pick an unused port; stopping the listener right after reading it
        ' leaves nothing listening there, so a connect to it is refused.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        ' Assigning to the function's own name sets its return value, so the port is returned
        ' after the probe is stopped.
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>Connect To Server, to a listener of the test's, enables Start Postdata; gives the listener.</summary>
    Friend Shared Function ConnectToServer(ByVal main As frmMain) As TcpListener
        ' The listener stays started and is handed back, so the caller can accept the app's
        ' connection and must stop it itself.
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Ctl(main, "txtserverip").Text = "127.0.0.1"
        ' The Integer port is converted implicitly to the text box's string.
        Ctl(main, "txtport").Text = CType(server.LocalEndpoint, IPEndPoint).Port
        Ctl(main, "cmdconnect").PerformClick()
        Return server
    End Function

    <Test>
    Public Sub ConnectSendsTheItemsUntilDisconnect()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   Dim server As TcpListener = ConnectToServer(main)
                   Assert.IsFalse(Ctl(main, "cmdconnect").Enabled)
                   Assert.IsTrue(Ctl(main, "cmdstartpost").Enabled)
                   ' AcceptTcpClient blocks until the app connects, so the reader sees the first
                   ' line the app sends after Connect.
                   Dim reader As New StreamReader(server.AcceptTcpClient().GetStream())
                   Dim line As String = reader.ReadLine()
                   Assert.That(line, Does.Contain("GOLD-FEB=62150.00,2,0,2,62300,2"))
                   ' The items share one line, with later items following an "&".
                   Assert.That(line, Does.Contain("&NF=24350.50,2,"))
                   Assert.That(line, Does.Contain("&SPREAD=260,2,"))
                   Ctl(main, "cmddisconnect").PerformClick()
                   ' Connecting again at once still closes the first connection.
                   Ctl(main, "cmdconnect").PerformClick()
                   ' ReadLine returns Nothing only at end of stream, so this waits until the app
                   ' has closed the first connection.
                   WaitFor(Function() reader.ReadLine() Is Nothing)
                   Ctl(main, "cmddisconnect").PerformClick()
                   Assert.IsTrue(Ctl(main, "cmdconnect").Enabled)
                   Assert.IsTrue(Ctl(main, "txtserverip").Enabled)
                   ' ConnectToServer leaves the listener running, so it is stopped here.
                   server.Stop()
               End Sub)
    End Sub

    <Test>
    Public Sub ConnectToNoServerShowsTheError()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   Ctl(main, "txtserverip").Text = "127.0.0.1"
                   ' FreePort's port has no listener, so the connect fails and the error path is
                   ' taken.
                   Ctl(main, "txtport").Text = FreePort()
                   Ctl(main, "cmdconnect").PerformClick()
                   Assert.That(Messages, Has.Some.StartsWith("Connect Error: "))
                   Assert.IsTrue(Ctl(main, "cmdconnect").Enabled)
                   Assert.IsFalse(Ctl(main, "cmddisconnect").Enabled)
               End Sub)
    End Sub

    <Test>
    Public Sub StartPostdataPostsToTheWebAddress()
        Dim port As Integer = FreePort()
        ' The receiver is a python3 script in the stubs folder beside AppPath, given the port as
        ' its argument; UseShellExecute must be False for standard output to be redirected.
        Dim receiver As Process = Process.Start(New ProcessStartInfo("python3", Path.Combine(AppPath, "..", "stubs", "receiver.py") & " " & port) With
                                                {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim bodies As New Concurrent.ConcurrentQueue(Of String)
        ' Each output line is queued as it arrives; Data can be Nothing when the stream ends,
        ' which is why the check below skips Nothing.
        AddHandler receiver.OutputDataReceived, Sub(sender, e) bodies.Enqueue(e.Data)
        receiver.BeginOutputReadLine()
        Try
            RunApp(Sub(main)
                       ExtractTests.StartExtract(main)
                       ConnectToServer(main)
                       Ctl(main, "txtpostURL").Text = "http://127.0.0.1:" & port & "/"
                       Ctl(main, "txtpostinterval").Text = "1"
                       Ctl(main, "cmdstartpost").PerformClick()
                       ' The log message shows the app believes a post succeeded, and the queue
                       ' check shows the receiver really got an item in the body.
                       WaitFor(Function() GlobalText.Contains("Data Posted on Server."))
                       WaitFor(Function() bodies.Any(Function(b) b IsNot Nothing AndAlso b.Contains("GOLD-APR=62410.00,2,0,2,62500,2")))
                       Ctl(main, "cmdstoppost").PerformClick()
                       Assert.IsTrue(Ctl(main, "cmdstartpost").Enabled)
                       Assert.IsTrue(Ctl(main, "txtpostURL").Enabled)
                       ' The first wait lets any post already under way arrive; an unchanged count
                       ' after another 1.5 s with a 1-second interval shows posting stopped.
                       Threading.Thread.Sleep(1500)
                       Dim count As Integer = bodies.Count
                       Threading.Thread.Sleep(1500)
                       Assert.AreEqual(count, bodies.Count)
                   End Sub)
        Finally
            ' Finally kills the receiver even when an assertion in RunApp fails.
            receiver.Kill()
        End Try
    End Sub

    <Test>
    Public Sub StartPostdataToNoAddressLogsTheError()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   ConnectToServer(main)
                   ' Nothing listens on this port, so each post attempt is refused.
                   Ctl(main, "txtpostURL").Text = "http://127.0.0.1:" & FreePort() & "/"
                   Ctl(main, "txtpostinterval").Text = "1"
                   Ctl(main, "cmdstartpost").PerformClick()
                   WaitFor(Function() GlobalText.Contains("refused"))
                   Assert.IsFalse(GlobalText.Contains("Data Posted on Server."))
                   ' The posting worker must still be alive after a refused post, so one failure
                   ' does not end posting.
                   Assert.IsTrue(C_PostS.IsAlive)
               End Sub)
    End Sub
End Class
