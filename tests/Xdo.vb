''' <summary>Reads and clicks the windows of a program running on the display (Mono gives each control a window named by its text).</summary>
Friend NotInheritable Class Xdo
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
