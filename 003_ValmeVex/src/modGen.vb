Module modGen
    ''' <summary>
    ''' Set while the PC is locked (at start, BLOCKSCREEN, RAMPA); the lock screen frmStart cannot be
    ''' closed while it is set. STARTPC clears it.
    ''' </summary>
    Public booBlock As Boolean
End Module
