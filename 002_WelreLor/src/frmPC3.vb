' Runs the counter screen for one client PC: it times a session, prices it, keeps the session's
' row in table TPCUse, and sends control commands to the station over TCP. StartPC saves any
' unsaved previous session, resets the figures, starts tmEnd and inserts a new row under a fresh
' TID. StopPC and CheckAlarm only halt the timer; the row gets its final figures when UpdateInfo
' runs from Close or from the next StartPC. Each command button sets one of nine shared flags and
' starts a thread running SendMessage, which turns the flag into a protocol line and reports the
' station's reply. The station's address comes from TIPAdd, looked up by the form's caption.
Imports System.Net.Sockets
Imports System.IO
Imports System.Threading
Imports System.Data.OleDb

Public Class frmPC3
    ''' <summary>
    ''' Counts tmEnd ticks for the running session; StartPC resets it to zero and tmEnd_Tick derives
    ''' the duration from it.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' True while a session is being timed. Load reads it to decide whether the idle clock runs,
    ''' StartPC sets it, and StopPC and CheckAlarm clear it.
    ''' </summary>
    Public booActive As Boolean
    ''' <summary>
    ''' Each command replaces this with a new thread, and earlier threads are not waited for.
    ''' </summary>
    Dim trSendMessage As Thread
    ''' <summary>
    ''' Command flags read by SendMessage, which writes one line for each flag that is True. Every
    ''' button handler and CheckAlarm first sets exactly one of the nine to True and the rest to
    ''' False.
    ''' </summary>
    Dim booLock As Boolean
    Dim booUnlock As Boolean
    Dim booWarn As Boolean
    Dim booLogoff As Boolean
    Dim booRestart As Boolean
    Dim booShutdown As Boolean
    Dim booBlock As Boolean
    Dim booUnblock As Boolean
    Dim booUpdate As Boolean
    Public intTra As Integer

    Private Sub frmPC3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The station address is loaded first so the command buttons have lblIP to connect to. The
        ' idle clock runs only when no session is active.
        BindIPNo()
        If booActive = False Then
            tmStart.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' While idle, lblStart keeps showing the current time. StartPC disables this timer, which
    ''' freezes lblStart at the session's start time, and InsertInfo stores that value as TStart.
    ''' </summary>
    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick

        lblStart.Text = Format(Now, "HH:mm:ss")

    End Sub

    ''' <summary>
    ''' On each tick of a running session this stamps lblStop, adds one to the tick count,
    ''' recomputes duration and charge, and mirrors the charge onto the list form.
    ''' </summary>
    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick

        lblStop.Text = Format(Now, "HH:mm:ss")
        mySec += 1
        ' Val turns an empty txtTraCharge into 0, and the formatted string is converted back to a
        ' number for the addition. With nothing transferred and mySec at 90, FormatNumber(1.5)
        ' gives 1.50, so the duration is 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' Charge is duration times xRate divided by 60; a duration of 1.5 with xRate 120 gives 3,
        ' shown as currency.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)
        frmPCListMC.lblP3.Text = txtCharge.Text
        ' The stop-time check runs only while the prepaid option is ticked, and once it fires it
        ' unticks the box.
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
        ' The previous session's values are cleared only after they have been saved, because
        ' UpdateInfo reads these same boxes and lblID.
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
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        frmPCListMC.pic3.BackColor = Color.Red

        OpenDBSetRate()
        ' createID must run before InsertInfo, whose TID parameter comes from lblID. UpdateInfo
        ' later finds the row by that same value.
        createID()
        InsertInfo()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    ''' <summary>
    ''' Adds the session's row when it starts, with the zeroed Paid and Charge values. OleDb binds ?
    ''' placeholders by position, not by name, so the AddWithValue calls must follow the column
    ''' order in the statement. A failure is reported in a message box, and the command is still
    ''' disposed and the connection closed.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand()
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", Me.Text)
            ' The date column takes the text shown on the main window, while the day name comes
            ' from the system clock.
            DBCommand.Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("@UseDay", Date.Now.DayOfWeek.ToString)
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@TStart", lblStart.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, vbCritical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Writes the session's final figures into the row whose TID is in lblID. Parameters are
    ''' positional, so TID has to be added last to match the Where clause. TEnd takes lblStop, which
    ''' stopped changing when tmEnd was disabled. If no row matches, nothing changes and no error is
    ''' shown.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand
            DBCommand.CommandText = "Update TPCUse Set Paid = ?, Charge = ?, Duration = ?, UserName = ?, PCNote = ?, TEnd = ?, CPrint = ?, CPstat = ?, CFNB = ? Where TID = ?"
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
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, vbCritical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub
    ''' <summary>
    ''' Halts timing and frees the station on the list form, but keeps lblID and all figures so
    ''' staff can still enter extras and payment. Those are saved by UpdateInfo when the form closes
    ''' or the next session starts.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic3.BackColor = Color.LawnGreen
        frmPCListMC.lblP3.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' lblID is empty only if no session has been started on this form, so there is no row to
        ' update.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Looks up the station's address in TIPAdd by the form's caption. With no matching row, lblIP
    ''' keeps its current text, and a null IPAdd becomes an empty string through the concatenation.
    ''' The connection is opened through OpenDBConn but closed directly on DBConn.
    ''' </summary>
    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select IPAdd from TIPAdd where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@PCNo", Me.Text)
        DBAdapter.Fill(DBSet)

        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If

        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It opens a TCP connection to the station on port 63000, writes one
    ''' line for each command flag that is set, then waits for a single reply line and shows a
    ''' message for it. A failed connection or write shows the exception text instead.
    ''' </summary>
    Public Sub SendMessage()

        Dim strServerIP As String = lblIP.Text
        Dim intPort As Integer = 63000
        Try
            Dim objClient As New TcpClient(strServerIP, intPort)
            Dim objNS As NetworkStream = objClient.GetStream()
            Dim objSW As New StreamWriter(objNS)

            If booLock = True Then
                objSW.WriteLine("###BLOCKSCREEN###")
            End If

            If booUnlock = True Then
                objSW.WriteLine("###STARTPC###")
            End If

            If booWarn = True Then
                objSW.WriteLine("###WARNING1###")
            End If

            If booLogoff = True Then
                objSW.WriteLine("###LOGOFF###")
            End If

            If booRestart = True Then
                objSW.WriteLine("###REBOOT###")
            End If

            If booShutdown = True Then
                objSW.WriteLine("###SHUTDOWN###")
            End If

            If booBlock = True Then
                objSW.WriteLine("###BLOCKPROGRAM###")
            End If

            If booUnblock = True Then
                objSW.WriteLine("###UNBLOCKPROGRAM###")
            End If

            If booUpdate = True Then
                objSW.WriteLine("###UPDATECLIENT###")
            End If

            ' The writer buffers its output, so the command must be flushed before reading.
            ' Otherwise the station never receives it and ReadLine waits.
            objSW.Flush()
            Dim objSR As New StreamReader(objNS)
            Dim strMessage As String
            ' ReadLine returns Nothing if the station closes the connection without replying. That
            ' case, like any unrecognised reply, falls through to the generic Executed message.
            strMessage = objSR.ReadLine()
            If strMessage = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-3 Screen Locked!", vbInformation, "Executed")
            ElseIf strMessage = "###OKSTARTPC###" Then
                MsgBox("PC-3 Screen Unlocked!", vbInformation, "Executed")
            ElseIf strMessage = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-3 Program Blocker Running!", vbInformation, "Executed")
            ElseIf strMessage = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-3 Program Blocker Terminated!", vbInformation, "Executed")
            ElseIf strMessage = "###OKUPDATECLIENT###" Then
                MsgBox("PC-3 client is being updated!", vbInformation, "Updated")
            ElseIf strMessage = "###OKWARNING1###" Then
                MsgBox("PC-3 Warning Sent!", vbInformation, "Executed")
            ElseIf strMessage = "###OKWARNING2###" Then
                MsgBox("PC-3 Warning Sent!", vbInformation, "Executed")
            ElseIf strMessage = "###OKSHUTDOWN###" Then
                MsgBox("PC-3 Shut Down!", vbInformation, "Executed")
            ElseIf strMessage = "###OKREBOOT###" Then
                MsgBox("PC-3 Restart!", vbInformation, "Executed")
            ElseIf strMessage = "###OKLOGOFF###" Then
                MsgBox("PC-3 Logoff!", vbInformation, "Executed")
            ElseIf strMessage = "###OKRAMPA###" Then
                MsgBox("RAMPA!", vbInformation, "Executed")
            ElseIf strMessage = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-3!", vbInformation, "Failed!")
            Else
                MsgBox("Executed on PC-3!", vbInformation, "Executed")
            End If
            objSR.Close()
            objSW.Close()
            objNS.Close()
        Catch excErr As Exception
            MsgBox(excErr.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each command button follows this pattern: clear every flag, set its own, then start
    ''' SendMessage on a new thread so the form stays responsive while it waits for the reply. The
    ''' wait cursor is reset straight away, because Start returns without waiting for the thread.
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
            Me.Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        UnlockPC3()
    End Sub
    ''' <summary>
    ''' Public, so code outside the form can send the unlock command as well as the button; it sends
    ''' STARTPC.
    ''' </summary>
    Public Sub UnlockPC3()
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

    ''' <summary>
    ''' FormatCurrency throws for text that is not numeric, including empty text; the handler then
    ''' resets the box to 0 and returns focus to it. Valid input such as 12 is rewritten as a
    ''' currency string.
    ''' </summary>
    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus

        Try
            txtPrint.Text = FormatCurrency(txtPrint.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Same validation and reset as for the print charge.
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
    ''' Same validation and reset as for the print charge.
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
    ''' Same validation and reset; this amount is stored as Paid by UpdateInfo.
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

    ''' <summary>
    ''' The stop time can only be picked while the prepaid option is ticked.
    ''' </summary>
    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The lock flag is set once the time is reached, so the stop sends BLOCKSCREEN to the station.
    ''' This repeats StopPC inline and does not write the record.
    ''' </summary>
    Private Sub CheckAlarm()
        If chkToStop.CheckState = CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then
                Try
                    booActive = False
                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic3.BackColor = Color.LawnGreen
                    frmPCListMC.lblP3.Text = "0.00"
                    ' Unticking here keeps later ticks from firing the stop again, and through
                    ' CheckedChanged it also disables the time picker.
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
                    trSendMessage = New Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the running figures to the transfer dialog's labels and shows the dialog modally, so
    ''' this form waits until it is closed. Nothing here is reset or saved.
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

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim Ans As Integer
        ' The flags are set before the confirmation, so after a No answer booUpdate stays True
        ' until another command resets it, but no thread is started.
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False
        Ans = MsgBox("Sure to update PC-3? It may take a while.", vbYesNo)
        If Ans = vbYes Then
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
