' Controls one rented PC from the counter. It times a session, prices it, keeps one row per
' session in table TPCUse and sends remote commands to the PC over TCP. StartPC first saves any
' earlier session by its TID, then resets the fields, makes a new TID and inserts the new row. The
' figures are written back by UpdateInfo only on Close or at the next start. StartPC, StopPC and
' CheckAlarm each switch one of tmStart and tmEnd on and the other off. Each command button sets
' one of the nine flags and starts SendMessage on a new thread, which sends that command and shows
' the PC's reply.
Imports System.Data.OleDb
Imports System.Threading

Public Class frmPC11
    ''' <summary>
    ''' True while a session runs. StartPC sets it, StopPC and CheckAlarm clear it, and Load reads
    ''' it to decide whether the idle clock starts.
    ''' </summary>
    Public booActive As Boolean
    ''' <summary>
    ''' Tick counter for the running session. StartPC sets it to 0 and each tmEnd tick adds one, so
    ''' the priced time is ticks divided by 60.
    ''' </summary>
    Private mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' Only the latest worker thread is kept here. Each command replaces it without waiting for the
    ''' previous one.
    ''' </summary>
    Private trSendMessage As Thread
    ''' <summary>
    ''' Command flags read by SendMessage. Each command handler sets one and clears the rest, so
    ''' normally a single command line goes out per connection.
    ''' </summary>
    Private booLock, booUnlock, booWarn, booLogoff, booRestart, booShutdown, booBlock, booUnblock, booUpdate As Boolean
    Private Sub frmPC11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BindIPNo()
        ' If booActive is already true when the form loads, the idle clock stays off.
        If booActive = False Then tmStart.Enabled = True
    End Sub

    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        ' lblStart changes only while idle. StartPC stops this timer, so the label freezes at the
        ' start time, which InsertInfo then stores.
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        ' lblStop likewise freezes at the last tick once tmEnd stops, and UpdateInfo saves it as
        ' the end time.
        lblStop.Text = Format(Now, "HH:mm:ss")
        mySec = mySec + 1
        ' Val of the transfer box, which is 0 when the box is empty, plus the ticks in sixtieths.
        ' The formatted string is turned back into a number for the addition. For example, 90
        ' ticks and an empty box give 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' Charge is duration times xRate divided by 60. A duration of 1.5 at an xRate of 60 gives
        ' 1.5, shown as currency and mirrored on the PC list.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)
        frmPCListMC.lblP11.Text = txtCharge.Text
        If chkToStop.Checked = True Then
            ' Checked only while the box is ticked, so an unticked stop time never ends the
            ' session.
            CheckAlarm()
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Call StartPC()
    End Sub

    Public Sub StartPC()
        ' A session that was stopped but not closed is saved to its row before the next one starts.
        If lblID.Text <> "" Then UpdateInfo()
        booActive = True
        mySec = 0
        txtDuration.Text = "0.0"
        txtCharge.Text = "0.0"
        txtPrint.Text = "0.0"
        txtPhotostat.Text = "0.0"
        txtFNB.Text = "0.0"
        txtPaid.Text = "0.0"
        txtNote.Text = ""
        chkToStop.CheckState = CheckState.Unchecked
        ' The old ID is cleared only after UpdateInfo above has used it. createID fills it again
        ' below.
        lblID.Text = ""
        txtTraCharge.Text = ""
        ' Stopping tmStart here fixes lblStart as the session's start time.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        frmPCListMC.pic11.BackColor = Color.Red
        ' The rate is loaded before the row is made. InsertInfo must follow createID because the
        ' TID it stores comes from lblID.
        Call OpenDBSetRate()
        Call createID()
        Call InsertInfo()
    End Sub
    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand
            With DBCommand
                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' must stay in the column order listed here.
                .CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) Values (?, ?, ?, ?, ?, ?, ?, ?)"
                .Parameters.AddWithValue("@TID", lblID.Text)
                .Parameters.AddWithValue("@PCNo", Me.Text)
                .Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
                .Parameters.AddWithValue("@UseDay", Date.Now.DayOfWeek.ToString)
                ' Paid and Charge still hold the texts StartPC just zeroed, so the new row starts
                ' at zero.
                .Parameters.AddWithValue("@Paid", txtPaid.Text)
                .Parameters.AddWithValue("@Charge", txtCharge.Text)
                .Parameters.AddWithValue("@TStart", lblStart.Text)
                .Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            End With
            Call OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown but not rethrown, so StartPC carries on even when no row was
            ' inserted.
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, vbCritical)
        End Try
        DBCommand.Dispose()
        Call CloseDBConn()
    End Sub
    Private Sub UpdateInfo()
        Try
            Call OpenDBConn()
            DBCommand = New OleDbCommand
            With DBCommand
                ' TID is the last placeholder because it belongs to the Where clause. The values
                ' below must follow the order of the Set list.
                .CommandText = "Update TPCUse Set Paid = ?, Charge = ?, Duration = ?, UserName = ?, PCNote = ?, TEnd = ?, CPrint = ?, CPstat = ?, CFNB = ? Where TID = ?"
                .Parameters.AddWithValue("@Paid", txtPaid.Text)
                .Parameters.AddWithValue("@Charge", txtCharge.Text)
                .Parameters.AddWithValue("@Duration", txtDuration.Text)
                .Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
                .Parameters.AddWithValue("@PCNote", txtNote.Text)
                ' TEnd is the last time tmEnd wrote, which after StopPC or the alarm is the stop
                ' time.
                .Parameters.AddWithValue("@TEnd", lblStop.Text)
                .Parameters.AddWithValue("@CPrint", txtPrint.Text)
                .Parameters.AddWithValue("@CPstat", txtPhotostat.Text)
                .Parameters.AddWithValue("@CFNB", txtFNB.Text)
                .Parameters.AddWithValue("@TID", lblID.Text)
            End With
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, vbCritical)
        End Try
        DBCommand.Dispose()
        Call CloseDBConn()
    End Sub
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Call StopPC()
    End Sub
    ''' <summary>
    ''' Stopping only ends timing and frees the PC on the list. The figures reach the database
    ''' through UpdateInfo on Close, or at the next start.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic11.BackColor = Color.LawnGreen
        ' Only the list display is cleared. txtCharge keeps the final figure for UpdateInfo.
        frmPCListMC.lblP11.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Saves the open session's figures before closing. With no ID, no row was inserted, so
        ' there is nothing to update.
        If lblID.Text <> "" Then Call UpdateInfo()
        Me.Close()
    End Sub

    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        Call OpenDBConn()
        ' The PC is looked up by the form's caption, the same text InsertInfo stores as PCNo.
        DBAdapter.SelectCommand = New OleDbCommand("Select IPAdd from TIPAdd where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@PCNo", Me.Text)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending an empty string turns a DBNull address into empty text. With no matching
            ' row, the label keeps its current value.
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub
    Public Sub SendMessage()
        ' Runs on a worker thread. The host is the address BindIPNo loaded, and the port is fixed.
        Dim clientHost As String = lblIP.Text
        Dim clientPort As Int32 = 63000
        Try
            Dim clientConn As New System.Net.Sockets.TcpClient(clientHost, clientPort)
            Dim netStream As Net.Sockets.NetworkStream = clientConn.GetStream()
            Dim sendWriter As New System.IO.StreamWriter(netStream)
            ' Each set flag writes one line, and the flags are read when this runs, not when the
            ' thread was created.
            If booLock = True Then sendWriter.WriteLine("###BLOCKSCREEN###")
            If booUnlock = True Then sendWriter.WriteLine("###STARTPC###")
            If booWarn = True Then sendWriter.WriteLine("###WARNING1###")
            If booLogoff = True Then sendWriter.WriteLine("###LOGOFF###")
            If booRestart = True Then sendWriter.WriteLine("###REBOOT###")
            If booShutdown = True Then sendWriter.WriteLine("###SHUTDOWN###")
            If booBlock = True Then sendWriter.WriteLine("###BLOCKPROGRAM###")
            If booUnblock = True Then sendWriter.WriteLine("###UNBLOCKPROGRAM###")
            If booUpdate = True Then sendWriter.WriteLine("###UPDATECLIENT###")
            sendWriter.Flush()

            ' Read the reply.
            Dim recReader As New System.IO.StreamReader(netStream)
            ' A single reply line is read. ReadLine blocks until the PC answers or closes the
            ' connection, and a closed connection gives Nothing.
            Dim replymessage As String = recReader.ReadLine()
            If replymessage = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-11 Screen Locked!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKSTARTPC###" Then
                MsgBox("PC-11 Screen Unlocked!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-11 Program Blocker Running!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-11 Program Blocker Terminated!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKUPDATECLIENT###" Then
                MsgBox("PC-11 client is being updated!", vbOKOnly + vbInformation, "Updated")
            ElseIf replymessage = "###OKWARNING1###" Then
                MsgBox("PC-11 Warning Sent!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKWARNING2###" Then
                MsgBox("PC-11 Warning Sent!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKSHUTDOWN###" Then
                MsgBox("PC-11 Shut Down!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKREBOOT###" Then
                MsgBox("PC-11 Restart!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKLOGOFF###" Then
                MsgBox("PC-11 Logoff!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###OKRAMPA###" Then
                MsgBox("RAMPA!", vbOKOnly + vbInformation, "Executed")
            ElseIf replymessage = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-11!", vbOKOnly + vbInformation, "Failed!")
            Else
                ' Any other reply, Nothing included, still shows this generic message.
                MsgBox("Executed on PC-11!", vbOKOnly + vbInformation, "Executed")
            End If
            recReader.Close()
            sendWriter.Close()
            netStream.Close()
        Catch ex As Exception
            ' Connection failures, such as an unreachable host, end here with the exception text.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        ' All nine flags are written, so no flag left over from an earlier command is sent along
        ' with this one.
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
            ' Start returns at once, so the wait cursor shows only while the thread is created,
            ' not while the PC answers.
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with only the unlock flag set.
    ''' </summary>
    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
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
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with only the warning flag set.
    ''' </summary>
    Private Sub btnWarn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarn.Click
        booUnlock = False
        booLock = False
        booWarn = True
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with only the logoff flag set.
    ''' </summary>
    Private Sub btnLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoff.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = True
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with only the restart flag set.
    ''' </summary>
    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = True
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with only the shutdown flag set.
    ''' </summary>
    Private Sub btnShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutdown.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = True
        booBlock = False
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub
    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            ' FormatCurrency throws on text that is not a number, an empty box included, so the
            ' catch below resets the box.
            txtPrint.Text = FormatCurrency(txtPrint.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            ' The reset value is plain 0, not currency text. Refocusing lets the user correct it,
            ' and leaving the box again reformats it.
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same check as txtPrint, for the photostat amount.
    ''' </summary>
    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same check as txtPrint, for this amount.
    ''' </summary>
    Private Sub txtFNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            txtFNB.Text = FormatCurrency(txtFNB.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same check as txtPrint, for the amount paid.
    ''' </summary>
    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        ' The stop time can only be edited while the box is ticked.
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Called on every tmEnd tick while the box is ticked. The lock flag is set when the alarm
    ''' fires, so it sends the lock command.
    ''' </summary>
    Private Sub CheckAlarm()
        ' Reached once the picked time of day has come, also by a late tick that
        ' skipped that very second.
        If chkToStop.CheckState = CheckState.Checked AndAlso StopTimeReached(dtpPrepaid.Text) Then
            Try
                ' These are the same steps as StopPC, plus unticking the box so later ticks stop
                ' calling this. Like StopPC, nothing is saved to the database here.
                booActive = False
                tmStart.Enabled = True
                tmEnd.Enabled = False
                btnStart.Enabled = True
                btnStop.Enabled = False
                frmPCListMC.pic11.BackColor = Color.LawnGreen
                frmPCListMC.lblP11.Text = "0.00"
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
                ' The lock command goes out on its own thread, so the timer tick is not held up by
                ' the network.
                trSendMessage = New Thread(AddressOf SendMessage)
                trSendMessage.Start()
            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If
    End Sub
    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        ' Copies a snapshot of the current figures. tmEnd keeps ticking while the modal dialog is
        ' open, so the copied labels can fall behind the live values.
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

    ''' <summary>
    ''' Same pattern, with only the program-block flag set.
    ''' </summary>
    Private Sub btnBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlock.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = True
        booUnblock = False
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with only the unblock flag set.
    ''' </summary>
    Private Sub btnUnblock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnblock.Click
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = True
        booUpdate = False
        Try
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ans As Integer
        ' The flags are set before the question. On No nothing is sent, and the next command
        ' handler clears them anyway.
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        ' MsgBox returns the button pressed, which is compared with vbYes.
        ans = MsgBox("Sure to update PC-11? It may take a while.", vbYesNo)
        If ans = vbYes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                trSendMessage = New Thread(AddressOf SendMessage)
                trSendMessage.Start()
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If
    End Sub
End Class
