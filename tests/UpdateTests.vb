''' <summary>
''' The update check on launch and the updater, against a listener on 127.0.0.1 that serves version.txt.
''' </summary>
Public Class UpdateTests
    Inherits FormTest

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own listener.
    ''' </summary>
    Private ReadOnly server As New Net.HttpListener
    Private latest As String = "1.0.1.0"

    Public Sub New()
        ' Port 0 makes the system pick a free port; that number goes into updateurl, and the port
        ' is released so the HttpListener can bind it.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        ' The trailing slash is needed both for the listener prefix and for the updater, which
        ' appends version.txt directly.
        Settings.updateurl = "http://127.0.0.1:" & CType(free.LocalEndpoint, Net.IPEndPoint).Port & "/"
        free.Stop()
        server.Prefixes.Add(Settings.updateurl)
        server.Start()
        server.BeginGetContext(AddressOf Serve, Nothing)
        ' NewCache switches update checks off, so they are switched back on after it.
        NewCache()
        Settings.autocheckupdates = True
    End Sub

    Private Sub Serve(request As IAsyncResult)
        ' The pending callback still runs after Close, and this returns before EndGetContext
        ' touches the closed listener.
        If Not server.IsListening Then Return
        Dim context = server.EndGetContext(request)
        ' The listener is re-armed before answering, so a following request is accepted.
        server.BeginGetContext(AddressOf Serve, Nothing)
        ' Only version.txt returns latest, as ASCII; any other path gets a 404.
        If context.Request.Url.AbsolutePath = "/version.txt" Then
            Dim body = Text.Encoding.ASCII.GetBytes(latest)
            context.Response.OutputStream.Write(body, 0, body.Length)
        Else
            context.Response.StatusCode = 404
        End If
        ' Closing the response sends it to the client.
        context.Response.Close()
    End Sub

    Public Overrides Sub Dispose()
        ' The listener is closed before the base class disposes the forms.
        server.Close()
        MyBase.Dispose()
    End Sub

    <Theory>
    <InlineData("1.0.0.0")>
    <InlineData("0.9.0.0", "Update check failure. The current version number Is higher than the latest version.")>
    Public Sub Launch_is_silent_for_the_same_version_and_fails_a_lower_one(version As String, ParamArray expected As String())
        latest = version
        Assert.Equal(expected, Answer(Sub() Forms.Form1.Show()))
    End Sub

    <Fact>
    Public Sub Launch_offers_a_higher_version_and_Yes_shows_both_versions()
        ' "Yes" accepts the offer, and updatepopupcheck then shows the running version and the
        ' served one.
        Assert.Equal({"A New version Is ready to be downloaded, ready to download?"}, Answer(Sub() Forms.Form1.Show(), "Yes"))
        Assert.Equal({Version, latest}, {Forms.updatepopupcheck.Label3.Text, Forms.updatepopupcheck.Label5.Text})
    End Sub

    <Fact>
    Public Sub Launch_No_offers_to_turn_the_check_off_and_it_stays_off()
        ' "No" declines the download and "Yes" accepts turning the check off, so the last box
        ' confirms it.
        Assert.Equal("Disabled! It can be re-enabled in settings.", Answer(Sub() Forms.Form1.Show(), "No", "Yes").Last())
        Settings.Reload()
        Assert.False(Settings.autocheckupdates)
        ' Disposing the default instance makes Forms.Form1 build a new one, whose launch now skips
        ' the check.
        Forms.Form1.Dispose()
        Assert.Empty(Answer(Sub() Forms.Form1.Show()))
    End Sub

    <Fact>
    Public Sub Updater_shows_both_versions_and_Download_hands_the_page_to_the_opener()
        ' The launch check is off, so only the updater fetches version.txt.
        Settings.autocheckupdates = False
        ' This script comes first on PATH, so xdg-open resolves to it, and it writes its first
        ' argument to a .log file.
        Dim opener = Path.Combine(Settings.Letter, "xdg-open")
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opener & ".log""" & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Settings.Letter & ":" & Environment.GetEnvironmentVariable("PATH"))
        Forms.Form1.Show()
        Forms.Form1.ToolStripButton6.PerformClick()
        Dim updater = Forms.updater
        Assert.Equal({Version, latest}, {updater.Label3.Text, updater.Label5.Text})
        updater.Button1.PerformClick()
        Assert.True(updater.IsDisposed)
        ' The opener runs in its own process, so the log is polled for up to 100 times 100 ms,
        ' which is 10 seconds.
        For wait = 1 To 100
            If File.Exists(opener & ".log") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Trim removes the newline that echo adds.
        Assert.Equal(Settings.updateurl, File.ReadAllText(opener & ".log").Trim())
    End Sub

    <Fact>
    Public Sub With_no_server_launch_is_silent_and_the_updater_shows_the_error()
        ' With the server closed, the launch check stays silent, while the updater shows one error
        ' box.
        server.Close()
        Assert.Empty(Answer(Sub() Forms.Form1.Show()))
        Assert.Single(Answer(Sub() Forms.Form1.ToolStripButton6.PerformClick()))
    End Sub
End Class
