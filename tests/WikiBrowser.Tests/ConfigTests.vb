Public Class ConfigTests

    ' Runs config.init on a wikiserverconfig.py of the given text, in a folder of its own.
    Private Sub ReadConfig(ByVal text As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "wikiserverconfig.py"), text)
        Environment.CurrentDirectory = folder
        config.HttpPort = ""
        config.HttpInterface = ""
        Assert.True(config.init())
    End Sub

    <Fact>
    Public Sub InitReadsHostnameWithoutQuotesAndPortWithoutComment()
        ReadConfig("# port = 1" & vbLf & vbLf & "hostname = 'wiki.local'  # Rechner" & vbLf & "port = 9090 # HTTP" & vbLf)
        Assert.Equal("wiki.local", config.HttpInterface)
        Assert.Equal("9090", config.HttpPort)
        ' The file is closed again, so it can be written anew.
        File.WriteAllText("wikiserverconfig.py", "port = 9091" & vbLf)
    End Sub

    <Fact>
    Public Sub InitFallsBackToDefaultsWhereKeysAreAbsent()
        ReadConfig("debug = True" & vbLf)
        Assert.Equal("127.0.0.1", config.HttpInterface)
        Assert.Equal("8080", config.HttpPort)
    End Sub

End Class
