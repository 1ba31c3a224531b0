' Runs one client PC's session from the operator's desk. Start adds a row to TPCUse under a new
' GUID. tmEnd then turns its tick count into a duration and a charge, which it mirrors onto
' frmPCListMC. The row gets the final charges, note and end time when the form is closed or the
' next session starts. The client's IP address is looked up in TIPAdd by the form's caption, and
' each command button sets one of nine shared flags before starting a thread on SendMessage, which
' sends the matching command line over TCP and shows the one-line reply. An optional stop time
' lets the timer end the session and send the lock command.
Imports System.Net.Sockets
Imports System.IO
Imports System.Data.OleDb
Imports WelreLor.modDBCon
Imports WelreLor.modGen

Public Class frmPC9

    ''' <summary>
    ''' Counts tmEnd ticks for the running session; it starts from timeNow.Minute, but StartPC sets
    ''' it to 0 before tmEnd is enabled.
    ''' </summary>
    Private mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' True while a session runs: StartPC sets it, StopPC and CheckAlarm clear it, and Load starts
    ''' the clock display only when it is False.
    ''' </summary>
    Public booActive As Boolean
    ''' <summary>
    ''' Holds the last thread started on SendMessage; each command replaces the reference without
    ''' waiting for the previous thread to end.
    ''' </summary>
    Private trSendMessage As System.Threading.Thread

    ''' <summary>
    ''' Command flags read by SendMessage on its worker thread, which writes one line for each flag
    ''' that is True; every handler sets one and clears the other eight, so one command goes out per
    ''' connection.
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

    Private Sub frmPC9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The IP address is needed before any command button can reach the client.
        Call BindIPNo()
        If booActive = False Then
            tmStart.Enabled = True
        End If
    End Sub

    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        ' lblStart follows the clock only until StartPC disables tmStart; the time it holds then
        ' is the start time InsertInfo stores.
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        ' Updated on every tick, so once StopPC or CheckAlarm stops tmEnd, lblStop holds the time
        ' of the last tick, which UpdateInfo saves as TEnd.
        lblStop.Text = Format(Now, "HH:mm:ss")

        mySec = mySec + 1

        ' Duration is ticks divided by 60 plus any number in txtTraCharge, where Val of empty text
        ' is 0; 90 ticks with an empty txtTraCharge give 1.5.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60, -1)
        ' Charge is duration times xRate over 60: a duration of 1.5 with xRate 60 gives 1.5, shown
        ' in the locale's currency format.
        txtCharge.Text = FormatCurrency((Val(txtDuration.Text) * xRate) / 60, -1)

        frmPCListMC.lblP9.Text = txtCharge.Text

        ' The stop time is checked only while the box is ticked and only on tmEnd ticks, that is,
        ' while a session runs.
        If chkToStop.Checked = True Then
            Call CheckAlarm()
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Call StartPC()
    End Sub

    Public Sub StartPC()
        ' A session that was stopped but not closed is saved to its row before the next one starts.
        If lblID.Text <> "" Then UpdateInfo()
        ' The resets below must come after UpdateInfo, which still needs the old session's values
        ' and its lblID.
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

        ' Cleared here and filled again by createID just before InsertInfo writes it as TID.
        lblID.Text = ""

        ' Emptied so Val adds nothing to the new session's duration.
        txtTraCharge.Text = ""

        ' Disabling tmStart freezes lblStart at the moment the session starts.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True
        ' Red marks the PC as in use on the list form; StopPC and CheckAlarm set it back to
        ' LawnGreen.
        frmPCListMC.pic9.BackColor = System.Drawing.Color.Red

        ' Order matters: InsertInfo reads lblID, so createID has to run before it.
        Call OpenDBSetRate()
        Call createID()
        Call InsertInfo()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    ''' <summary>
    ''' Adds the new session's row with zero paid and charge, leaving Duration, TEnd and the extra
    ''' charges to UpdateInfo. OleDb binds the ? placeholders by position, so the AddWithValue calls
    ''' must follow the column order of the statement, and their names are ignored.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
            DBCommand.Parameters.AddWithValue("@PCNo", Me.Text)
            ' The date is taken from the main form's tool strip text, while UseDay comes from Now.
            DBCommand.Parameters.AddWithValue("@UseDate", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("@UseDay", Now.DayOfWeek.ToString)
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("@TStart", lblStart.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            Call OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only shown, so StartPC carries on with the timer running even when no row
            ' was written.
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        Call CloseDBConn()
    End Sub

    ''' <summary>
    ''' Writes the session's final figures into the row whose TID is in lblID. The values are the
    ''' text boxes as shown, so money fields carry the currency formatting given by tmEnd and the
    ''' LostFocus handlers. Parameters are positional, with TID last to match the Where clause.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Call OpenDBConn()
            DBCommand = New OleDbCommand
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
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        Call CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Call StopPC()
    End Sub

    ''' <summary>
    ''' Stops counting without saving: lblID stays set, so btnClose or the next StartPC sends this
    ''' session to UpdateInfo.
    ''' </summary>
    Public Sub StopPC()
        booActive = False

        ' The start clock runs again, ready for the next session.
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
        frmPCListMC.pic9.BackColor = System.Drawing.Color.LawnGreen
        ' Resets the list form's charge display, which tmEnd was updating.
        frmPCListMC.lblP9.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' UpdateInfo, here or at the next start, saves the finished session's charges, note and
        ' end time.
        If lblID.Text <> "" Then
            Call UpdateInfo()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills lblIP with the address listed in TIPAdd for the PC number held in the form's caption.
    ''' With no matching row lblIP keeps its previous text, and a null IPAdd becomes an empty string
    ''' through the concatenation.
    ''' </summary>
    Public Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        Call OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select IPAdd from TIPAdd where PCNo = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@PCNo", Me.Text)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            lblIP.Text = DBRow("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread started by the command handlers. It connects to lblIP on port 63000,
    ''' writes the set flags' commands, then blocks until it reads one reply line and shows the
    ''' message matched to it. A reply not listed gets the generic message, and connection or I/O
    ''' errors are shown with the exception text.
    ''' </summary>
    Public Sub SendMessage()
        Dim ipadd As String
        Dim Port As Integer

        ipadd = lblIP.Text
        Port = 63000
        Try
            Dim MyClient As New TcpClient(ipadd, Port)
            Dim MyStream As NetworkStream
            MyStream = MyClient.GetStream()
            Dim reply As String

            Dim Writer As StreamWriter
            Writer = New StreamWriter(MyStream)

            If booLock = True Then
                Writer.WriteLine("###BLOCKSCREEN###")
            End If

            If booUnlock = True Then
                Writer.WriteLine("###STARTPC###")
            End If

            If booWarn = True Then
                Writer.WriteLine("###WARNING1###")
            End If

            If booLogoff = True Then
                Writer.WriteLine("###LOGOFF###")
            End If

            If booRestart = True Then
                Writer.WriteLine("###REBOOT###")
            End If

            If booShutdown = True Then
                Writer.WriteLine("###SHUTDOWN###")
            End If

            If booBlock = True Then
                Writer.WriteLine("###BLOCKPROGRAM###")
            End If

            If booUnblock = True Then
                Writer.WriteLine("###UNBLOCKPROGRAM###")
            End If

            If booUpdate = True Then
                Writer.WriteLine("###UPDATECLIENT###")
            End If

            ' StreamWriter buffers, so without Flush the command would not reach the client before
            ' ReadLine waits for its answer.
            Writer.Flush()

            Dim Reader As StreamReader
            Reader = New StreamReader(MyStream)

            ' ReadLine returns Nothing if the client closes without replying, which falls through
            ' to the Else message.
            reply = Reader.ReadLine

            If reply = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-9 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKSTARTPC###" Then
                MsgBox("PC-9 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-9 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-9 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKUPDATECLIENT###" Then
                MsgBox("PC-9 client is being updated!", MsgBoxStyle.Information, "Updated")
            ElseIf reply = "###OKWARNING1###" Then
                MsgBox("PC-9 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKWARNING2###" Then
                MsgBox("PC-9 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKSHUTDOWN###" Then
                MsgBox("PC-9 Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKREBOOT###" Then
                MsgBox("PC-9 Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKLOGOFF###" Then
                MsgBox("PC-9 Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-9!", MsgBoxStyle.Information, "Failed!")
            Else
                MsgBox("Executed on PC-9!", MsgBoxStyle.Information, "Executed")
            End If

            Reader.Close()
            Writer.Close()
            MyStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        ' Only the lock flag stays True, so SendMessage writes ###BLOCKSCREEN### alone.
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
            ' Thread.Start returns at once, so the wait cursor is reset straight away while
            ' SendMessage may still be waiting for the reply.
            Me.Cursor = Cursors.WaitCursor
            ' The flags must be set before Start, because SendMessage reads them when it runs.
            trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub


    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        ' Same pattern as btnLock_Click, sending ###STARTPC###.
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
        ' Same pattern, sending ###WARNING1###.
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
        ' Same pattern, sending ###LOGOFF###.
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
        ' Same pattern, sending ###REBOOT###.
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
        ' Same pattern, sending ###SHUTDOWN###.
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

    Private Sub txtPrint_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            ' Reformats the entry as currency; text that cannot be read as a number, an empty box
            ' included, throws, so the box is reset to 0 and gets focus back.
            txtPrint.Text = FormatCurrency(txtPrint.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
        End Try
    End Sub

    Private Sub txtPhotostat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            ' Same check and reset as txtPrint_LostFocus.
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
        End Try
    End Sub

    Private Sub txtFNB_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            ' Same check and reset as txtPrint_LostFocus.
            txtFNB.Text = FormatCurrency(txtFNB.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
        End Try
    End Sub

    Private Sub txtPaid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            ' Same check and reset as txtPrint_LostFocus; UpdateInfo stores this formatted text as
            ' Paid.
            txtPaid.Text = FormatCurrency(txtPaid.Text, -1)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        ' The stop time can be picked only while the box is ticked; StartPC and CheckAlarm untick
        ' it, which disables the picker again.
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True
        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The lock flag is set when the picked time is reached, so that SendMessage sends the
    ''' lock command.
    ''' </summary>
    Private Sub CheckAlarm()
        If chkToStop.CheckState = CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then
                Try
                    ' The same end-of-session steps as StopPC; the row is not saved here either,
                    ' and lblID stays for UpdateInfo.
                    booActive = False

                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic9.BackColor = System.Drawing.Color.LawnGreen
                    frmPCListMC.lblP9.Text = "0.00"

                    ' Unticking also disables dtpPrepaid through chkToStop_CheckedChanged.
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
                    ' The lock command goes out on its own thread, so the timer tick does not wait
                    ' on the network.
                    trSendMessage = New System.Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the session's current figures into frmTransfer's labels and shows it modally; the
    ''' session itself is not stopped here.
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
        ' Same pattern, sending ###BLOCKPROGRAM###; a ###NOBLOCKER### reply is shown as a failure.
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
        ' Same pattern, sending ###UNBLOCKPROGRAM###.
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
        ' The flags are set before the question, so on No they stay set with nothing sent; the
        ' next command handler resets all of them anyway.
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        Dim MyAns As Integer

        MyAns = MsgBox("Sure to update PC-9? It may take a while.", MsgBoxStyle.YesNo)
        ' MsgBox returns MsgBoxResult.Yes, equal to vbYes, only when Yes is chosen.
        If MyAns = vbYes Then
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
