' STAND-IN for UpdateClient.exe, the client updater that ValmeVex starts from its folder for
' ###UPDATECLIENT###. It is not part of this source; this one only says that it was started.
Module UpdateClient
    Sub Main()
        Console.WriteLine("UpdateClient (stand-in) was started in " & AppDomain.CurrentDomain.BaseDirectory)
    End Sub
End Module
