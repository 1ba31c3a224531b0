Imports System.IO.Compression
Imports UpdateForms = Update.My.MyProject

''' <summary>
''' Update's jobs against a patch folder served on 127.0.0.1 the way the update server stand-in serves
''' one; Update reaches it through its proxy setting (http_proxy), as the README starts it.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Private Const Proxy As String = "http://127.0.0.1:8091"
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "updates-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly patch As String = Path.Combine(root, "http:", "updates.example", "patch")
    Private ReadOnly bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
    Private server As Process

    Public Sub New()
        Directory.CreateDirectory(patch)
        File.WriteAllText(Path.Combine(patch, "verWelreLor.txt"), "9.8.7.6")
        ' The patch's WelreLor.exe is the UpdateClient stand-in, which says so when it is started.
        Using zip As ZipArchive = ZipFile.Open(Path.Combine(patch, "WelreLor.zip"), ZipArchiveMode.Create)
            zip.CreateEntryFromFile(Path.Combine(bin, "UpdateClient.exe"), "WelreLor.exe")
        End Using
        Environment.SetEnvironmentVariable("http_proxy", Proxy)
        server = Process.Start(New ProcessStartInfo("python3", "-m http.server 8091 --bind 127.0.0.1 --directory " & root) With {.UseShellExecute = False, .RedirectStandardError = True})
        Threading.Thread.Sleep(1500)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
    End Sub

    <Fact>
    Public Sub OpensWithTheOfferedVersionOrSaysTheCheckFailed()
        Run(Sub()
                Dim form As New Update.frmUpdate
                form.Show()
                Assert.Equal("Current Version: 1.0.0.0", form.lblCurVersion.Text)
                Assert.Equal("Availabe Version: 9.8.7.6", form.lblNewVersion.Text)
                Assert.Empty(Shown)
                server.Kill()
                server.WaitForExit()
                Dim again As New Update.frmUpdate
                again.Show()
                Assert.StartsWith("Check failed! ", Shown.Single())
            End Sub)
    End Sub

    ''' <summary>Starts Update.exe from a copy of bin/ holding an old WelreLor.exe, clicks Update Now and answers each message box with OK.</summary>
    Private Function Upgrade(ByVal folder As String, ByVal boxes As Integer) As Process
        Directory.CreateDirectory(folder)
        For Each f As String In Directory.GetFiles(bin, "*.dll").Concat({Path.Combine(bin, "Update.exe")})
            File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(folder, "WelreLor.exe"), "old")
        Dim start As New ProcessStartInfo("mono", "Update.exe") With {.WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True}
        Dim upgrading As Process = Process.Start(start)
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("Availabe Version: 9.8.7.6")))
        Xdo.Click("Update Now")
        For box As Integer = 1 To boxes
            Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("OK")))
            Xdo.Click("OK")
            Threading.Thread.Sleep(1000)
        Next
        Assert.True(upgrading.WaitForExit(10000), "Update ends after its messages")
        Return upgrading
    End Function

    <Fact>
    Public Sub DownloadUnzipsWelreLorOverTheOldOneAndStartsIt()
        Dim folder As String = Path.Combine(root, "app")
        Dim upgrading As Process = Upgrade(folder, 1)
        Assert.Equal(File.ReadAllBytes(Path.Combine(bin, "UpdateClient.exe")), File.ReadAllBytes(Path.Combine(folder, "WelreLor.exe")))
        Assert.Contains("UpdateClient (stand-in) was started", upgrading.StandardOutput.ReadToEnd())
    End Sub

    <Fact>
    Public Sub AFailedDownloadInstallsNothingAndNoEntryIsWrittenOutsideTheFolder()
        ' The server has no archive: the download fails and is reported, then the upgrade; nothing is unzipped.
        ' The third box says that the old WelreLor.exe, which is no program here, cannot start.
        File.Delete(Path.Combine(patch, "WelreLor.zip"))
        Upgrade(Path.Combine(root, "missing"), 3)
        Assert.Equal("old", File.ReadAllText(Path.Combine(root, "missing", "WelreLor.exe")))
        ' An entry that leads out of the folder is refused, and the upgrade is reported as failed.
        Using zip As ZipArchive = ZipFile.Open(Path.Combine(patch, "WelreLor.zip"), ZipArchiveMode.Create)
            zip.CreateEntry("../escape.txt")
        End Using
        Upgrade(Path.Combine(root, "escape"), 3)
        Assert.False(File.Exists(Path.Combine(root, "escape.txt")))
    End Sub
End Class
