' Runs one workstation's session from a billing form: it times and prices the session, stores it
' in the TPCUse table and sends remote-control commands to that workstation. While the form is
' idle, tmStart keeps lblStart on the current time; StartPC freezes that time, inserts a row keyed
' by a new GUID held in lblID, and tmEnd then refreshes duration, charge and the list form's label
' on each tick. The row is updated from the form fields only when the next session starts or the
' form is closed, so lblID is what ties the open row to those later updates. Each remote command
' works the same way: a button handler sets exactly one of the boo flags and starts a thread
' running SendMessage, which connects to the address that BindIPNo loaded.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Net.Sockets
Imports System.IO

Public Class frmPC2

    ''' <summary>
    ''' Tick counter that the code reads as seconds, since tmEnd divides it by 60. It starts from
    ''' timeNow.Minute, but StartPC resets it to 0 before any session is timed.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' Public so that other code can mark the form busy before it loads; Load only starts the idle
    ''' clock when this is False.
    ''' </summary>
    Public booActive As Boolean

    Private Sub frmPC2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The IP lookup runs first so that lblIP is filled before any command button can send.
        BindIPNo()
        If booActive = False Then
            ' While idle, lblStart shows the running clock, so its text at the moment StartPC
            ' stops this timer becomes the session's start time.
            tmStart.Enabled = True
        End If
    End Sub

    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick

        lblStop.Text = Format(Now, "HH:mm:ss")
        ' Elapsed minutes are the number from txtTraCharge plus mySec/60, rounded to the regional
        ' default number of decimals. For example, 90 ticks with an empty txtTraCharge give 1.5.
        mySec = mySec + 1
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber((mySec) / 60, -1)
        ' Duration is in minutes and xRate is divided by 60, so the rate is per hour. For example,
        ' 1.5 minutes at an xRate of 60 gives a charge of 1.5.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60, -1)
        ' Mirrors the running charge onto the list form's label for this PC.
        frmPCListMC.lblP2.Text = txtCharge.Text
        ' CheckAlarm tests the box again itself; this check only saves the call on unchecked
        ' ticks.
        If chkToStop.Checked = True Then
            CheckAlarm()
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartPC()
    End Sub

    Sub StartPC()
        ' A session that was stopped but not closed is saved to its row before the next one starts.
        If lblID.Text <> "" Then UpdateInfo()
        booActive = True

        ' Clearing lblID and every amount here means the new row starts from zero, after the old
        ' session has already been written by UpdateInfo above.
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

        ' Freezing tmStart keeps lblStart at the start time that InsertInfo records.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True

        frmPCListMC.pic2.BackColor = Color.Red
        OpenDBSetRate()
        ' createID must run before InsertInfo, because the insert takes its TID from lblID.
        createID()
        InsertInfo()

    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand
            ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
            ' must stay in the same order as the column list.
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", Me.Text)
            ' The date comes from the main window's tool label, while the weekday comes from the
            ' system clock.
            DBCommand.Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("@UseDay", Date.Now.DayOfWeek.ToString)
            ' Paid and Charge are still "0.0" here; UpdateInfo writes their real values later.
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@TStart", lblStart.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)

            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure in building or running the insert is reported here and does not stop
            ' StartPC; the session then runs without a stored row.
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        ' Runs after the Try block, so the command is disposed and the connection closed whether
        ' or not the insert succeeded.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand
            ' The TID condition comes last, so its parameter must be added last to match the
            ' positional binding.
            DBCommand.CommandText = "Update TPCUse Set Paid = ?, Charge = ?, " _
            & "Duration = ?, UserName = ?, PCNote = ?" _
            & ", TEnd = ?, CPrint = ?" _
            & ", CPstat = ?, CFNB = ? Where TID = ?"
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@Duration", txtDuration.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            DBCommand.Parameters.AddWithValue("@PCNote", txtNote.Text)
            ' lblStop holds the time of the last tmEnd tick, which is the moment the session was
            ' stopped.
            DBCommand.Parameters.AddWithValue("@TEnd", lblStop.Text)
            DBCommand.Parameters.AddWithValue("@CPrint", txtPrint.Text)
            DBCommand.Parameters.AddWithValue("@CPstat", txtPhotostat.Text)
            DBCommand.Parameters.AddWithValue("@CFNB", txtFNB.Text)
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub

    ''' <summary>
    ''' Only halts timing and resets the UI; the row is not written here. lblID and the form fields
    ''' are kept, so print, photostat and payment values can still be edited before the next StartPC
    ''' or Close saves them.
    ''' </summary>
    Sub StopPC()
        booActive = False

        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic2.BackColor = Color.LawnGreen
        frmPCListMC.lblP2.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty lblID means no session was ever started on this form, so there is no row to
        ' update.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If
        Me.Close()
    End Sub

    Sub BindIPNo()
        Dim strSQL As String
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        ' The form caption is used as the PC number, as it also is for the PCNo column in
        ' InsertInfo.
        strSQL = "Select IPAdd from TIPAdd where PCNo ='" & Me.Text & "'"
        DBAdapter.SelectCommand = New OleDbCommand(strSQL, DBConn)
        DBAdapter.Fill(DBSet)
        ' Only the first matching row is used. With no match, lblIP keeps its designer text.
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending "" turns a DBNull address into an empty string instead of raising an
            ' error.
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Shared between the UI thread that sets these fields and the worker thread that reads them in
    ''' SendMessage. Each button handler sets one flag to True and the others to False before
    ''' starting the thread.
    ''' </summary>
    Dim trSendMessage As System.Threading.Thread
    Dim booLock As Boolean
    Dim booUnlock As Boolean
    Dim booWarn As Boolean
    Dim booLogoff As Boolean
    Dim booRestart As Boolean
    Dim booShutdown As Boolean
    Dim booBlock As Boolean
    Dim booUnblock As Boolean
    Dim booUpdate As Boolean

    ''' <summary>
    ''' Runs on a worker thread. It opens a TCP connection to lblIP on port 63000, writes one line
    ''' for each flag that is set, flushes, then waits for a single reply line and shows a message
    ''' that matches it.
    ''' </summary>
    Sub SendMessage()
        Dim strAddress As String = lblIP.Text
        Dim portNumber As Integer = 63000
        Try
            ' Connection failures, such as an empty or unreachable address, raise an exception
            ' that is caught at the end and shown with its message.
            Dim client As New TcpClient(strAddress, portNumber)
            Dim networkStream As NetworkStream = client.GetStream()

            Dim streamWriter As New StreamWriter(networkStream)
            If booLock = True Then
                streamWriter.WriteLine("###BLOCKSCREEN###")
            End If
            If booUnlock = True Then
                streamWriter.WriteLine("###STARTPC###")
            End If
            If booWarn = True Then
                streamWriter.WriteLine("###WARNING1###")
            End If
            If booLogoff = True Then
                streamWriter.WriteLine("###LOGOFF###")
            End If
            If booRestart = True Then
                streamWriter.WriteLine("###REBOOT###")
            End If
            If booShutdown = True Then
                streamWriter.WriteLine("###SHUTDOWN###")
            End If
            If booBlock = True Then
                streamWriter.WriteLine("###BLOCKPROGRAM###")
            End If
            If booUnblock = True Then
                streamWriter.WriteLine("###UNBLOCKPROGRAM###")
            End If
            If booUpdate = True Then
                streamWriter.WriteLine("###UPDATECLIENT###")
            End If
            ' Without the flush, the buffered command line would not reach the client before the
            ' read below waits for a reply.
            streamWriter.Flush()

            ' Receive the response
            Dim streamReader As New StreamReader(networkStream)
            Dim sTextResp As String

            ' ReadLine returns Nothing if the client closes the connection without replying, and
            ' that case falls through to the generic message in the Else branch.
            sTextResp = streamReader.ReadLine ' Receive response from Server
            If sTextResp = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-2 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKSTARTPC###" Then
                MsgBox("PC-2 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-2 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-2 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKUPDATECLIENT###" Then
                MsgBox("PC-2 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf sTextResp = "###OKWARNING1###" Then
                MsgBox("PC-2 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKWARNING2###" Then
                MsgBox("PC-2 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKSHUTDOWN###" Then
                MsgBox("PC-2 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKREBOOT###" Then
                MsgBox("PC-2 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKLOGOFF###" Then
                MsgBox("PC-2 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf sTextResp = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-2!", MsgBoxStyle.Information, "Failed!")
            Else
                MsgBox("Executed on PC-2!", MsgBoxStyle.Information, "Executed")
            End If
            streamReader.Close()
            streamWriter.Close()
            networkStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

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
            ' The send runs on its own thread so that connecting and waiting for the reply do not
            ' freeze the form. This Try only catches errors in creating or starting the thread,
            ' because SendMessage handles its own errors.
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            ' The wait cursor is reset as soon as the thread starts, not when the reply arrives.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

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

    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            ' FormatCurrency rewrites the typed number in the regional currency format, so "5"
            ' becomes that currency's form of 5.00. UpdateInfo then stores this formatted text.
            txtPrint.Text = FormatCurrency(txtPrint.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try
    End Sub

    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    Private Sub txtFNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            txtFNB.Text = FormatCurrency(txtFNB.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        ' The stop-time picker can only be edited while an automatic stop is requested.
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Called from tmEnd on each tick while chkToStop is checked. It performs the same UI reset as
    ''' StopPC, then sends a lock command to the workstation.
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
                    frmPCListMC.pic2.BackColor = Color.LawnGreen
                    frmPCListMC.lblP2.Text = "0.00"
                    ' Unchecking makes the stop fire only once; it also raises CheckedChanged,
                    ' which disables the picker.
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
                    ' Unlike the button handlers, the cursor is not changed here, since this runs
                    ' from a timer tick.
                    trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current session figures onto the frmTransfer default instance and shows it
    ''' modally, so this handler returns only after that form is closed.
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

    ''' <summary>
    ''' The flags are set before the confirmation. If the user answers No, nothing is sent, and the
    ''' next button handler overwrites the flags anyway.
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

        Dim intMsg As Integer
        ' MsgBox returns a MsgBoxResult, which is compared with vbYes as an Integer.
        intMsg = MsgBox("Sure to update PC-2? It may take a while.", MsgBoxStyle.YesNo)
        If intMsg = vbYes Then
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
