Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.Threading
Imports System.IO

Public Class frmPC6

    ''' <summary>
    ''' Seeded here, but StartPC sets it to 0 before tmEnd starts, so billing always counts from
    ''' zero. Each tmEnd tick adds one, so it holds elapsed seconds.
    ''' </summary>
    Dim mySec As Integer = timeNow.Minute
    Public booActive As Boolean
    Private trSendMessage As Thread

    Dim booLock, booUnlock, booWarn As Boolean
    Dim booLogoff, booRestart As Boolean
    Dim booShutdown As Boolean
    Dim booBlock, booUnblock As Boolean

    Dim booUpdate As Boolean

    Private Sub frmPC6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BindIPNo()

        ' While idle, tmStart keeps lblStart showing the current time, so a start records the time
        ' of the last tick.
        If booActive = False Then
            tmStart.Enabled = True
        End If

    End Sub

    Private Sub tmStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmEnd.Tick

        lblStop.Text = Format(Now, "HH:mm:ss")
        mySec += 1

        ' Minutes used are the transferred minutes plus seconds / 60. For example, 90 ticks with a
        ' transfer of 10 gives 10 + 1.50 = 11.5. Val turns the empty text left by StartPC into 0.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60, True)
        ' The rate is per hour, so the charge is minutes * xRate / 60. For example, 30 minutes at
        ' a rate of 3.00 gives 1.50.
        txtCharge.Text = FormatCurrency((Val(txtDuration.Text)) * xRate / 60)

        frmPCListMC.lblP6.Text = txtCharge.Text

        If chkToStop.Checked = True Then
            Call CheckAlarm()
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Call StartPC()
    End Sub

    ''' <summary>
    ''' Fields and the transfer minutes are cleared first, so nothing carries over from the last
    ''' session. createID must run before InsertInfo because the new row is keyed by lblID.
    ''' </summary>
    Sub StartPC()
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

        ' Red marks the PC as in use on the list form. StopPC and CheckAlarm set it back to
        ' LawnGreen.
        frmPCListMC.pic6.BackColor = Color.Red

        ' The rate is reloaded at each start. tmEnd ticks use xRate from then on.
        Call OpenDBSetRate()

        Call createID()
        Call InsertInfo()

    End Sub
    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    ''' <summary>
    ''' OleDb binds ? placeholders by position, not by name. The AddWithValue order must match the
    ''' column list exactly. All values are passed as text.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName)" & _
                                    " Values (?, ?, ?, ?, ?, ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("TID", lblID.Text)
            DBCommand.Parameters.AddWithValue("PCNo", Me.Text)
            DBCommand.Parameters.AddWithValue("UseDate", MDIMain.ToolDate.Text)
            DBCommand.Parameters.AddWithValue("UseDay", DateTime.Now.DayOfWeek.ToString)
            DBCommand.Parameters.AddWithValue("Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("TStart", lblStart.Text)
            DBCommand.Parameters.AddWithValue("UserName", MDIMain.ToolUser.Text)
            Call OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        ' This runs after the Catch as well, so the command is disposed and the connection closed
        ' even when the insert fails.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Parameters are positional here too. TID must stay last to fill the Where clause. Duration,
    ''' TEnd and the extra charges are written only by this update.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Call OpenDBConn()
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Update TPCUse Set Paid = ?" & _
                                    ", Charge = ?" & _
                                    ", Duration = ?" & _
                                    ", UserName = ?" & _
                                    ", PCNote = ?" & _
                                    ", TEnd = ?" & _
                                    ", CPrint = ?" & _
                                    ", CPstat = ?" & _
                                    ", CFNB = ?" & _
                                    " Where TID = ?"
            DBCommand.Parameters.AddWithValue("Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("Charge", txtCharge.Text)
            DBCommand.Parameters.AddWithValue("Duration", txtDuration.Text)
            DBCommand.Parameters.AddWithValue("UserName", MDIMain.ToolUser.Text)
            DBCommand.Parameters.AddWithValue("PCNote", txtNote.Text)
            DBCommand.Parameters.AddWithValue("TEnd", lblStop.Text)
            DBCommand.Parameters.AddWithValue("CPrint", txtPrint.Text)
            DBCommand.Parameters.AddWithValue("CPstat", txtPhotostat.Text)
            DBCommand.Parameters.AddWithValue("CFNB", txtFNB.Text)
            DBCommand.Parameters.AddWithValue("TID", lblID.Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Call StopPC()
    End Sub

    Sub StopPC()
        booActive = False

        tmStart.Enabled = True
        tmEnd.Enabled = False

        btnStart.Enabled = True
        btnStop.Enabled = False

        frmPCListMC.pic6.BackColor = Color.LawnGreen

        frmPCListMC.lblP6.Text = "0.00"

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only a session started in this form has an ID. Stop does not save, so the final figures
        ' reach TPCUse when the form is closed here, or when the next session starts.
        If lblID.Text <> "" Then
            Call UpdateInfo()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' The lookup uses the form caption, so Me.Text must equal TIPAdd.PCNo. With no row, lblIP
    ''' keeps its designer text and SendMessage connects to that address.
    ''' </summary>
    Sub BindIPNo()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand _
        ("Select IPAdd from TIPAdd where PCNo ='" & Me.Text & "'", DBConn)
        DBAdapter.Fill(DBSet)

        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending "" turns a DBNull value into an empty string.
            lblIP.Text = DBRow("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It reads the flags set by the button handler that started it, opens
    ''' one connection to port 63000 and reads a single reply line.
    ''' </summary>
    Sub SendMessage()
        Dim strServer As String
        Dim intPort As Integer

        Dim client As TcpClient
        Dim stream As NetworkStream
        Dim writer As StreamWriter
        Dim reader As StreamReader

        Dim reply As String

        strServer = lblIP.Text
        intPort = 63000

        Try
            client = New TcpClient(strServer, intPort)
            stream = client.GetStream()
            writer = New StreamWriter(stream)
            ' Each handler sets exactly one flag, so one command line is sent per connection. If
            ' several flags were set, all lines would be sent in this order, but only one reply
            ' would be read.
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

            ' StreamWriter buffers its output. Without Flush the client receives nothing and
            ' ReadLine waits.
            writer.Flush()

            reader = New StreamReader(stream)
            ' ReadLine blocks until the client answers or closes the connection. A closed
            ' connection returns Nothing, which falls to the Else message.
            reply = reader.ReadLine()

            If reply = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-6 Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKSTARTPC###" Then
                MsgBox("PC-6 Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-6 Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-6 Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKUPDATECLIENT###" Then
                MsgBox("PC-6 client is being update!", MsgBoxStyle.Information, "Updated!")
            ElseIf reply = "###OKWARNING1###" Then
                MsgBox("PC-6 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKWARNING2###" Then
                MsgBox("PC-6 Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKSHUTDOWN###" Then
                MsgBox("PC-6  Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKREBOOT###" Then
                MsgBox("PC-6  Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKLOGOFF###" Then
                MsgBox("PC-6  Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf reply = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-6!", MsgBoxStyle.Information, "Failed!")
            Else
                MsgBox("Executed on PC-6!", MsgBoxStyle.Information, "Executed")
            End If

            reader.Close()
            writer.Close()
            stream.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The flags are shared fields that the thread reads after Start returns. The cursor is
    ''' restored at once because Start does not wait for the send.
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click

        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booShutdown = False
        booRestart = True
        booBlock = False
        booUnblock = False
        booUpdate = False

        Try
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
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
            Cursor = Cursors.WaitCursor
            trSendMessage = New Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' FormatCurrency throws on text that is not numeric. The field is then reset to "0" and focus
    ''' is returned so the entry can be corrected.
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
    ''' The stop time can be edited only while the scheduled stop is ticked.
    ''' </summary>
    Private Sub chkToStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
        If chkToStop.CheckState = CheckState.Checked Then
            dtpPrepaid.Enabled = True

        Else
            dtpPrepaid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The flags are set to lock once the time is reached, so the SendMessage started below sends
    ''' only the lock command.
    ''' </summary>
    Private Sub CheckAlarm()
        If chkToStop.CheckState = CheckState.Checked Then
            ' Reached once the picked time of day has come, also by a late tick that
            ' skipped that very second.
            If StopTimeReached(dtpPrepaid.Text) Then
                Try
                    booActive = False

                    ' These steps repeat StopPC. A change to one should be made in the other, or a
                    ' scheduled stop will leave the screen in a different state.
                    tmStart.Enabled = True
                    tmEnd.Enabled = False

                    btnStart.Enabled = True
                    btnStop.Enabled = False

                    frmPCListMC.pic6.BackColor = Color.LawnGreen

                    frmPCListMC.lblP6.Text = "0.00"

                    ' Unchecking ends the per-tick alarm check, so the lock is sent only once.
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
    ''' This copies the current figures into the frmTransfer default instance before showing it
    ''' modally.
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

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The flag is set before the prompt. If the answer is No it stays set until another
        ' handler clears it.
        booUpdate = True

        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        Dim ans As MsgBoxResult

        ans = MsgBox("Sure to update PC-6? It may take a while.", MsgBoxStyle.YesNo)

        If ans = MsgBoxResult.Yes Then
            Try
                Cursor = Cursors.WaitCursor
                trSendMessage = New Thread(AddressOf SendMessage)
                trSendMessage.Start()
                Cursor = Cursors.Default
            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If


    End Sub

End Class
