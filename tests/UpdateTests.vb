' Serves a LatestVersion.xml this test writes, with the stand-in's command (python3 -m http.server
' on 127.0.0.1), and points Misc/UpdateURL at it.
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so each gets its own served folder.
    ''' </summary>
    Private sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "vm-upd-" & Guid.NewGuid.ToString("N"))
    Private nPort As Integer
    Private pServer As System.Diagnostics.Process

    Public Sub New()
        IO.Directory.CreateDirectory(sDir)
        Dim l As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port; the listener is stopped at once so the HTTP
        ' server can bind it.
        l.Start() : nPort = CType(l.LocalEndpoint, System.Net.IPEndPoint).Port : l.Stop()
        VehManager.NET.Main.progSettings.SaveSetting("Misc", "UpdateURL", "http://127.0.0.1:" & nPort & "/LatestVersion.xml")
    End Sub

    Private Sub Serve(ByVal sVersion As String)
        ' The file is rewritten on every call, but the server starts only once and then serves
        ' whatever version was written last.
        IO.File.WriteAllText(IO.Path.Combine(sDir, "LatestVersion.xml"), "<Data><Latest><Version>" & sVersion & "</Version><URL>http://127.0.0.1:" & nPort & "/</URL></Latest></Data>")
        If pServer IsNot Nothing Then Exit Sub
        pServer = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("python3", "-m http.server " & nPort & " -b 127.0.0.1 -d " & sDir) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        ' Polls up to 50 times, 100 ms apart (about five seconds), until the port accepts a
        ' connection.
        For i As Integer = 1 To 50
            Try
                Using c As New System.Net.Sockets.TcpClient("127.0.0.1", nPort) : End Using
                Exit Sub
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Function Check() As VehManager.NET.frmUpdates
        Dim f As New VehManager.NET.frmUpdates
        ' Calling the Load handler directly runs the update check without showing the form.
        Run(f, "frmUpdates_Load", Nothing, EventArgs.Empty)
        Return f
    End Function

    <Fact>
    Public Sub NamesTheNewerVersionServed()
        Serve("99.1")
        Dim f As VehManager.NET.frmUpdates = Check()
        Assert.Contains("Version 99.1 is available", Ctl(f, "lblMessage").Text)
        ' The download link shows the URL given in the served file.
        Assert.Equal("http://127.0.0.1:" & nPort & "/", Ctl(f, "lnkDownload").Text)
    End Sub

    <Fact>
    Public Sub SaysCurrentForOwnVersionAndShowsErrorWithNothingServing()
        ' Serving the program's own version must report it as current and leave the link empty.
        Serve(Application.ProductVersion)
        Dim f As VehManager.NET.frmUpdates = Check()
        Assert.Contains("latest version", Ctl(f, "lblMessage").Text)
        Assert.Equal("", Ctl(f, "lnkDownload").Text)
        ' Stopping the server and deleting the folder leaves nothing listening, so the next check
        ' must show the connection error.
        Dispose()
        f = Check()
        Assert.Contains("check your internet connection", Ctl(f, "lblMessage").Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' pServer is cleared and the folder's existence is checked, so the call inside a test and
        ' the framework's later call both work.
        If pServer IsNot Nothing Then pServer.Kill() : pServer.WaitForExit() : pServer = Nothing
        If IO.Directory.Exists(sDir) Then IO.Directory.Delete(sDir, True)
    End Sub
End Class
