Public Class MainFormTests

    ' Starts the form beside the stand-ins that the build laid into the test's output folder.
    <Fact>
    Public Sub StartLoadsFrontPageTogglesConsoleAndCloseStopsServer()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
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

End Class
