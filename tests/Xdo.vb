''' <summary>Reads and clicks the windows of a program running on the display (Mono gives each control a window named by its text).</summary>
Friend NotInheritable Class Xdo
    ''' <summary>Starts the built ValmeVex.exe from bin/ and waits for its lock screen.</summary>
    Shared Function StartValmeVex() As Process
        Dim bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
        Dim agent As Process = Process.Start(New ProcessStartInfo("mono", "ValmeVex.exe") With {.WorkingDirectory = bin, .UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.True(WaitFor(Function() Windows().Contains("Locked")), "the lock screen shows at start")
        Return agent
    End Function

    ''' <summary>Ends the Blocker this ValmeVex started (its child), then ValmeVex, and waits until its windows are gone.</summary>
    Shared Sub StopValmeVex(ByVal agent As Process)
        Process.Start("pkill", "-P " & agent.Id & " -f Blocker.exe").WaitForExit()
        If Not agent.HasExited Then agent.Kill()
        agent.WaitForExit()
        WaitFor(Function() Not Windows().Contains("Locked"))
    End Sub

    Shared Function Windows() As List(Of String)
        Return Run("search --onlyvisible --name . getwindowname %@")
    End Function

    Shared Sub Click(ByVal text As String)
        Run("search --onlyvisible --limit 1 --name ""^" & text & "$"" mousemove --window %1 5 5 click 1")
    End Sub

    Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 50
            If condition() Then Return True
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    Private Shared Function Run(ByVal arguments As String) As List(Of String)
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim lines As New List(Of String)(p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        p.WaitForExit()
        Return lines
    End Function
End Class
