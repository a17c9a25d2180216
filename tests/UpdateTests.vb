''' <summary>
''' Help > 检测更新 rests on GetPage (through the proxy that http_proxy names, here the download-page
''' stand-in) and ChkVersionType.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' This is a separate server process that serves the files in Folder on port 8124. xUnit builds
    ''' the class once per test, so every test starts its own server.
    ''' </summary>
    Private ReadOnly Site As Process
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "norlenix-site")
    Private Const Url As String = "http://www.vendor.example/"

    Public Sub New()
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "ziliao.html"), "<p>x</p>" & vbLf & "<a href=""soft/shuomingshu/HXX3001.0.0.4.rar"">new</a> <a href=""soft/shuomingshu/HXX3009.9.9.9.rar"">old</a>" & vbLf)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "plain.html"), "<p>no link</p>" & vbLf)
        Dim exe = New IO.FileInfo(GetType(Line).Assembly.Location).Directory.FullName & "/../../../../stubs/UpdateSite/bin/Debug/net48/UpdateSite.exe"
        Site = Process.Start(New ProcessStartInfo("mono", """" & exe & """ 8124 """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading one output line waits until the server has started, so the first request does
        ' not fail.
        Site.StandardOutput.ReadLine()
        ' http_proxy sends GetPage's requests for Url to the local server.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:8124")
    End Sub

    Private Function Page(ByVal name As String, ByRef netErr As Boolean) As String
        Dim result = Ui.Run(Function() Ui.Main.GetPage(Url & name))
        ' NetErr is a non-public field of FrmMain, read by reflection after the call.
        netErr = GetType(FrmMain).GetField("NetErr", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Ui.Main)
        Return result
    End Function

    <Fact>
    Public Sub GetPageTakesTheFirstLinksVersion()
        Dim netErr As Boolean
        Assert.Equal("1.0.0.4", Page("ziliao.html", netErr))
        Assert.False(netErr)
    End Sub

    <Fact>
    Public Sub GetPageWithoutLinkIsEmpty()
        Dim netErr As Boolean
        Assert.Equal("", Page("plain.html", netErr))
        Assert.False(netErr)
    End Sub

    <Fact>
    Public Sub GetPageWithServerDownSetsNetErr()
        ' With the server killed the request fails, so GetPage returns an empty string and sets
        ' NetErr.
        Site.Kill()
        Site.WaitForExit()
        Dim netErr As Boolean
        Assert.Equal("", Page("ziliao.html", netErr))
        Assert.True(netErr)
    End Sub

    <Fact>
    Public Sub ChkVersionTypeAnswers()
        Assert.Equal(0, CInt(ChkVersionType("V1.0.0.3", "1.0.1.0")))
        Assert.Equal(1, CInt(ChkVersionType("1.0.0.3", "1.0.0.3")))
        Assert.Equal(1, CInt(ChkVersionType("1.1.0.0", "1.0.9.9")))
        Assert.Equal(2, CInt(ChkVersionType("1.0.0", "1.0.0.4")))
        Assert.Equal(3, CInt(ChkVersionType("1.0.0.3", "1.0.0.10")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server-down test has already killed Site, so Kill is only called while the process
        ' still runs.
        If Not Site.HasExited Then Site.Kill()
    End Sub
End Class
