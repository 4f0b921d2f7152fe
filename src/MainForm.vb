' Starts a local Python wiki server and shows it in an embedded browser. On load, if config is
' initialised and no process named "python" exists, it launches app\python.exe with wikiserver.py,
' hides its console and starts OpenTimer. Each tick tries to bind the configured interface and
' port. Once binding fails, the server holds the port, so the timer stops and the background
' worker polls the URL until a request succeeds. The worker's completion handler then opens the
' front page, and closing the form kills pyProcess.
Imports System.Net

Public Class MainForm

    Public timer As String

    ''' <summary>
    ''' Returns True only when a response arrives. Any exception yields False, including a timeout,
    ''' a refused connection or an HTTP error status, so the worker loop keeps retrying.
    ''' </summary>
    Function IsURLAvail(ByVal sURL As String) As Boolean
        Dim oHttpWebRequest As HttpWebRequest
        Dim oHttpWebResponse As WebResponse
        Try
            oHttpWebRequest = WebRequest.Create(sURL)
            With oHttpWebRequest
                ' The timeout is in milliseconds, so each polling attempt waits at most 2 seconds.
                .Timeout = 2000
                .Proxy = WebRequest.DefaultWebProxy
                .Credentials = CredentialCache.DefaultCredentials
            End With
            oHttpWebResponse = oHttpWebRequest.GetResponse
            oHttpWebResponse.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The only nCmdShow values used are 0, which hides the window, and 1, which shows it normally.
    ''' </summary>
    Private Declare Function ShowWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal nCmdShow As Integer) As Integer
    Public pyProcess As Process
    ''' <summary>
    ''' 1 means the console is visible. Startup sets it to 0 after hiding the window.
    ''' </summary>
    Public pyProcessShow As Integer = 1
    Public Pythonexe As String = "app\python.exe"
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If config.init = True Then
            lblLinkHover.Text = lblLinkHover.Text & " Interface: " & config.HttpInterface & ", Port: " & config.HttpPort
            pyProcess = New Process
            ' A process with this name that was not started here still skips the launch, and
            ' OpenTimer then never starts.
            Dim runningPython() As Process = Process.GetProcessesByName("python")
            If (runningPython.Length() = 0) Then
                With pyProcess.StartInfo
                    .FileName = Pythonexe
                    .Arguments = "wikiserver.py"
                    .WindowStyle = ProcessWindowStyle.Minimized
                End With
                Try
                    pyProcess.Start()
                    pyProcessShow = 0
                    ' The pause gives the new console time to create its main window, so there is
                    ' a handle to hide.
                    Threading.Thread.Sleep(500)
                    ShowWindow(pyProcess.MainWindowHandle, 0)
                    OpenTimer.Start()
                    tbAddress.Text = "http://" & config.HttpInterface & ":" & config.HttpPort
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler!")
                    lblLinkHover.Text = "Fehler: " & ex.Message
                End Try
            End If
        End If
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The check goes by process name, not by pyProcess. If pyProcess was never started,
            ' Kill throws and the empty Catch swallows it.
            If (Process.GetProcessesByName("python").Length() > 0) Then
                pyProcess.Kill()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
        WebBrowser.Navigate("http://" & config.HttpInterface & ":" & config.HttpPort)
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        WebBrowser.GoBack()
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        WebBrowser.GoForward()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        WebBrowser.Refresh()
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        WebBrowser.Stop()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        WebBrowser.Navigate(tbAddress.Text)
    End Sub

    Private Sub openProcessWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openProcessWindow.Click
        ' Without a server started by this program there is no console to show or hide.
        Try
            ' Flips the window between hidden and shown and keeps pyProcessShow in step.
            If pyProcessShow = 0 Then
                ShowWindow(pyProcess.MainWindowHandle, 1)
                pyProcessShow = 1
            Else
                ShowWindow(pyProcess.MainWindowHandle, 0)
                pyProcessShow = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub WebBrowser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser.Navigated
        tbAddress.Text = WebBrowser.Url.ToString()
    End Sub

    Private Sub WebBrowser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser.ProgressChanged
        ProgressBar.Maximum = e.MaximumProgress
        ' Clamps the value into range: a report of -1 becomes 0, and 150 with a maximum of 100
        ' becomes 100.
        ProgressBar.Value = Math.Min(Math.Max(e.CurrentProgress, 0), ProgressBar.Maximum)
    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted
        ProgressBar.Value = 0
        ' Each completed page gets a new Document, so the handler is attached again for every
        ' page.
        AddHandler WebBrowser.Document.MouseOver, AddressOf DisplayHyperlinks
    End Sub

    Sub DisplayHyperlinks(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        If Not WebBrowser.Url.ToString = "about:blank" Then
            ' A label treats & as a mnemonic prefix, so the ampersands are doubled to show them
            ' literally.
            lblLinkHover.Text = e.ToElement.GetAttribute("href").Replace("&", "&&")
        End If
    End Sub

    Private Sub OpenTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenTimer.Tick
        ' Binds to the first address that the interface name resolves to.
        Dim ipAddress As System.Net.IPAddress = System.Net.Dns.GetHostAddresses(config.HttpInterface)(0)
        Try
            Dim listener As New System.Net.Sockets.TcpListener(ipAddress, config.HttpPort)
            ' A successful bind means the port is still free and the server is not listening yet,
            ' so the timer keeps ticking.
            listener.Start()
            listener.Stop()
        Catch ex As System.Net.Sockets.SocketException
            BackgrundWorker.RunWorkerAsync()
            OpenTimer.Stop()
        End Try

    End Sub

    Private Sub BackgrundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgrundWorker.DoWork
        ' Runs on the worker thread. Each pass is bounded by the 2-second timeout, and the loop
        ' ends only when a request succeeds.
        Do Until IsURLAvail("http://" & config.HttpInterface & ":" & config.HttpPort) = True
        Loop
    End Sub

    Private Sub BackgrundWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgrundWorker.RunWorkerCompleted
        ' Runs on the UI thread once the URL has responded.
        lblLinkHover.Text = "Loading Frontpage"
        WebBrowser.Navigate("http://" & config.HttpInterface & ":" & config.HttpPort)
    End Sub

End Class
