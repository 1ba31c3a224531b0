Module modGen
    'list forms fill these for each row they add
    Public oItem As ListViewItem
    Public osItem As ListViewItem.ListViewSubItem
    'hourly rate read by OpenDBSetRate
    Public xRate As Double
    Public timeNow As Date = Now
    'licence component set up by frmLogIn
    Public SL As New SoftwareLock
End Module
