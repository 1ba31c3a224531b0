' Runs one rental session for PC-8 at the counter and sends remote commands to that PC's client
' program. StartPC saves any earlier session, resets the boxes, inserts a TPCUse row and starts
' tmEnd. Each tmEnd tick grows the duration and charge and mirrors the charge onto frmPCListMC.
' StopPC, or a reached stop time in CheckAlarm, halts the clock, and UpdateInfo writes the totals
' to the row when the form closes or the next session starts. lblID ties the on-screen session to
' its row, and an empty lblID means there is no row to update. Each command button sets exactly
' one of the boo flags and starts a thread on SendMessage, which sends the matching line over TCP
' to the address BindIPNo read and reports the client's reply.
Option Explicit On
Imports System.Threading.Thread
Imports System.Net.Sockets
Imports System.BitConverter
Imports System.IO
Imports System.Drawing.Color
Public Class frmPC8

    ''' <summary>
    ''' Tick counter for the running session. StartPC resets it to zero before tmEnd is enabled, so
    ''' this starting value is replaced on every start.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' Set True by StartPC and False by StopPC and CheckAlarm. The Load handler reads it to decide
    ''' whether the idle clock runs.
    ''' </summary>
    Public booActive As Boolean

    ''' <summary>
    ''' Loads the client address, then runs the idle clock in lblStart unless booActive was already
    ''' True when the form loaded.
    ''' </summary>
    Private Sub frmPC8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindIPNo()
        If booActive = False Then
            tmStart.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' While no session runs, lblStart follows the time of day, so the last tick before StartPC
    ''' becomes the session's start time.
    ''' </summary>
    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now(), "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        lblStop.Text = Format(Now(), "HH:mm:ss")
        ' mySec counts ticks since StartPC, and the duration below is derived from this count.
        mySec = mySec + 1
        ' Duration is the tick count over 60, formatted to two decimals, plus
        ' Val(txtTraCharge.Text), which is 0 when that box is empty. After 90 ticks with
        ' txtTraCharge empty, FormatNumber(1.5) gives "1.50", the sum is 1.5, and the box shows
        ' 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' For example, a duration of 1.5 with xRate 120 gives 1.5 * 120 / 60 = 3, shown as
        ' currency.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)
        ' Mirrors the running charge onto the list form's PC-8 label. StopPC and CheckAlarm reset
        ' that label to 0.00.
        frmPCListMC.lblP8.Text = txtCharge.Text
        If chkToStop.Checked = True Then
            CheckAlarm()
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartPC()
    End Sub
    ''' <summary>
    ''' Order matters here. UpdateInfo must run before the boxes are reset, or the earlier row would
    ''' be saved with zeros. tmStart stops before InsertInfo, so lblStart holds its last tick's time
    ''' as TStart. createID must run before InsertInfo because lblID becomes the new row's TID.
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
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        frmPCListMC.pic8.BackColor = Red
        OpenDBSetRate()
        createID()
        InsertInfo()

    End Sub
    ''' <summary>
    ''' Gives the new row its TID. The "N" format writes the GUID as 32 hex digits without hyphens.
    ''' </summary>
    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub
    ''' <summary>
    ''' Adds the row for a session just started. At this point Paid and Charge still hold the "0.0"
    ''' that StartPC wrote, so only the start data is meaningful until UpdateInfo runs.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDb.OleDbCommand

            With DBCommand
                .CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) " & _
                "Values (?, ?, ?, ?, ?, ?, ?, ?)"
                ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
                ' must follow the column list order exactly.
                .Parameters.AddWithValue("?", lblID.Text)
                .Parameters.AddWithValue("?", Me.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolDate.Text)
                ' The day name comes from the system clock, while UseDate is taken from MDIMain's
                ' toolbar text.
                .Parameters.AddWithValue("?", Date.Now.DayOfWeek.ToString)
                .Parameters.AddWithValue("?", txtPaid.Text)
                .Parameters.AddWithValue("?", txtCharge.Text)
                .Parameters.AddWithValue("?", lblStart.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolUser.Text)
            End With

            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        ' Dispose and close sit after the Try block, so they run whether or not the insert failed.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Writes the current box values into the row whose TID is lblID. Values are stored as the text
    ''' shown, so currency-formatted amounts go in with their formatting. TEnd comes from lblStop,
    ''' the time of the last tmEnd tick.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand

            With DBCommand
                .CommandText = "Update TPCUse Set Paid = ?, Charge = ?, Duration = ?, UserName = ?" & _
                 ", PCNote = ?, TEnd = ?, CPrint = ?, CPstat = ?, CFNB = ? Where TID = ?"
                .Parameters.AddWithValue("?", txtPaid.Text)
                .Parameters.AddWithValue("?", txtCharge.Text)
                .Parameters.AddWithValue("?", txtDuration.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolUser.Text)
                .Parameters.AddWithValue("?", txtNote.Text)
                .Parameters.AddWithValue("?", lblStop.Text)
                .Parameters.AddWithValue("?", txtPrint.Text)
                .Parameters.AddWithValue("?", txtPhotostat.Text)
                .Parameters.AddWithValue("?", txtFNB.Text)
                ' This last parameter fills the WHERE placeholder. A TID with no matching row
                ' leaves the table unchanged.
                .Parameters.AddWithValue("?", lblID.Text)
            End With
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
    ''' Stopping only freezes the clock and shows the PC as free on the list form. The totals reach
    ''' TPCUse through UpdateInfo, when the form is closed or the next session starts.
    ''' </summary>
    Public Sub StopPC()
        ' lblID is left as it is, so btnClose or the next StartPC can still find this session's
        ' row.
        booActive = False
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic8.BackColor = LawnGreen
        frmPCListMC.lblP8.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only a form that has started a session has a row to update. If the session is still
        ' running, its totals up to the last tick are saved.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If

        Me.Close()

    End Sub
    ''' <summary>
    ''' Looks up the client address for the PC whose number equals the form caption, which is also
    ''' the PCNo written to TPCUse.
    ''' </summary>
    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter

        OpenDBConn()

        DBAdapter.SelectCommand = New OleDb.OleDbCommand("Select IPAdd from TIPAdd where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("?", Me.Text)
        DBAdapter.Fill(DBSet)
        ' Only the first match is used. With no match, lblIP keeps whatever it held, and
        ' SendMessage connects to that.
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending an empty string turns a DBNull address into an empty string.
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub
    ''' <summary>
    ''' Worker for the latest command. Each button replaces it with a new thread without waiting for
    ''' the previous one to finish.
    ''' </summary>
    Dim trSendMessage As Threading.Thread
    ''' <summary>
    ''' Command flags read by SendMessage. Every sender sets exactly one of them to True and the
    ''' rest to False, so one command line goes out per connection.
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
    ''' <summary>
    ''' Runs on trSendMessage, off the UI thread, so connecting and waiting for the reply do not
    ''' freeze the form. It connects to lblIP on port 63000, writes one line for each flag that is
    ''' set, flushes, then blocks on ReadLine until the client answers or closes.
    ''' </summary>
    Sub SendMessage()

        Dim IPNo As String
        IPNo = Me.lblIP.Text

        Dim PortNo As Integer
        PortNo = 63000

        Try
            Dim xClient As New TcpClient(IPNo, PortNo) 'create a TcpClient object with the given IPaddress and Port
            Dim xStream As NetworkStream = xClient.GetStream 'use NetworkStream to get a network access

            Dim xWriter As New StreamWriter(xStream)
            If booLock = True Then
                xWriter.WriteLine("###BLOCKSCREEN###")
            End If
            If booUnlock = True Then
                xWriter.WriteLine("###STARTPC###")
            End If
            If booWarn = True Then
                xWriter.WriteLine("###WARNING1###")
            End If
            If booLogoff = True Then
                xWriter.WriteLine("###LOGOFF###")
            End If
            If booRestart = True Then
                xWriter.WriteLine("###REBOOT###")
            End If
            If booShutdown = True Then
                xWriter.WriteLine("###SHUTDOWN###")
            End If
            If booBlock = True Then
                xWriter.WriteLine("###BLOCKPROGRAM###")
            End If
            If booUnblock = True Then
                xWriter.WriteLine("###UNBLOCKPROGRAM###")
            End If
            If booUpdate = True Then
                xWriter.WriteLine("###UPDATECLIENT###")
            End If
            ' Flushing before the read is required because StreamWriter buffers. Without it the
            ' client would never see the command while this side waits for a reply.
            xWriter.Flush()

            Dim xReader As New StreamReader(xStream)
            ' ReadLine returns Nothing if the client closes without answering. That matches no
            ' case below and falls to the generic message.
            Dim StrMessage As String = xReader.ReadLine

            If StrMessage = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-8 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKSTARTPC###" Then
                MsgBox("PC-8 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-8 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-8 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKUPDATECLIENT###" Then
                MsgBox("PC-8 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf StrMessage = "###OKWARNING1###" Then
                MsgBox("PC-8 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKWARNING2###" Then
                MsgBox("PC-8 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKSHUTDOWN###" Then
                MsgBox("PC-8 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKREBOOT###" Then
                MsgBox("PC-8 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKLOGOFF###" Then
                MsgBox("PC-8 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf StrMessage = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-8!", MsgBoxStyle.Information, "Failed!")
            Else
                MsgBox("Executed on PC-8!", MsgBoxStyle.Information, "Executed")
            End If
            xReader.Close()
            xWriter.Close()
            xStream.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets only booLock and hands the send to a thread. The command buttons below follow the same
    ''' pattern with their own flag.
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
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            ' Start returns at once, so the wait cursor shows only for a moment. The outcome
            ' appears later as a message box from the worker thread.
            Me.Cursor = Cursors.Default

        Catch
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

        Catch
            MsgBox(Err.Number)
        End Try
    End Sub


    ''' <summary>
    ''' Sends a single WARNING1 line. SendMessage reports a WARNING2 reply the same way.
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
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch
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
        Catch
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Restart and shutdown are sent without a confirmation question, unlike btnUpdate.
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
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch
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
        Catch
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' FormatCurrency throws on text that is not a number, including an empty box. The box is then
    ''' set to 0 and focus returned, so the value gets fixed before the user moves on.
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

    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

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
    ''' The paid amount keeps its currency formatting as text, and that text is what UpdateInfo and
    ''' btnTransfer pass on.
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
    ''' The stop-time picker can be changed only while a stop is armed. CheckAlarm's uncheck runs
    ''' this handler and disables the picker again.
    ''' </summary>
    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Called from tmEnd_Tick while chkToStop is checked. When the stop time is reached, it repeats
    ''' StopPC's steps inline, unchecks chkToStop to disarm the alarm, and sends a screen lock to
    ''' the client. The session row is still left for UpdateInfo to finish.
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
                    frmPCListMC.pic8.BackColor = LawnGreen
                    frmPCListMC.lblP8.Text = "0.00"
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
                    trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch
                    MsgBox(Err.Number)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the current session values as text into frmTransfer's labels. ShowDialog keeps this
    ''' form waiting until that dialog closes.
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
        Catch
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
        Catch
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' The flags are set before the question, so answering No leaves booUpdate set but sends
    ''' nothing. The next command button resets every flag before it sends.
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
        Dim myReply As Integer
        myReply = MsgBox("Sure to update PC-8? It may take a while.", MsgBoxStyle.YesNo)
        If myReply = MsgBoxResult.Yes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                trSendMessage.Start()
                Me.Cursor = Cursors.Default
            Catch
                MsgBox(Err.Number)
            End Try
        End If
    End Sub
End Class
