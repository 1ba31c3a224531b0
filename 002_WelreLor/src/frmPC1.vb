Imports System.Net.Sockets
Imports System.IO

Public Class frmPC1
    Dim mySec As Integer = timeNow.Minute
    ''' <summary>
    ''' Set by StartPC, and cleared by StopPC and by a scheduled stop in CheckAlarm.
    ''' </summary>
    Public booActive As Boolean
    Dim trSendMessage As System.Threading.Thread
    'Actions
    Dim booLock As Boolean
    ''' <summary>
    ''' Each button handler sets exactly one of these flags before starting SendMessage.
    ''' </summary>
    Dim booUnlock As Boolean
    Dim booWarn As Boolean
    Dim booLogoff As Boolean
    Dim booRestart As Boolean
    Dim booShutdown As Boolean
    Dim booTransfer As Boolean
    Dim booBlock As Boolean
    Dim booUnblock As Boolean
    Dim booUpdate As Boolean
    Dim booPopIn As Boolean

    Private Sub frmPC1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' lblIP must be filled before any command is sent, because SendMessage connects to it.
        BindIPNo()

        ' While idle, tmStart keeps lblStart showing the current time.
        If booActive = False Then
            tmStart.Enabled = True
        End If
    End Sub

    Private Sub tmStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.Tick
        lblStart.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub tmEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEnd.Tick
        ' The last value written here is what UpdateInfo stores as TEnd.
        lblStop.Text = Format(Now, "HH:mm:ss")
        ' Counts seconds, since tmEnd ticks every 1000 ms. StartPC resets it to 0.
        mySec = mySec + 1
        ' Duration in minutes is the transferred minutes plus session seconds / 60, rounded to two
        ' places. For example, 90 seconds with no transfer gives 1.50. The empty text set by
        ' StartPC makes Val return 0.
        txtDuration.Text = Val(txtTraCharge.Text) + FormatNumber(mySec / 60)
        ' xRate is applied per 60 minutes. For example, 30 minutes at an xRate of 2 gives 30 * 2 /
        ' 60 = 1, shown in currency format.
        txtCharge.Text = FormatCurrency(Val(txtDuration.Text) * xRate / 60)

        frmPCListMC.lblP1.Text = txtCharge.Text
        ' CheckAlarm is reached only while a stop time is scheduled.
        If chkToStop.Checked = True Then CheckAlarm()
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
        txtTraCharge.Text = ""
        chkToStop.CheckState = CheckState.Unchecked
        lblID.Text = ""
        ' Stopping tmStart freezes lblStart at its last tick, and InsertInfo stores that value as
        ' TStart.
        tmStart.Enabled = False
        tmEnd.Enabled = True
        btnStart.Enabled = False
        btnStop.Enabled = True

        ' Red marks the PC as in use on the list form; StopPC sets it back to LawnGreen.
        frmPCListMC.pic1.BackColor = Color.Red

        ' tmEnd ticks on the UI thread only after StartPC returns, so the rate is set before the
        ' first charge is worked out.
        OpenDBSetRate()
        ' Must run before InsertInfo, because the new row takes its TID from lblID.
        createID()
        InsertInfo()
    End Sub


    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    Private Sub InsertInfo()
        Try
            DBCommand = New OleDb.OleDbCommand()
            With DBCommand
                ' OleDb parameters are positional: the AddWithValue calls must stay in the same
                ' order as the column list.
                .CommandText = "Insert Into TPCUse " & _
                           "(TID,PCNo,UseDate,UseDay,Paid,Charge,TStart,UserName) " & _
                           "Values (?, ?, ?, ?, ?, ?, ?, ?)"
                .Parameters.AddWithValue("?", lblID.Text)
                .Parameters.AddWithValue("?", Me.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolDate.Text)
                .Parameters.AddWithValue("?", Date.Now.DayOfWeek.ToString)
                .Parameters.AddWithValue("?", txtPaid.Text)
                .Parameters.AddWithValue("?", txtCharge.Text)
                .Parameters.AddWithValue("?", lblStart.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolUser.Text)
                OpenDBConn()
                DBCommand.Connection = DBConn
                DBCommand.ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, vbCritical)
        End Try

        ' Runs after the Try, so the command is disposed and the connection closed even when the
        ' insert fails.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDb.OleDbCommand()
            With DBCommand
                ' Parameters are positional, and TID is added last to match the Where clause.
                ' Values go in as the text shown in the boxes.
                .CommandText = "Update TPCUse " & _
                           "Set Paid = ?, Charge = ?, Duration = ?, UserName = ?, PCNote = ?, TEnd = ?, " & _
                           "CPrint = ?, CPstat = ?, CFNB = ? Where TID = ?"
                .Parameters.AddWithValue("?", txtPaid.Text)
                .Parameters.AddWithValue("?", txtCharge.Text)
                .Parameters.AddWithValue("?", txtDuration.Text)
                .Parameters.AddWithValue("?", MDIMain.ToolUser.Text)
                .Parameters.AddWithValue("?", txtNote.Text)
                .Parameters.AddWithValue("?", lblStop.Text)
                .Parameters.AddWithValue("?", txtPrint.Text)
                .Parameters.AddWithValue("?", txtPhotostat.Text)
                .Parameters.AddWithValue("?", txtFNB.Text)
                .Parameters.AddWithValue("?", lblID.Text)
                DBCommand.Connection = DBConn
                DBCommand.ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, vbCritical)
        End Try

        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopPC()
    End Sub

    ''' <summary>
    ''' Leaves every amount on screen so that Close can still record the final totals.
    ''' </summary>
    Public Sub StopPC()
        booActive = False
        ' lblStart goes back to showing the live clock once the session ends.
        tmStart.Enabled = True
        tmEnd.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False

        frmPCListMC.pic1.BackColor = Color.LawnGreen
        frmPCListMC.lblP1.Text = "0.00"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing totals are written only to the row whose TID lblID holds. StopPC itself writes
        ' nothing to the database.
        If lblID.Text <> "" Then
            UpdateInfo()
        End If
        Me.Close()
    End Sub

    ' To get IP No
    Public Sub BindIPNo()
        DBSet = New DataSet()
        DBAdapter = New OleDb.OleDbDataAdapter()
        OpenDBConn()

        ' The form caption is the PC key, both here and as PCNo in TPCUse.
        Dim sqlCmd As String = "Select IPAdd from TIPAdd where PCNo ='" & Me.Text & "'"
        DBAdapter.SelectCommand = New OleDb.OleDbCommand(sqlCmd, DBConn)
        DBAdapter.Fill(DBSet)

        If DBSet.Tables(0).Rows.Count > 0 Then
            DBRow = DBSet.Tables(0).Rows(0)
            ' Appending "" turns a null IPAdd into an empty string. With no matching row, lblIP
            ' keeps its designer text.
            lblIP.Text = DBRow.Item("IPAdd") & ""
        End If
        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It connects to lblIP on port 63000, writes one line for each
    ''' command flag that is set, then reads a single reply line. The flags are read when this runs,
    ''' not when the thread was created.
    ''' </summary>
    Public Sub SendMessage()
        Dim strIP As String
        Dim intPort As Integer
        strIP = lblIP.Text
        intPort = 63000

        Try
            Dim ClientSocket As New System.Net.Sockets.TcpClient(strIP, intPort)
            Dim NetworkStream As NetworkStream = ClientSocket.GetStream()
            Dim sWriter As New StreamWriter(NetworkStream)
            Dim sReader As StreamReader
            Dim strReturn As String

            If booLock Then sWriter.WriteLine("###BLOCKSCREEN###")
            If booUnlock Then sWriter.WriteLine("###STARTPC###")
            If booWarn Then sWriter.WriteLine("###WARNING1###")
            If booLogoff Then sWriter.WriteLine("###LOGOFF###")
            If booRestart Then sWriter.WriteLine("###REBOOT###")
            If booShutdown Then sWriter.WriteLine("###SHUTDOWN###")
            If booBlock Then sWriter.WriteLine("###BLOCKPROGRAM###")
            If booUnblock Then sWriter.WriteLine("###UNBLOCKPROGRAM###")
            If booUpdate Then sWriter.WriteLine("###UPDATECLIENT###")
            If booPopIn Then sWriter.WriteLine("###POPIN###")

            ' StreamWriter buffers, so without this flush the commands stay local and ReadLine
            ' below waits for a reply that never comes.
            sWriter.Flush()
            sReader = New StreamReader(NetworkStream)
            ' ReadLine returns Nothing if the client closes without replying. That, and any reply
            ' not listed below, ends in the generic "Executed" message.
            strReturn = sReader.ReadLine()

            If strReturn = "###OKBLOCKSCREEN###" Then
                MsgBox("PC-1 Screen Locked!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKSTARTPC###" Then
                MsgBox("PC-1 Screen Unlocked!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKBLOCKPROGRAM###" Then
                MsgBox("PC-1 Program Blocker Running!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("PC-1 Program Blocker Terminated!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKUPDATECLIENT###" Then
                MsgBox("PC-1 client is being updated!", vbInformation + vbOKOnly, "Updated")
            ElseIf strReturn = "###OKWARNING1###" Then
                MsgBox("PC-1 Warning Sent!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKWARNING2###" Then
                MsgBox("PC-1 Warning Sent!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKSHUTDOWN###" Then
                MsgBox("PC-1 Shut Down!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKREBOOT###" Then
                MsgBox("PC-1 Restart!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKLOGOFF###" Then
                MsgBox("PC-1 Logoff!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###OKRAMPA###" Then
                MsgBox("RAMPA!", vbInformation + vbOKOnly, "Executed")
            ElseIf strReturn = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program on PC-1!", vbInformation + vbOKOnly, "Failed!")
            ElseIf strReturn = "###OKPOPIN###" Then
                MsgBox("PC-1 will restart in 5 minutes!", vbInformation + vbOKOnly, "Executed")
            Else
                MsgBox("Executed on PC-1!", vbInformation + vbOKOnly, "Executed")
            End If


            sReader.Close()
            sWriter.Close()
            NetworkStream.Close()

        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub txtPrint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrint.LostFocus
        Try
            ' Empty or non-numeric text makes FormatCurrency throw. The box is then reset to "0"
            ' and gets focus back. Valid input is stored in currency format.
            txtPrint.Text = FormatCurrency(txtPrint.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPrint.Text = "0"
            txtPrint.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub txtPhotostat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotostat.LostFocus
        Try
            txtPhotostat.Text = FormatCurrency(txtPhotostat.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPhotostat.Text = "0"
            txtPhotostat.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub txtFNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFNB.LostFocus
        Try
            txtFNB.Text = FormatCurrency(txtFNB.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtFNB.Text = "0"
            txtFNB.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text)
        Catch ex As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged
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
                    ' Same state changes as StopPC. Unchecking the box also disables dtpPrepaid
                    ' through CheckedChanged, so the stop fires only once.
                    booActive = False
                    tmStart.Enabled = True
                    tmEnd.Enabled = False
                    btnStart.Enabled = True
                    btnStop.Enabled = False
                    frmPCListMC.pic1.BackColor = Color.LawnGreen
                    frmPCListMC.lblP1.Text = "0.00"
                    chkToStop.CheckState = CheckState.Unchecked
                    ' Lock is set only now, so no tick undoes the command a button has
                    ' just set for SendMessage.
                    booWarn = False
                    booLock = True
                    booUnlock = False
                    booLogoff = False
                    booRestart = False
                    booShutdown = False
                    booBlock = False
                    booUnblock = False
                    booUpdate = False
                    trSendMessage = New Threading.Thread(AddressOf SendMessage)
                    trSendMessage.Start()
                Catch ex As Exception
                    MsgBox(Err.Number)
                End Try
            End If
        End If
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        ' Copies the current session values into frmTransfer and shows it modally.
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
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
            trSendMessage = New Threading.Thread(AddressOf SendMessage)
            trSendMessage.Start()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ret As Integer
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        ' Only the update command asks for confirmation before it is sent.
        ret = MsgBox("Sure to update PC-1? It may take a while.", MsgBoxStyle.YesNo)
        If ret = vbYes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                trSendMessage = New Threading.Thread(AddressOf SendMessage)
                trSendMessage.Start()
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MsgBox(Err.Number)
            End Try
        End If
    End Sub
End Class
