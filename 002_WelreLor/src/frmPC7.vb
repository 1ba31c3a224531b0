' Runs one PC's session window. A start press creates a GUID-keyed row in TPCUse, and a timer then
' grows the duration and charge and mirrors them onto frmPCListMC. The row is updated with the
' final figures when the form closes or the next session starts. The same form sends single-line
' commands, such as lock, log off or shutdown, to the PC over TCP, using the address found for the
' form's caption in TIPAdd. Each command button clears eight flags, sets one, and starts a thread
' running SendMessage, which turns the set flag into a protocol line and reports the reply. A
' checked stop time makes each timer tick test for the deadline; once it is reached, the session
' ends and the lock command is sent.
Imports System
Imports System.IO
Imports System.Net.Sockets

Public Class frmPC7

    ''' <summary>
    ''' Counts tmEnd ticks since StartPC reset it to zero, and tmEnd_Tick divides it by 60 to get
    ''' the duration. The starting value from timeNow therefore lasts only until the first session
    ''' starts.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' True while a session is running. It is Public, so it can be set before the form is shown,
    ''' and Load then leaves the idle clock off.
    ''' </summary>
    Public booActive As Boolean

    ''' <summary>
    ''' Holds only the latest sender thread. Each command press replaces it, and earlier threads
    ''' keep running until their reply arrives or fails.
    ''' </summary>
    Private trSendMessage As System.Threading.Thread

    ''' <summary>
    ''' Command flags read by SendMessage. Each button and CheckAlarm set exactly one to True and
    ''' the rest to False before starting the thread, so one command line is written per send.
    ''' </summary>
    Private booLock, booUnlock, booWarn, booLogoff, booRestart, booShutdown, booBlock, booUnblock, booUpdate As Boolean


    Private Sub frmPC7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Looks up the IP before any command can be sent, because SendMessage reads it from lblIP.
        BindIPNo()

        If booActive <> True Then
            ' Idle clock: tmStart keeps lblStart showing the current time, and whatever it shows
            ' when StartPC stops it becomes TStart in the new row.
            tmStart.Enabled = True
        End If
    End Sub

    'Timer Events
    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        ' Overwritten on every tick, so once the session stops, lblStop holds the last tick's
        ' time, which UpdateInfo later saves as TEnd.
        lblStop.Text = Format(Now, "HH:mm:ss")
        mySec = mySec + 1

        ' Val of the transferred amount is a Double, so + adds the formatted minutes numerically
        ' instead of joining text. Example: 90 ticks with txtTraCharge empty gives 0 + 1.50 = 1.5,
        ' and with txtTraCharge 10 it gives 11.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' Charge is duration times xRate over 60. A duration of 30 at xRate 20 gives 10, shown as
        ' currency.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)

        ' Mirrors the running charge onto the list form's label for this PC.
        frmPCListMC.lblP7.Text = txtCharge.Text

        ' The deadline is checked on a tick only while a stop time is chosen.
        If chkToStop.Checked = True Then
            CheckAlarm()

        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartPC()
    End Sub

    Public Sub StartPC()
        ' A session that was stopped but not closed is saved to its row before the next one starts.
        If lblID.Text <> "" Then UpdateInfo()
        booActive = True
        ' Resets the tick counter and all figures before InsertInfo runs, so the new row starts
        ' with zero Paid and Charge.
        mySec = 0
        txtDuration.Text = "0.0"
        txtCharge.Text = "0.0"
        txtPrint.Text = "0.0"
        txtPhotostat.Text = "0.0"
        txtFNB.Text = "0.0"
        txtPaid.Text = "0.0"
        txtNote.Text = ""
        chkToStop.CheckState = CheckState.Unchecked
        ' Cleared only after UpdateInfo has used the old ID; createID fills it again below.
        lblID.Text = ""
        ' Transferred time from the previous session does not carry into this one.
        txtTraCharge.Text = ""

        ' Stopping tmStart freezes lblStart at the start time that InsertInfo writes.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True

        ' Red marks this PC as in use on the list form; StopPC and CheckAlarm turn it back to
        ' LawnGreen.
        frmPCListMC.pic7.BackColor = Color.Red

        ' The order matters: the rate is loaded before ticks compute charges, and the ID must
        ' exist before InsertInfo writes it as TID.
        OpenDBSetRate()
        createID()
        InsertInfo()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    Private Sub InsertInfo()
        Try
            DBCommand = New OleDb.OleDbCommand
            ' OleDb binds ? placeholders by position and ignores the parameter names, so the
            ' AddWithValue calls must follow the column list exactly. Duration, TEnd and the item
            ' charges are left for UpdateInfo to fill.
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName)" & _
            " Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", Me.Text)
            DBCommand.Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
            ' The weekday name comes from the machine clock, while UseDate comes from the main
            ' window's date text.
            DBCommand.Parameters.AddWithValue("@UseDay", Date.Now.DayOfWeek.ToString)
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@TStart", lblStart.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()


        Catch ex As Exception
            ' Err is filled from the caught exception, so the number and description describe the
            ' failure. The session keeps running on screen even without a row.
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)

        End Try
        ' Runs whether or not the insert succeeded, releasing the command and the connection.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand

            ' TID is the last ? so it binds to the WHERE clause. Every other value is on-screen
            ' text, including currency-formatted strings, written as the row's final state.
            DBCommand.CommandText = "Update TPCUse Set " & _
                "Paid = ?, Charge = ?, " & _
                "Duration = ?, UserName = ?, " & _
                "PCNote = ?, TEnd = ?, " & _
                "CPrint = ?, CPstat = ?, " & _
                "CFNB = ? Where TID = ?"
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@Duration", txtDuration.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            DBCommand.Parameters.AddWithValue("@PCNote", txtNote.Text)
            DBCommand.Parameters.AddWithValue("@TEnd", lblStop.Text)
            DBCommand.Parameters.AddWithValue("@CPrint", txtPrint.Text)
            DBCommand.Parameters.AddWithValue("@CPstat", txtPhotostat.Text)
            DBCommand.Parameters.AddWithValue("@CFNB", txtFNB.Text)
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)

            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub

    ''' <summary>
    ''' Stopping writes nothing to the database. The final figures stay on screen, and the row is
    ''' updated when the form is closed or the next session starts.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        ' Restarts the idle clock and stops charging. lblID keeps the session ID so the later
        ' update can find its row.
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False

        frmPCListMC.pic7.BackColor = Color.LawnGreen
        ' The list shows a free PC with a zero charge, while this form keeps the final charge on
        ' screen.
        frmPCListMC.lblP7.Text = "0.00"

    End Sub

    'form controls
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' lblID stays empty until a session has started, so closing an unused form writes nothing.
        ' A session that is still running is saved with its current figures.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If

        Me.Close()
    End Sub

    'pc ip and messages
    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter

        OpenDBConn()
        ' The PC number is the form's caption, and only the first matching row is used.
        DBAdapter.SelectCommand = New OleDb.OleDbCommand("Select IPAdd from TIPAdd where PCNo ='" & Me.Text & "'", DBConn)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending an empty string turns a null IPAdd into empty text. If no row matches,
            ' lblIP keeps its earlier text.
            lblIP.Text = DBRow("IPAdd") & ""
        End If

        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It connects to port 63000 on the looked-up IP, writes one command
    ''' line per True flag, flushes, then blocks for one reply line and shows a matching message.
    ''' </summary>
    Public Sub SendMessage()
        Dim strIP As String = lblIP.Text
        Dim intPort As Integer = 63000

        Dim client As TcpClient
        Dim stream As NetworkStream
        Dim line As String
        Dim reader As StreamReader
        Dim writer As StreamWriter

        Try
            client = New TcpClient(strIP, intPort)
            stream = client.GetStream
            writer = New StreamWriter(stream)

            If booLock = True Then
                writer.WriteLine("###BLOCKSCREEN###")
            End If
            If booUnlock = True Then
                writer.WriteLine("###STARTPC###")
            End If
            If booWarn = True Then
                writer.WriteLine("###WARNING1###")
            End If
            If booLogoff = True Then
                writer.WriteLine("###LOGOFF###")
            End If
            If booRestart = True Then
                writer.WriteLine("###REBOOT###")
            End If
            If booShutdown = True Then
                writer.WriteLine("###SHUTDOWN###")
            End If
            If booBlock = True Then
                writer.WriteLine("###BLOCKPROGRAM###")
            End If
            If booUnblock = True Then
                writer.WriteLine("###UNBLOCKPROGRAM###")
            End If
            If booUpdate = True Then
                writer.WriteLine("###UPDATECLIENT###")
            End If

            ' Flush pushes the buffered command out before the read. Without it, ReadLine could
            ' wait for a reply to a command that was never sent.
            writer.Flush()

            reader = New StreamReader(stream)
            ' Only one reply line is read per command.
            line = reader.ReadLine

            ' Each OK reply echoes the command name. The WARNING2 and RAMPA replies are matched
            ' even though no flag here sends those commands.
            If line = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-7 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKSTARTPC###" Then
                MsgBox("PC-7 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-7 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-7 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKUPDATECLIENT###" Then
                MsgBox("PC-7 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf line = "###OKWARNING1###" Then
                MsgBox("PC-7 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKWARNING2###" Then
                MsgBox("PC-7 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKSHUTDOWN###" Then
                MsgBox("PC-7 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKREBOOT###" Then
                MsgBox("PC-7 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKLOGOFF###" Then
                MsgBox("PC-7 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf line = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-7!", MsgBoxStyle.Information, "Failed!")
            Else
                ' Any other reply lands here, including Nothing when the connection closes without
                ' a line, because VB compares Nothing as an empty string.
                MsgBox("Executed on PC-7!", MsgBoxStyle.Information, "Executed")
            End If

            reader.Close()
            writer.Close()
            stream.Close()
        Catch ex As Exception
            ' Connection and stream failures, such as an unreachable PC, end here with the
            ' exception text.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        ' Exactly one flag is True when the thread starts, so SendMessage writes only the lock
        ' line.
        booLock = True
        booUnlock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            ' Start returns at once, so the wait cursor is restored immediately and the reply
            ' arrives later as a message box from the worker thread.
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        ' Same pattern as btnLock, with only the unlock flag set.
        booUnlock = True
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnWarn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarn.Click
        booUnlock = False
        booLock = False
        ' Same pattern, sending the first warning command.
        booWarn = True
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoff.Click
        booUnlock = False
        booLock = False
        booWarn = False
        ' Same pattern, sending the log-off command.
        booLogoff = True
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        ' Same pattern, sending the reboot command; the reply is read before the PC goes down.
        booRestart = True
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutdown.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        ' Same pattern, sending the shutdown command.
        booShutdown = True
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    'Item Charges
    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            ' FormatCurrency throws on text that is not a number, including empty text. The box is
            ' then reset to 0 and refocused, so the user must correct it before moving on.
            txtPrint.Text = FormatCurrency(txtPrint.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try
    End Sub

    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            ' Same check as txtPrint.
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    Private Sub txtFNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            ' Same check as txtPrint.
            txtFNB.Text = FormatCurrency(txtFNB.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            ' Same check as txtPrint. The formatted text is what UpdateInfo later stores as Paid.
            txtPaid.Text = FormatCurrency(txtPaid.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    'Schedule
    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        ' The stop time can be picked only while the check box is set.
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    Private Sub CheckAlarm()
        If chkToStop.CheckState = CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then
                Try
                    ' Repeats StopPC's steps. The check box is then cleared, so the deadline fires
                    ' only once and later ticks skip CheckAlarm.
                    booActive = False
                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic7.BackColor = Color.LawnGreen

                    frmPCListMC.lblP7.Text = "0.00"

                    chkToStop.CheckState = CheckState.Unchecked

                    ' Lock is set only now, so no tick undoes the command a button has
                    ' just set for SendMessage.
                    booWarn = False
                    booUnlock = False
                    booLock = True
                    booLogoff = False
                    booRestart = False
                    booShutdown = False
                    booBlock = False
                    booUnblock = False
                    booUpdate = False
                    ' The lock is sent on its own thread, so the timer tick does not wait for the
                    ' reply.
                    trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        ' Copies the current figures into frmTransfer's labels before showing it modally; this
        ' form waits until it closes.
        frmTransfer.lblPC.Text = Me.Text
        frmTransfer.lblDuration.Text = txtDuration.Text
        frmTransfer.lblCharge.Text = txtCharge.Text
        frmTransfer.lblPrint.Text = txtPrint.Text
        frmTransfer.lblPhotostat.Text = txtPhotostat.Text
        frmTransfer.lblFNB.Text = txtFNB.Text
        frmTransfer.lblPaid.Text = txtPaid.Text
        frmTransfer.lblNote.Text = txtNote.Text

        frmTransfer.ShowDialog()
    End Sub

    Private Sub btnBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlock.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        ' Same pattern, asking the PC to start its program blocker.
        booBlock = True
        booUnblock = False
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUnblock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnblock.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        ' Same pattern, asking the PC to stop its program blocker.
        booUnblock = True
        booUpdate = False

        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim myAns As Integer

        ' The flags are set before the question. On No, they stay with the update flag set, but
        ' nothing is sent until another press starts a thread, and that press resets them first.
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        ' MsgBox returns a MsgBoxResult, which is stored as its Integer value and compared with
        ' Yes.
        myAns = MsgBox("Sure to update PC-7? It may take a while.", MsgBoxStyle.YesNo)

        If myAns = MsgBoxResult.Yes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                trSendMessage.Start()

                Me.Cursor = Cursors.Default

            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If
    End Sub

End Class
