Imports System.Net.Sockets

''' <summary>
''' ValmeVex's jobs, as WelreLor drives it: the built ValmeVex.exe runs from bin/ and gets one command line
''' per connection on port 63000 at the address its host name resolves to (loopback: tests/run runs the
''' tests in a network namespace of their own).
''' </summary>
Public Class ValmeVexTests
    Implements IDisposable

    Private ReadOnly agent As Process = Xdo.StartValmeVex()

    Private Function Send(ByVal command As String) As String
        Using client As New TcpClient(Net.Dns.GetHostName(), 63000), stream As NetworkStream = client.GetStream()
            Dim writer As New StreamWriter(stream)
            writer.WriteLine("###" & command & "###")
            writer.Flush()
            Return New StreamReader(stream).ReadLine()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Xdo.StopValmeVex(agent)
    End Sub

    <Fact>
    Public Sub StartpcUnlocksAndBlockscreenLocksAgain()
        Assert.Equal("###OKBLOCKSCREEN###", Send("BLOCKSCREEN"))
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().FindAll(Function(w) w = "Locked").Count = 2))
        Assert.Equal("###OKSTARTPC###", Send("STARTPC"))
        Assert.True(Xdo.WaitFor(Function() Not Xdo.Windows().Contains("Locked")))
        Assert.Equal("###OKBLOCKSCREEN###", Send("BLOCKSCREEN"))
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("Locked")))
    End Sub

    <Fact>
    Public Sub WarningsAndPopInShowTheirWindowsAndEveryOtherCommandAnswers()
        ' A client that resets its connection before it sends a line leaves the agent serving the next one.
        Using dropped As New TcpClient(Net.Dns.GetHostName(), 63000) With {.LingerState = New LingerOption(True, 0)}
        End Using
        Assert.Equal("###OKWARNING1###", Send("WARNING1"))
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("Warning")))
        Assert.Equal("###OKPOPIN###", Send("POPIN"))
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("Restart")))
        Assert.Equal("###OKWARNING2###", Send("WARNING2"))
        Assert.Equal("###OKRAMPA###", Send("RAMPA"))
        Assert.Equal("###OKUNBLOCKPROGRAM###", Send("UNBLOCKPROGRAM"))
    End Sub

    <Fact>
    Public Sub BlockprogramStartsBlockerFromItsFolder()
        Assert.Equal("###OKBLOCKPROGRAM###", Send("BLOCKPROGRAM"))
        Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("Login")), "Blocker's password window shows")
    End Sub

    <Fact>
    Public Sub UpdateclientStartsTheClientUpdaterAndEnds()
        Assert.Equal("###OKUPDATECLIENT###", Send("UPDATECLIENT"))
        Assert.True(agent.WaitForExit(10000))
        Assert.Contains("UpdateClient (stand-in) was started", agent.StandardOutput.ReadToEnd())
    End Sub
End Class
