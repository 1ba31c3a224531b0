' Tracks one rented PC's session and sends remote commands to that PC's client. Starting a session
' inserts a TPCUse row keyed by a new ID in lblID, a running timer builds duration and charge and
' mirrors the charge onto the PC list form, and closing the form or starting again writes the
' final figures back to that row. Each command button sets exactly one of the shared command flags
' and starts a worker thread, and SendMessage writes the flagged command over TCP and shows the
' client's reply. The target IP is looked up on Load from the TIPAdd row whose PCNo equals the
' form caption.
Imports System.IO
Imports System.Net.IPAddress
Imports System.Net.Sockets

Public Class frmPC10
    ''' <summary>
    ''' Counts tmEnd ticks for the current session. StartPC sets it to 0 before enabling tmEnd, so
    ''' its starting value does not reach the charge of a started session.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' True while a session is being timed. Load starts the idle clock only when it is False.
    ''' </summary>
    Public booActive As Boolean
    ''' <summary>
    ''' Holds the most recently started command worker. Each command replaces it, and an earlier
    ''' worker keeps running on its own.
    ''' </summary>
    Private trSendMessage As System.Threading.Thread


    ''' <summary>
    ''' Loads the IP first, so command buttons have an address even before any session starts.
    ''' </summary>
    Private Sub frmPC10_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindIPNo()
        If booActive = False Then
            tmStart.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the live time while the PC is idle. StartPC disables this timer before InsertInfo
    ''' runs, so lblStart then holds the last tick's time, and that time is saved as TStart.
    ''' </summary>
    Private Sub tmStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now, "HH:mm:ss")

    End Sub

    Private Sub tmEnd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        lblStop.Text = Format(Now, "HH:mm:ss")
        ' Each tick adds one to the count. lblStop is refreshed on the same tick, so it ends up
        ' holding the time of the last tick before stopping.
        mySec += 1
        ' Duration is the transferred amount plus ticks divided by 60. For example, with an empty
        ' txtTraCharge (Val gives 0) and mySec 90, FormatNumber gives "1.50", and VB's + on a
        ' number and a numeric string adds them, giving 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' Charge is duration times xRate divided by 60. Tracing the example above, a duration of
        ' 1.5 and an xRate of 120 give 3, shown in the current culture's currency format.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)
        ' Mirrors the running charge onto the list form every tick. StopPC and CheckAlarm reset it
        ' to 0.00.
        frmPCListMC.lblP10.Text = txtCharge.Text
        ' The stop-time check runs only while auto-stop is ticked. CheckAlarm checks the box again
        ' itself.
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
        mySec = 0
        txtDuration.Text = "0.0"
        txtCharge.Text = "0.0"
        txtPrint.Text = "0.0"
        txtPhotostat.Text = "0.0"
        txtFNB.Text = "0.0"
        txtPaid.Text = "0.0"
        txtNote.Text = ""
        chkToStop.CheckState = System.Windows.Forms.CheckState.Unchecked
        lblID.Text = ""
        ' An empty txtTraCharge makes Val return 0, so the new session's duration starts from the
        ' counted ticks alone.
        txtTraCharge.Text = ""
        ' Freezes lblStart at the start time that InsertInfo is about to store.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        ' Red on the list form marks this PC as in use. Stopping turns it back to LawnGreen.
        frmPCListMC.pic10.BackColor = Color.Red
        OpenDBSetRate()
        ' Must come before InsertInfo, which writes lblID as the row's TID. UpdateInfo later finds
        ' the row by that same ID.
        createID()
        InsertInfo()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub


    ''' <summary>
    ''' Creates the session row with the start values. Duration, end time and extra charges are left
    ''' for UpdateInfo.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDb.OleDbCommand
            With DBCommand
                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' must stay in the same order as the column list.
                .CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) Values (?, ?, ?, ?, ?, ?, ?, ?)"
                .Parameters.AddWithValue("@TID", lblID.Text)
                ' The form caption serves as the PC number. BindIPNo matches the same value
                ' against TIPAdd.
                .Parameters.AddWithValue("@PCNo", Me.Text)
                ' The date comes from the main window's tool strip text, while the weekday comes
                ' from the system clock.
                .Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
                .Parameters.AddWithValue("@UseDay", Date.Now.DayOfWeek.ToString)
                .Parameters.AddWithValue("@Paid", txtPaid.Text)
                .Parameters.AddWithValue("@Charge", txtCharge.Text)
                .Parameters.AddWithValue("@TStart", lblStart.Text)
                .Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            End With
            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' After an error the method carries on, so Dispose and CloseDBConn below still run.
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Writes the current field values into the row that InsertInfo created for lblID. If no row
    ''' has that TID, nothing is changed and no error is raised.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand
            With DBCommand
                ' TID is added last because it fills the final placeholder in the Where clause, as
                ' positional binding requires.
                .CommandText = "Update TPCUse Set Paid = ?, Charge = ?, Duration = ?, UserName = ?, PCNote = ?, TEnd = ?, CPrint = ?, CPstat = ?, CFNB = ? Where TID = ?"
                .Parameters.AddWithValue("@Paid", txtPaid.Text)
                .Parameters.AddWithValue("@Charge", txtCharge.Text)
                .Parameters.AddWithValue("@Duration", txtDuration.Text)
                .Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
                .Parameters.AddWithValue("@PCNote", txtNote.Text)
                ' lblStop holds the last tmEnd tick's time, which after a stop or an auto-stop is
                ' the stop time.
                .Parameters.AddWithValue("@TEnd", lblStop.Text)
                .Parameters.AddWithValue("@CPrint", txtPrint.Text)
                .Parameters.AddWithValue("@CPstat", txtPhotostat.Text)
                .Parameters.AddWithValue("@CFNB", txtFNB.Text)
                .Parameters.AddWithValue("@TID", lblID.Text)
            End With
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub

    ''' <summary>
    ''' Stopping does not save anything. The fields keep their last values until Close, or the next
    ''' start, writes them through UpdateInfo.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        ' Restarts the idle clock in lblStart.
        tmStart.Enabled = True
        ' Freezing tmEnd keeps duration, charge and lblStop at their stop values until UpdateInfo
        ' saves them.
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic10.BackColor = Color.LawnGreen
        ' Only the list form is zeroed; this form's charge stays in place for saving.
        frmPCListMC.lblP10.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If lblID.Text <> "" Then
            ' Here, and at the next start, the session row is updated with the duration, charges,
            ' note and end time.
            UpdateInfo()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads this PC's IP using the shared DBSet, DBAdapter, DBRow and DBConn objects, and releases
    ''' them before returning.
    ''' </summary>
    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter
        OpenDBConn()
        ' The PCNo is the form caption, compared as text.
        DBAdapter.SelectCommand = New OleDb.OleDbCommand("Select IPAdd from TIPAdd where PCNo ='" & Me.Text & "'", DBConn)
        DBAdapter.Fill(DBSet)
        ' If no row is found, lblIP keeps whatever text it already had, and SendMessage connects
        ' to that.
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending "" turns a DBNull value into an empty string instead of raising an error.
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Command flags that SendMessage reads on the worker thread. Each button and CheckAlarm set
    ''' all nine, leaving exactly one True.
    ''' </summary>
    Dim booLock, booUnlock, booWarn, booLogoff, booRestart, booShutdown, booBlock, booUnblock, booUpdate As Boolean
    ''' <summary>
    ''' Connects to the client, sends the flagged command, then blocks for a single reply line and
    ''' reports it in a message box shown from the worker thread.
    ''' </summary>
    Public Sub SendMessage()
        Dim svrMessage As String
        Dim strAddress As String = lblIP.Text
        ' The port is fixed, so the client must listen on 63000.
        Dim intPort As Integer = 63000
        Try
            Dim myTcpClient As New TcpClient(strAddress, intPort)
            Dim myNetworkStream As NetworkStream = myTcpClient.GetStream
            Dim myWriter As New StreamWriter(myNetworkStream)
            ' One line is written for each True flag, in this fixed order. Because callers leave
            ' one flag set, one command goes out.
            If booLock Then
                myWriter.WriteLine("###BLOCKSCREEN###")
            End If
            If booUnlock Then
                myWriter.WriteLine("###STARTPC###")
            End If
            If booWarn Then
                myWriter.WriteLine("###WARNING1###")
            End If
            If booLogoff Then
                myWriter.WriteLine("###LOGOFF###")
            End If
            If booRestart Then
                myWriter.WriteLine("###REBOOT###")
            End If
            If booShutdown Then
                myWriter.WriteLine("###SHUTDOWN###")
            End If
            If booBlock Then
                myWriter.WriteLine("###BLOCKPROGRAM###")
            End If
            If booUnblock Then
                myWriter.WriteLine("###UNBLOCKPROGRAM###")
            End If
            If booUpdate Then
                myWriter.WriteLine("###UPDATECLIENT###")
            End If
            ' Flushing pushes the buffered command onto the network. Without it, the client would
            ' never see the line while ReadLine sits waiting for an answer.
            myWriter.Flush()
            Dim myReader As New StreamReader(myNetworkStream)
            ' ReadLine returns Nothing if the client closes without answering. Nothing matches
            ' none of the cases below, so it lands on the generic message.
            svrMessage = myReader.ReadLine()
            If svrMessage = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-10 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKSTARTPC###" Then
                MsgBox("PC-10 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-10 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-10 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKUPDATECLIENT###" Then
                MsgBox("PC-10 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf svrMessage = "###OKWARNING1###" Then
                MsgBox("PC-10 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKWARNING2###" Then
                MsgBox("PC-10 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKSHUTDOWN###" Then
                MsgBox("PC-10 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKREBOOT###" Then
                MsgBox("PC-10 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKLOGOFF###" Then
                MsgBox("PC-10 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf svrMessage = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-10!", MsgBoxStyle.Information, "Failed!")
            Else
                ' Any reply not listed above is reported as a generic success.
                MsgBox("Executed on PC-10!", MsgBoxStyle.Information, "Executed")
            End If
            myReader.Close()
            myWriter.Close()
            myNetworkStream.Close()
        Catch ex As Exception
            ' Connection failures, such as a refused connection or a bad address in lblIP, end up
            ' here.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLock.Click
        booLock = True
        booUnlock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        booUpdate = False
        ' Thread.Start returns at once, so the wait cursor is reset almost immediately rather than
        ' after the reply arrives.
        Try
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the lock button, with only the unlock flag set.
    ''' </summary>
    Private Sub btnUnlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, sending the warning command.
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, sending the logoff command.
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, sending the reboot command.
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, sending the shutdown command.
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' FormatCurrency raises an error on non-numeric text. The field is then reset to "0" and focus
    ''' is returned for correction.
    ''' </summary>
    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            txtPrint.Text = FormatCurrency(txtPrint.Text)
        Catch
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Same validation as txtPrint_LostFocus.
    ''' </summary>
    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text)
        Catch
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same validation as txtPrint_LostFocus.
    ''' </summary>
    Private Sub txtFNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            txtFNB.Text = FormatCurrency(txtFNB.Text)
        Catch
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same validation as txtPrint_LostFocus.
    ''' </summary>
    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text)
        Catch
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' The stop-time picker can be edited only while auto-stop is ticked.
    ''' </summary>
    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        If chkToStop.CheckState = Windows.Forms.CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Called from tmEnd on each tick. When the stop time has been reached, it does what StopPC
    ''' does, clears the auto-stop box and sends a lock command. Nothing is saved here; lblID stays
    ''' filled, so the row is updated later.
    ''' </summary>
    Private Sub CheckAlarm()
        If chkToStop.CheckState = Windows.Forms.CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then
                Try
                    booActive = False
                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic10.BackColor = Color.LawnGreen
                    frmPCListMC.lblP10.Text = "0.00"
                    ' Unticking stops further CheckAlarm calls from tmEnd, and through
                    ' CheckedChanged it also disables dtpPrepaid.
                    chkToStop.CheckState = System.Windows.Forms.CheckState.Unchecked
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
                    ' No wait cursor is set here, since this runs from the timer rather than from
                    ' a click.
                    trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the session's current figures into the frmTransfer default instance and shows it
    ''' modally. This form's fields and its row are not changed here.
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

    ''' <summary>
    ''' Same pattern, sending the block-program command.
    ''' </summary>
    Private Sub btnBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlock.Click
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, sending the unblock-program command.
    ''' </summary>
    Private Sub btnUnblock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnblock.Click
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the other commands, but the update command is sent only after a Yes confirmation.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        ' The flags are already set, but nothing is sent if the answer is No.
        If MsgBox("Sure to update PC-10? It may take a while.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                Cursor = Cursors.WaitCursor
                trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                trSendMessage.Start()
                Cursor = Cursors.Default
            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If
    End Sub
End Class
