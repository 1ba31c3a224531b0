Imports System.Net.Sockets

''' <summary>
''' ValmeVex's jobs, as WelreLor drives it: the built ValmeVex.exe runs from bin/ and gets one command line
''' per connection on port 63000 at the address its host name resolves to (loopback: tests/run runs the
''' tests in a network namespace of their own).
''' </summary>
Public Class ValmeVexTests
    Implements IDisposable

    Private ReadOnly bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
    Private ReadOnly agent As Process

    Public Sub New()
        agent = Process.Start(New ProcessStartInfo("mono", "ValmeVex.exe") With {.WorkingDirectory = bin, .UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.True(WaitFor(Function() Windows().Contains("Locked")), "the lock screen shows at start")
    End Sub

    Private Function Send(ByVal command As String) As String
        Using client As New TcpClient(Net.Dns.GetHostName(), 63000), stream As NetworkStream = client.GetStream()
            Dim writer As New StreamWriter(stream)
            writer.WriteLine("###" & command & "###")
            writer.Flush()
            Return New StreamReader(stream).ReadLine()
        End Using
    End Function

    ''' <summary>Titles of the visible windows on the display.</summary>
    Private Shared Function Windows() As List(Of String)
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name . getwindowname %@") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim names As New List(Of String)(p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        p.WaitForExit()
        Return names
    End Function

    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 50
            If condition() Then Return True
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not agent.HasExited Then agent.Kill()
        WaitFor(Function() Not Windows().Contains("Locked"))
    End Sub

    <Fact>
    Public Sub StartpcUnlocksAndBlockscreenLocksAgain()
        Assert.Equal("###OKBLOCKSCREEN###", Send("BLOCKSCREEN"))
        Assert.True(WaitFor(Function() Windows().FindAll(Function(w) w = "Locked").Count = 2))
        Assert.Equal("###OKSTARTPC###", Send("STARTPC"))
        Assert.True(WaitFor(Function() Not Windows().Contains("Locked")))
        Assert.Equal("###OKBLOCKSCREEN###", Send("BLOCKSCREEN"))
        Assert.True(WaitFor(Function() Windows().Contains("Locked")))
    End Sub

    <Fact>
    Public Sub WarningsAndPopInShowTheirWindowsAndEveryOtherCommandAnswers()
        Assert.Equal("###OKWARNING1###", Send("WARNING1"))
        Assert.True(WaitFor(Function() Windows().Contains("Warning")))
        Assert.Equal("###OKPOPIN###", Send("POPIN"))
        Assert.True(WaitFor(Function() Windows().Contains("Restart")))
        Assert.Equal("###OKWARNING2###", Send("WARNING2"))
        Assert.Equal("###OKRAMPA###", Send("RAMPA"))
        Assert.Equal("###OKUNBLOCKPROGRAM###", Send("UNBLOCKPROGRAM"))
        Assert.Equal("###OKSHUTDOWN###", Send("SHUTDOWN"))
    End Sub

    <Fact>
    Public Sub BlockprogramStartsBlockerFromItsFolder()
        Assert.Equal("###OKBLOCKPROGRAM###", Send("BLOCKPROGRAM"))
        Dim started As Boolean = WaitFor(Function() Windows().Contains("Login"))
        Process.Start("pkill", "-f Blocker.exe").WaitForExit()
        Assert.True(started, "Blocker's password window shows")
    End Sub

    <Fact>
    Public Sub UpdateclientStartsTheClientUpdaterAndEnds()
        Assert.Equal("###OKUPDATECLIENT###", Send("UPDATECLIENT"))
        Assert.True(agent.WaitForExit(10000))
        Assert.Contains("UpdateClient (stand-in) was started", agent.StandardOutput.ReadToEnd())
    End Sub
End Class
