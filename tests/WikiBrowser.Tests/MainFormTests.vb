Public Class MainFormTests

    Private Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    ' Starts the form beside the stand-ins that the build laid into the test's output folder.
    <Fact>
    Public Sub StartLoadsFrontPageTogglesConsoleAndCloseStopsServer()
        Dim port As Integer = FreePort()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        File.WriteAllText("wikiserverconfig.py", "hostname = 'localhost'" & vbLf & "port = " & port & vbLf)
        Dim address As String = "http://localhost:" & port

        Dim form As New MainForm
        form.Show()
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until form.lblLinkHover.Text = "Loading Frontpage" OrElse waited.Elapsed.TotalSeconds > 30
            Application.DoEvents()
        Loop
        Assert.Equal("Loading Frontpage", form.lblLinkHover.Text)
        Assert.Equal(address, form.tbAddress.Text)
        Assert.True(form.IsURLAvail(address))

        form.openProcessWindow.PerformClick()
        Assert.Equal(1, form.pyProcessShow)
        form.openProcessWindow.PerformClick()
        Assert.Equal(0, form.pyProcessShow)

        form.Close()
        Assert.True(form.pyProcess.WaitForExit(5000))
        Assert.False(form.IsURLAvail(address))
    End Sub

    ' A python process that was running before the start is left alone: no server is started,
    ' the console button does nothing and closing the window does not kill that process.
    <Fact>
    Public Sub StartBesideOtherPythonLeavesItRunning()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim other As Process = Process.Start("app/python.exe", "-c ""import time; time.sleep(60)""")
        Try
            Dim form As New MainForm
            form.Show()
            Application.DoEvents()
            form.openProcessWindow.PerformClick()
            form.Close()
            Assert.False(other.WaitForExit(1000))
        Finally
            If Not other.HasExited Then other.Kill()
        End Try
    End Sub

    ' While the server does not yet hold its port, each timer tick leaves the port free for it.
    <Fact>
    Public Sub OpenTimerLeavesPortFreeUntilServerBindsIt()
        Dim port As Integer = FreePort()
        config.HttpInterface = "127.0.0.1"
        config.HttpPort = port
        Dim form As New MainForm
        Dim ticks As Integer = 0
        AddHandler form.OpenTimer.Tick, Sub() ticks += 1
        form.OpenTimer.Start()
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until ticks > 0 OrElse waited.Elapsed.TotalSeconds > 5
            Application.DoEvents()
        Loop
        form.OpenTimer.Stop()
        Assert.Equal(1, ticks)
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        server.Start()
        server.Stop()
    End Sub

    ' The browser may report a progress of -1, or one above its maximum, as a page finishes.
    <Fact>
    Public Sub ProgressOutsideItsRangeKeepsTheBarInRange()
        Dim form As New MainForm
        Dim raise As Reflection.MethodInfo = GetType(WebBrowser).GetMethod("OnProgressChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        raise.Invoke(form.WebBrowser, {New WebBrowserProgressChangedEventArgs(-1, 100)})
        Assert.Equal(0, form.ProgressBar.Value)
        raise.Invoke(form.WebBrowser, {New WebBrowserProgressChangedEventArgs(150, 100)})
        Assert.Equal(100, form.ProgressBar.Value)
    End Sub

End Class
