Module modGen
    'list forms fill these for each row they add
    Public oItem As ListViewItem
    Public osItem As ListViewItem.ListViewSubItem
    'hourly rate read by OpenDBSetRate
    Public xRate As Double
    Public timeNow As Date = Now
    'licence component set up by frmLogIn
    Public SL As New SoftwareLock

    ''' <summary>The amount a report shows for a column: an empty or Null one is 0.</summary>
    Public Function Amount(ByVal value As Object) As Object
        If value & "" = "" Then Return 0
        Return value
    End Function

    ''' <summary>
    ''' True in the few seconds after the time of day a PC's scheduled stop picker shows, so a tick
    ''' that comes late and skips that second still stops the session; the day wraps at midnight.
    ''' </summary>
    Public Function StopTimeReached(ByVal picked As String) As Boolean
        Dim late As Double = ((TimeOfDay - CDate(picked)).TotalSeconds + 86400) Mod 86400
        Return late < 5
    End Function
End Module
