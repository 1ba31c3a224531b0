' Tracks one usage session for the station named in the form's caption, and sends remote commands
' to that station's client over TCP. StartPC freezes the start time shown by tmStart and starts
' tmEnd, which counts elapsed time and charge. StartPC also inserts a TPCUse row keyed by a new
' GUID. UpdateInfo later writes the end time, charges and extras to that same row, either when the
' next session starts or when the form closes. Each command button sets exactly one boo flag and
' runs SendMessage on a new thread, which writes the matching line, waits for one reply line and
' reports it.
Imports system.Net
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Data.OleDb

Public Class frmPC4
    ''' <summary>
    ''' Counts elapsed ticks for the running session. It starts from timeNow.Minute, but StartPC
    ''' resets it to 0, so charges only use counts made after a start.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' True while a session runs. Load uses it to decide whether the idle clock runs, and StartPC,
    ''' StopPC and CheckAlarm keep it in step with which timer is enabled.
    ''' </summary>
    Public booActive As Boolean
    ''' <summary>
    ''' Holds the most recent command thread; each send replaces the reference with a new thread.
    ''' </summary>
    Dim trSendMessage As Thread
    ''' <summary>
    ''' Command selectors read by SendMessage. Every caller sets one to True and the rest to False
    ''' before starting the thread, so one command line goes out per connection.
    ''' </summary>
    Dim booLock, booUnlock, booWarn, booLogoff, booRestart, booShutdown, booBlock, booUnblock, booUpdate As Boolean

    Private Sub frmPC4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loads lblIP first, so that a command sent later has a host to connect to.
        BindIPNo()
        ' With no session running, the idle clock keeps lblStart showing the current time, ready
        ' to become the start time.
        If booActive = False Then
            tmStart.Enabled = True
        End If

    End Sub

    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        ' This label freezes when StartPC disables this timer, and its text is what InsertInfo
        ' stores as TStart.
        lblStart.Text = Format(Now, "HH:mm:ss")

    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        ' Keeps updating until the session stops; the last value shown becomes TEnd in UpdateInfo.
        lblStop.Text = Format(Now, "HH:mm:ss")

        mySec = mySec + 1
        ' Duration is in minutes: mySec/60 plus any amount carried in txtTraCharge, where Val of
        ' empty text is 0. VB adds the formatted number text back as a number. For example, mySec
        ' = 90 with txtTraCharge empty gives 0 + 1.5 = 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber((mySec / 60), -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        ' xRate is divided by 60, so it acts as a rate per 60 minutes of duration. With a duration
        ' of 1.5 and xRate of 30, the charge is 1.5 * 30 / 60 = 0.75, formatted as currency.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        ' Mirrors the running charge on the station list form.
        frmPCListMC.lblP4.Text = txtCharge.Text

        If chkToStop.Checked = True Then
            CheckAlarm()
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartPC()
    End Sub
    ''' <summary>
    ''' Starts a new session: resets counters and fields, switches from the idle clock to the
    ''' session timer, marks the station red on the list, then creates and inserts the row.
    ''' </summary>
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
        lblID.Text = ""
        txtTraCharge.Text = ""
        ' Disabling tmStart here freezes lblStart at the moment of start.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        frmPCListMC.pic4.BackColor = Color.Red

        ' This runs before any tmEnd tick, because ticks are handled on the UI thread only after
        ' this method returns.
        OpenDBSetRate()

        ' The ID must exist before InsertInfo stores lblID.Text as TID; UpdateInfo later finds the
        ' row by that ID.
        createID()
        InsertInfo()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    ''' <summary>
    ''' Writes the opening row for the session. Paid and Charge are the "0.0" values StartPC just
    ''' set, and the date and user come from MDIMain's tool strip labels.
    ''' </summary>
    Private Sub InsertInfo()
        Dim MyEx As Exception
        Try
            DBCommand = New OleDb.OleDbCommand
            ' OleDb binds ? placeholders by position, so the AddWithValue calls below must stay in
            ' the same order as the column list.
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) " & _
                                    "Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("?", lblID.Text)
            DBCommand.Parameters.AddWithValue("?", Me.Text)
            DBCommand.Parameters.AddWithValue("?", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("?", DateTime.Now.DayOfWeek.ToString)
            DBCommand.Parameters.AddWithValue("?", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("?", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("?", lblStart.Text)
            DBCommand.Parameters.AddWithValue("?", MDIMain.ToolUser.Text)

            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()

        Catch MyEx
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try

        ' Runs whether or not the insert failed, releasing the command and closing the shared
        ' connection.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Saves the current figures to the row whose TID is lblID.Text. It is called before a new
    ''' session replaces that ID, and when the form closes.
    ''' </summary>
    Private Sub UpdateInfo()
        Dim MyEx As Exception
        Try

            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand
            ' There are ten placeholders, filled by position below. The last one is the TID in the
            ' Where clause, so its parameter must stay last.
            DBCommand.CommandText = "Update TPCUse Set Paid = ?, Charge = ?, Duration = ?, " & _
                                    "UserName = ?, PCNote = ?, " & _
                                    "TEnd = ?, CPrint = ?, CPstat = ?, CFNB = ? " & _
                                    "Where TID = ?"
            DBCommand.Parameters.AddWithValue("?", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("?", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("?", txtDuration.Text)
            DBCommand.Parameters.AddWithValue("?", MDIMain.ToolUser.Text)
            DBCommand.Parameters.AddWithValue("?", txtNote.Text)
            DBCommand.Parameters.AddWithValue("?", lblStop.Text)
            DBCommand.Parameters.AddWithValue("?", txtPrint.Text)
            DBCommand.Parameters.AddWithValue("?", txtPhotostat.Text)
            DBCommand.Parameters.AddWithValue("?", txtFNB.Text)
            DBCommand.Parameters.AddWithValue("?", lblID.Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()

        Catch MyEx
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try

        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub

    ''' <summary>
    ''' Ends the session on screen only. The row is not written here, and lblID keeps its value so a
    ''' later UpdateInfo can still find the row.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        ' Restarting tmStart makes lblStart tick again, while stopping tmEnd freezes lblStop as
        ' the end time.
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic4.BackColor = Color.LawnGreen
        frmPCListMC.lblP4.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty ID means no session was started on this form, so there is no row to update.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the station's address by matching PCNo to the form caption. Only the first matching
    ''' row is used; with no match, lblIP keeps its current text.
    ''' </summary>
    Public Sub BindIPNo()

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select IPAdd from TIPAdd where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("?", Me.Text)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Concatenating "" turns a DBNull value into empty text instead of raising an error.
            lblIP.Text = DBRow("IPAdd") & ""
        End If

        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It opens a TCP connection to lblIP on port 63000, writes a line for
    ''' each set flag, then blocks waiting for one reply line.
    ''' </summary>
    Public Sub SendMessage()
        Dim HostString As String = lblIP.Text
        Dim PortNumber As Integer = 63000
        Dim recstring As String
        Try
            ' Connection failures, such as an empty or unreachable host, raise an error here and
            ' end in the Catch block's message box.
            Dim clientSocket As New System.Net.Sockets.TcpClient(HostString, PortNumber)
            Dim networkStream As NetworkStream = clientSocket.GetStream()
            Dim srServerCtrl As StreamReader
            Dim SWSendingToServer As StreamWriter
            SWSendingToServer = New StreamWriter(networkStream)

            If booLock = True Then
                SWSendingToServer.WriteLine("###BLOCKSCREEN###")
            End If

            If booUnlock = True Then
                SWSendingToServer.WriteLine("###STARTPC###")
            End If

            If booWarn = True Then
                SWSendingToServer.WriteLine("###WARNING1###")
            End If

            If booLogoff = True Then
                SWSendingToServer.WriteLine("###LOGOFF###")
            End If

            If booRestart = True Then
                SWSendingToServer.WriteLine("###REBOOT###")
            End If

            If booShutdown = True Then
                SWSendingToServer.WriteLine("###SHUTDOWN###")
            End If

            If booBlock = True Then
                SWSendingToServer.WriteLine("###BLOCKPROGRAM###")
            End If

            If booUnblock = True Then
                SWSendingToServer.WriteLine("###UNBLOCKPROGRAM###")
            End If

            If booUpdate = True Then
                SWSendingToServer.WriteLine("###UPDATECLIENT###")
            End If

            ' Flush pushes the buffered command out before the read; without it the client would
            ' not see the command and ReadLine would keep waiting.
            SWSendingToServer.Flush()

            srServerCtrl = New StreamReader(networkStream)

            ' ReadLine returns Nothing if the client closes without replying, which falls through
            ' to the final Else below.
            recstring = srServerCtrl.ReadLine

            ' Each reply is the sent command wrapped as "###OK...###". WARNING2, RAMPA and
            ' NOBLOCKER are replies with no matching command sent from this form.
            If recstring = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-4 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKSTARTPC###" Then
                MsgBox("PC-4 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-4 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-4 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKUPDATECLIENT###" Then
                MsgBox("PC-4 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf recstring = "###OKWARNING1###" Then
                MsgBox("PC-4 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKWARNING2###" Then
                MsgBox("PC-4 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKSHUTDOWN###" Then
                MsgBox("PC-4 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKREBOOT###" Then
                MsgBox("PC-4 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKLOGOFF###" Then
                MsgBox("PC-4 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf recstring = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-4!", MsgBoxStyle.Information, "Failed!")
            Else
                ' Any reply not listed above, including no reply at all, is reported as executed.
                MsgBox("Executed on PC-4!", MsgBoxStyle.Information, "Executed")
            End If

            srServerCtrl.Close()
            SWSendingToServer.Close()
            networkStream.Close()
        Catch MyEx As Exception
            MsgBox(MyEx.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the lock command. The flag-then-thread pattern below is shared by every command
    ''' button.
    ''' </summary>
    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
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
            ' Start returns as soon as the thread begins, so the cursor goes back to default right
            ' away rather than after the reply.
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the unlock command through the same flag and thread pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the warning command through the same pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the logoff command through the same pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the restart command through the same pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the shutdown command through the same pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' FormatCurrency raises an error on text that is not a number, so bad input is reset to "0"
    ''' and focus is returned. Valid input such as "5" becomes the local currency form of 5, and
    ''' that text is what UpdateInfo stores.
    ''' </summary>
    Private Sub txtPrint_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            txtPrint.Text = FormatCurrency(txtPrint.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch MyEx As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same currency check and reset as for the print field.
    ''' </summary>
    Private Sub txtPhotostat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch MyEx As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same currency check and reset as for the print field.
    ''' </summary>
    Private Sub txtFNB_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            txtFNB.Text = FormatCurrency(txtFNB.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch MyEx As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same currency check and reset as for the print field.
    ''' </summary>
    Private Sub txtPaid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch MyEx As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        ' The picker is only editable while the box is ticked; tmEnd also skips the alarm check
        ' otherwise.
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Primes the lock command when the session ends, once the picker time is reached, also by a
    ''' tick that skipped that second.
    ''' </summary>
    Private Sub CheckAlarm()
        If chkToStop.CheckState = CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then

                ' Repeats the steps of StopPC, plus unticking the box so the alarm fires only
                ' once.
                Try
                    booActive = False
                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic4.BackColor = Color.LawnGreen
                    frmPCListMC.lblP4.Text = "0.00"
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
                    ' The lock goes out on its own thread, so a slow client does not stall the
                    ' timer tick.
                    trSendMessage = New Thread(AddressOf Me.SendMessage)
                    trSendMessage.Start()

                Catch MyEx As Exception
                    MsgBox(Err.Number)
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the current session figures to frmTransfer's labels and shows that form modally;
    ''' nothing on this form changes here.
    ''' </summary>
    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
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

    Private Sub txtDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDuration.TextChanged

    End Sub

    ''' <summary>
    ''' Sends the block program command through the same flag and thread pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the unblock program command through the same pattern.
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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch MyEx As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' The flags are set before asking, so answering No leaves booUpdate set but sends nothing.
    ''' Only Yes starts the thread.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim Msg As Integer
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        Msg = MsgBox("Sure to update PC-4? It may take a while.", MsgBoxStyle.YesNo)
        ' MsgBox returns vbYes when the Yes button is chosen.
        If Msg = vbYes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                trSendMessage = New Thread(AddressOf Me.SendMessage)
                trSendMessage.Start()
                Me.Cursor = Cursors.Default
            Catch MyEx As Exception
                MsgBox(Err.Number)
            End Try

        End If


    End Sub

End Class
