' Manages a room of client PCs from one form. It lists every row of the TPC table in a ListView,
' refreshes that list on a timer, and lets the operator start, stop and annotate a PC's session in
' the database or send the PC a remote command over TCP. LoadDuration is the hub: it re-reads TPC,
' works out minutes used and the charge for each occupied PC, then calls CalOverdue to flag PCs
' whose charge exceeds what was paid. Clicking a row copies its fields into the detail labels and
' boxes, and the database and command routines act on whichever PC those labels hold. A command
' button sets a Boolean flag and starts a thread running SendMessage, which turns the flag into a
' line of text for the client and reports the client's one-line reply.
Imports System.Threading
Imports System.Net.Sockets
Imports System.IO
Imports System.Data.OleDb

Public Class frmPCListMulti

    ''' <summary>
    ''' Command flags read by SendMessage on its worker thread. Each command button sets its own
    ''' flag True and every other flag SendMessage reads, except booPopIn, False before the thread
    ''' starts. booPopIn is never assigned here, so it stays False.
    ''' </summary>
    Dim booLock, booUnlock, booWarn, booLogoff, booRestart, booShutdown, booTransfer, booBlock, booUnblock, booUpdate, booPopIn As Boolean
    ''' <summary>
    ''' Holds only the most recent send thread. A new click replaces the reference without waiting
    ''' for the previous thread, so two sends can run at the same time.
    ''' </summary>
    Dim trSendMessage As Thread
    ''' <summary>
    ''' Set by ReplaceString to the note text with each single quote doubled.
    ''' </summary>
    Dim strNote As String

    'Procedures

    Private Sub frmPCListMulti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Populates the list before the timer is enabled. StatusNeutral then keeps editing
        ' disabled until a row click fills the labels.
        LoadDuration()
        StatusNeutral()
        tmPC1.Enabled = True
        lv.LargeImageList = ImageList1
    End Sub


    ''' <summary>
    ''' Runs on a background thread started by a command button. It connects to the address in
    ''' lblIPNo on TCP port 63000, where the client must be listening, and writes one text line for
    ''' each flag that is True. It then flushes and blocks until the client sends back one line.
    ''' Connection or I/O failures land in the Catch, which shows the exception message.
    ''' </summary>
    Public Sub SendMessage()
        Dim strServerAddress As String = lblIPNo.Text
        Dim intTcpPortToSendTo As Integer = 63000

        Try 'connect to the server

            Dim objTcpClient As New TcpClient(strServerAddress, intTcpPortToSendTo)
            Dim objNetworkStream As NetworkStream = objTcpClient.GetStream()
            Dim strData As String
            Dim objStreamReader As StreamReader
            Dim objStreamWriter As New StreamWriter(objNetworkStream)


            If booLock = True Then
                objStreamWriter.WriteLine("###BLOCKSCREEN###")
            End If

            If booUnlock = True Then
                objStreamWriter.WriteLine("###STARTPC###")
            End If

            If booWarn = True Then
                objStreamWriter.WriteLine("###WARNING1###")
            End If

            If booLogoff = True Then
                objStreamWriter.WriteLine("###LOGOFF###")
            End If

            If booRestart = True Then
                objStreamWriter.WriteLine("###REBOOT###")
            End If

            If booShutdown = True Then
                objStreamWriter.WriteLine("###SHUTDOWN###")
            End If


            If booBlock = True Then
                objStreamWriter.WriteLine("###BLOCKPROGRAM###")
            End If

            If booUnblock = True Then
                objStreamWriter.WriteLine("###UNBLOCKPROGRAM###")
            End If

            If booUpdate = True Then
                objStreamWriter.WriteLine("###UPDATECLIENT###")
            End If

            If booPopIn = True Then
                objStreamWriter.WriteLine("###POPIN###")
            End If

            ' Without the flush, the buffered command could stay in the writer while ReadLine
            ' waits for a reply, and neither side would move.
            objStreamWriter.Flush() 'send our request to the server

            ' The reader shares the same NetworkStream as the writer. ReadLine returns at the
            ' first line end the client sends, or Nothing if the client closes first.
            objStreamReader = New StreamReader(objNetworkStream) 'wait for a reply from the server
            strData = objStreamReader.ReadLine

            ' Each acknowledgement has the form "###OK" plus the command name. A reply that
            ' matches none of them, including Nothing, falls through to the generic "Executed"
            ' message.
            If strData = "###OKBLOCKSCREEN###" Then
                MsgBox("Screen Locked!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKSTARTPC###" Then
                MsgBox("Screen Unlocked!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKBLOCKPROGRAM###" Then
                MsgBox("Program Blocker Running!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKUNBLOCKPROGRAM###" Then
                MsgBox("Program Blocker Terminated!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKUPDATECLIENT###" Then
                MsgBox("PC client is being updated!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKPOPIN###" Then
                MsgBox("Pop message sent!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKWARNING1###" Then
                MsgBox("Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKWARNING2###" Then
                MsgBox("Warning Sent!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKSHUTDOWN###" Then
                MsgBox("PC Shut Down!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKREBOOT###" Then
                MsgBox("PC Restart!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKLOGOFF###" Then
                MsgBox("PC Logoff!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###OKRAMPA###" Then
                MsgBox("RAMPA!", MsgBoxStyle.Information, "Executed")
            ElseIf strData = "###NOBLOCKER###" Then
                MsgBox("Error to run blocker program!", MsgBoxStyle.Information, "Failed!")
            Else
                MsgBox("Executed on client PC!", MsgBoxStyle.Information, "Executed")
            End If
            objStreamReader.Close()
            objStreamWriter.Close()
            objNetworkStream.Close()
        Catch myexception As Exception
            MsgBox(myexception.Message)
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, toggles the session of a double-clicked PC: an occupied PC is stopped
    ''' and a vacant one is started. UpdateStop and UpdateStart key their updates on lblPCNo, so
    ''' this relies on lv_Click having already copied the row into the labels. Each Occupied or
    ''' Vacant branch exits the loop whether it acts or is cancelled, so at most one PC changes per
    ''' double-click. A row with any other status is shown in a message box, and the loop moves on
    ''' to the next selected row.
    ''' </summary>
    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        Dim i As Integer
        Dim strStatus As Object
        Dim intMsg As Integer

        For i = 0 To lv.SelectedItems.Count - 1
            ' Index 2 is the Status column.
            strStatus = lv.SelectedItems.Item(i).SubItems(2).Text

            If strStatus = "Occupied" Then
                intMsg = MsgBox("Sure to Stop PC?", MsgBoxStyle.OkCancel)
                If intMsg <> MsgBoxResult.Ok Then
                    Exit For
                End If

                ' The labels and buttons change before UpdateStop runs. LoadDuration then re-reads
                ' the table and shows the zeroed row.
                lblStatus.Text = "Vacant"
                btnStart.Enabled = True
                btnStop.Enabled = False
                UpdateStop()
                LoadDuration()
                txtPaid.Enabled = False
                txtNote.Enabled = False
                ' LoadDuration has rebuilt the list, so the rest of the selection is gone.
                Exit For
            ElseIf strStatus = "Vacant" Then
                intMsg = MsgBox("Sure to Start PC?", MsgBoxStyle.OkCancel)
                If intMsg <> MsgBoxResult.Ok Then
                    Exit For
                End If

                ' StartPC runs first because it clears paid, note and the schedule box, and
                ' UpdateStart then writes those cleared values as the new session's starting
                ' state.
                StartPC()
                UpdateStart()
                LoadDuration()
                txtPaid.Enabled = True
                txtNote.Enabled = True
                chkToStop.Enabled = True
                Exit For
            Else
                MsgBox(strStatus)
            End If
        Next
    End Sub

    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Copies the first selected row into the detail labels and boxes, reading subitems in the
    ''' column order LoadDuration builds. When a click leaves nothing selected, Item(0) throws and
    ''' the empty Catch keeps the previous PC's details, which later buttons still act on.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        Try

            lblPCNo.Text = lv.SelectedItems.Item(0).SubItems(0).Text
            lblIPNo.Text = lv.SelectedItems.Item(0).SubItems(1).Text
            lblStatus.Text = lv.SelectedItems.Item(0).SubItems(2).Text
            lblCharge.Text = lv.SelectedItems.Item(0).SubItems(5).Text
            txtPaid.Text = lv.SelectedItems.Item(0).SubItems(6).Text
            txtNote.Text = lv.SelectedItems.Item(0).SubItems(7).Text


            ' Any status other than "Vacant" is treated as occupied, so stop, save and the paid
            ' and note boxes become usable. chkToStop is left as it was in that branch.
            If lv.SelectedItems.Item(0).SubItems(2).Text = "Vacant" Then
                lblStatus.ForeColor = Color.GreenYellow
                btnStart.Enabled = True
                btnStop.Enabled = False
                btnSave.Enabled = False
                txtPaid.Enabled = False
                txtNote.Enabled = False
                chkToStop.Enabled = False
            Else
                lblStatus.ForeColor = Color.Red
                btnStart.Enabled = False
                btnStop.Enabled = True
                btnSave.Enabled = True
                txtPaid.Enabled = True
                txtNote.Enabled = True
            End If

        Catch myexception As Exception
        End Try
    End Sub

    Private Sub ChangeView(ByVal intView As System.Windows.Forms.View)
        lv.View = intView
        ChangeView(View.LargeIcon)
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click

        If Trim(lblPCNo.Text) = "" Then
            MsgBox("Select PC No to start.")
            lv.Focus()
        Else
            ' Same start order as in lv_DoubleClick: StartPC before UpdateStart.
            StartPC()
            UpdateStart()
            LoadDuration()
            txtPaid.Enabled = True
            txtNote.Enabled = True
            chkToStop.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the edit fields for a new session and switches the buttons to the occupied state. Its
    ''' LoadDuration call runs before the database is updated, so the list still shows the old row
    ''' until the caller's own LoadDuration.
    ''' </summary>
    Public Sub StartPC()

        txtPaid.Text = "0.0"
        txtNote.Text = ""
        ' Unchecked becomes Prepaid "0" when UpdateStart writes the state's integer value.
        chkToStop.CheckState = CheckState.Unchecked


        btnStart.Enabled = False
        btnStop.Enabled = True
        btnSave.Enabled = True
        LoadDuration()
        lblStatus.Text = "Occupied"
        lblStatus.ForeColor = Color.Red
    End Sub

    Private Sub createID()

    End Sub

    ''' <summary>
    ''' OleDb matches parameters by position, not by name, so the AddWithValue calls must follow the
    ''' order of the question marks. The same holds for every command in this form.
    ''' </summary>
    Private Sub InsertInfo()
        Try
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Insert Into TPCUse (TID,PCNo,Paid,UserName) Values ('' , ?, ?, ?)"
            DBCommand.Parameters.AddWithValue("@PCNo", lblPCNo.Text)
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
            OpenDBConn()
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch myexception As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        ' Disposal and closing sit after the Try, so they run whether the insert succeeded or the
        ' error was shown.
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Marks the PC in lblPCNo as occupied and stamps its start time. StartTime is stored as
    ''' "HH:mm" because LoadDuration subtracts it from the current time in the same format. EndTime
    ''' and Duration are blanked and Charge is set to "0" for the new session.
    ''' </summary>
    Private Sub UpdateStart()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Update TPC Set StartTime = ?, Status = 'Occupied', EndTime = '', Duration = '', Charge = '0', Paid = ?, " & _
            "Prepaid = ?, PCNote = ?, DateYear = ? Where PCNo = ?"
            DBCommand.Parameters.AddWithValue("@StartTime", Format(Now, "HH:mm"))
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            ' CheckState converts to 0, 1 or 2 and is stored as text, so an unchecked box gives
            ' "0" and a checked one gives "1".
            DBCommand.Parameters.AddWithValue("@Prepaid", CStr(CInt(chkToStop.CheckState)))
            DBCommand.Parameters.AddWithValue("@PCNote", txtNote.Text)
            DBCommand.Parameters.AddWithValue("@DateYear", CStr(Now.Year))
            DBCommand.Parameters.AddWithValue("@PCNo", lblPCNo.Text)

            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch myexception As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Saves only paid, note and the schedule flag. Status and StartTime are left alone, so the
    ''' running duration carries on.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Update TPC Set Paid = ?, PCNote = ?, Prepaid = ? Where PCNo = ?"
            DBCommand.Parameters.AddWithValue("@Paid", txtPaid.Text)
            DBCommand.Parameters.AddWithValue("@PCNote", txtNote.Text)
            DBCommand.Parameters.AddWithValue("@Prepaid", CStr(CInt(chkToStop.CheckState)))
            DBCommand.Parameters.AddWithValue("@PCNo", lblPCNo.Text)


            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch myexception As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Ends the session for the PC in lblPCNo. Setting Status to 'Vacant' makes LoadDuration skip
    ''' the minute count for this PC and show a zero charge.
    ''' </summary>
    Private Sub UpdateStop()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand
            DBCommand.CommandText = "Update TPC Set Status = 'Vacant', StartTime = '00:00', Duration = '0', Charge = '0', Paid = '0', PCNote = '' Where PCNo = ?"
            DBCommand.Parameters.AddWithValue("@PCNo", lblPCNo.Text)
            DBCommand.Connection = DBConn
            DBCommand.ExecuteNonQuery()
        Catch myexception As Exception
            MsgBox("Error No:" & Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub tmStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Checks lblIPNo rather than lblPCNo; lv_Click fills both from the same row.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select PC No to end.")
            Exit Sub
        End If

        Dim Result As Integer
        Result = MsgBox("Sure to stop " & lblPCNo.Text & "?", MsgBoxStyle.YesNo)

        ' MsgBox returns a MsgBoxResult, and vbYes is the matching Yes value.
        If Result = vbYes Then
            lblStatus.Text = "Vacant"
            btnStart.Enabled = True
            btnStop.Enabled = False
            UpdateStop()
            LoadDuration()
            txtPaid.Enabled = False
            txtNote.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each tick re-queries the table and rebuilds the whole list, so durations, charges and the
    ''' overdue box stay current without user action. Of the detail fields, only lblCharge is
    ''' changed, by CalOverdue.
    ''' </summary>
    Private Sub tmPC1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmPC1.Tick
        LoadDuration()

    End Sub

    ''' <summary>
    ''' Rebuilds the ListView from TPC with one item per row, computing minutes used and a charge
    ''' only for occupied PCs. It replaces the shared DBSet, DBAdapter and DBCommand objects and
    ''' opens and closes the connection itself. It ends with CalOverdue, which reads the rebuilt
    ''' items. Every refresh, save, start and stop passes through here.
    ''' </summary>
    Sub LoadDuration()
        Dim dr As DataRow
        Dim strNow As Object

        ' Current time without seconds, in the same format UpdateStart stores as StartTime.
        strNow = Format(Now, "HH:mm")

        OpenDBSetRate()

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()

        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPC", DBConn)
        DBAdapter.Fill(DBSet)

        lv.LargeImageList = ImageList1
        ' Clearing the items drops the selection, but the detail labels keep the last clicked PC.
        lv.Items.Clear()
        Dim strTotalMins As Object
        If Not (DBSet Is Nothing) Then
            ' The subitems are added in the column order PC No, IP, Status, Start, Duration,
            ' Charges, Paid, Note. lv_Click and btnTransfer_Click read them by index, and
            ' CalOverdue reads 5 and 6, so the order must not change.
            For Each dr In DBSet.Tables(0).Rows


                oItem = New ListViewItem
                oItem.Text = dr("PCNo")
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dr("IPAdd") & ""
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dr("Status") & ""
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dr("StartTime") & ""
                oItem.SubItems.Add(osItem)
                ' At this point index 0 is the PC number, 1 the IP and 2 the Status.
                If oItem.SubItems(2).Text = "Occupied" Then
                    osItem = New ListViewItem.ListViewSubItem
                    ' Both times are "HH:mm" strings without seconds, so the minute count steps
                    ' only when the clock minute changes. A start of 09:15 and a now of 10:45
                    ' gives "90 min"; a start of 23:30 and a now of 00:10, past midnight, "40 min".
                    ' No digit grouping, so Val below reads "1500 min" whole.
                    osItem.Text = FormatNumber((DateDiff(DateInterval.Minute, dr("StartTime") & "", strNow) + 1440) Mod 1440, 0, , , TriState.False) & " min"

                    strTotalMins = osItem.Text
                    oItem.ForeColor = Color.Red
                    oItem.SubItems.Add(osItem)
                Else

                    osItem = New ListViewItem.ListViewSubItem
                    ' The new subitem has no text yet, so strTotalMins is empty and Val gives 0. A
                    ' vacant PC therefore shows a zero charge and a blank duration.
                    strTotalMins = osItem.Text
                    osItem.Text = ""
                    oItem.SubItems.Add(osItem)
                End If

                osItem = New ListViewItem.ListViewSubItem
                ' Dividing minutes by 60 gives hours, so xRate works as an hourly rate: 90 min at
                ' a rate of 20 gives 30, shown in the current culture's currency format. Val stops
                ' at the space, so "90 min" reads as 90.
                osItem.Text = FormatCurrency(Val(strTotalMins) * xRate / 60)
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                ' Paid is formatted the same way as the charge, so CalOverdue can parse both
                ' columns alike.
                osItem.Text = FormatCurrency(dr("Paid") & "")
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dr("PCNote") & ""
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)
            Next
        End If
        dr = Nothing
        DBSet.Dispose()

        DBAdapter.Dispose()

        CloseDBConn()
        ' Must run after the rebuild, because it reads columns 5 and 6 of the new items.
        CalOverdue()
    End Sub

    ''' <summary>
    ''' Rebuilds LBox with the number of every PC whose charge exceeds its paid amount, and
    ''' refreshes lblCharge for the PC shown in the detail panel. Both columns were written by
    ''' FormatCurrency, so they are parsed back with currency styles in the current culture, which
    ''' the Nothing provider selects.
    ''' </summary>
    Private Sub CalOverdue()
        Dim oItem As ListViewItem

        LBox.Items.Clear()
        For Each oItem In lv.Items
            Dim decCharge As Decimal = 0
            Dim decPaid As Decimal = 0
            Dim booOverdue As Boolean
            ' In a culture that uses "$", a charge of "$30.00" and a paid amount of "$20.00" parse
            ' to 30 and 20, so the PC is listed. Equal amounts are not listed.
            If Decimal.TryParse(oItem.SubItems(5).Text, Globalization.NumberStyles.Currency, Nothing, decCharge) AndAlso _
               Decimal.TryParse(oItem.SubItems(6).Text, Globalization.NumberStyles.Currency, Nothing, decPaid) Then
                booOverdue = decCharge > decPaid
            Else
                ' If either text fails to parse, the two strings are compared as text instead.
                booOverdue = oItem.SubItems(5).Text > oItem.SubItems(6).Text
            End If
            If booOverdue Then
                LBox.Items.Add(oItem.SubItems.Item(0).Text)
            End If

            ' Keeps lblCharge in step with each refresh for the PC in the detail panel.
            If oItem.SubItems.Item(0).Text = lblPCNo.Text Then
                lblCharge.Text = oItem.SubItems.Item(5).Text
            End If
        Next
    End Sub

    Private Sub PrepaidDue()

    End Sub

    ''' <summary>
    ''' Writes paid, note and schedule flag for the PC in lblPCNo, then refreshes the list.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' UpdateInfo keys on lblPCNo, so a save is refused until a row has been selected.
        If Trim(lblPCNo.Text) = "" Then
            MsgBox("Select PC No to save information.")
            Exit Sub
        End If
        ReplaceString()
        UpdateInfo()
        ' Reloads so the list and the overdue box reflect the new paid amount.
        LoadDuration()
        MsgBox("Information has been saved.")
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadDuration()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Reformats the typed amount as currency, for example "25" becomes "$25.00" in a dollar
    ''' culture. Text that cannot convert makes FormatCurrency throw; the box is then reset to "0"
    ''' and focus is returned.
    ''' </summary>
    Private Sub txtPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.LostFocus
        Try
            txtPaid.Text = FormatCurrency(txtPaid.Text)
        Catch myexception As Exception
            MsgBox("Enter number only")
            txtPaid.Text = "0"
            txtPaid.Focus()
        End Try
    End Sub

    Private Sub txtPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaid.TextChanged
    End Sub

    Private Sub chkToStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkToStop.CheckedChanged

    End Sub

    ''' <summary>
    ''' Starting state: nothing can be started, stopped or saved until lv_Click picks a PC and
    ''' enables the matching controls.
    ''' </summary>
    Private Sub StatusNeutral()
        txtPaid.Enabled = False
        txtNote.Enabled = False
        chkToStop.Enabled = False
        btnStop.Enabled = False
        btnStart.Enabled = False
        btnSave.Enabled = False
        lblCharge.Text = ""
    End Sub

    ''' <summary>
    ''' Sets booLock as the only active flag, then sends on a worker thread so the form stays
    ''' responsive while SendMessage waits for the reply. Thread.Start returns at once, so the wait
    ''' cursor is restored almost immediately rather than when the reply arrives. Results appear as
    ''' message boxes from SendMessage.
    ''' </summary>
    Private Sub btnLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLock.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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

            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()

            Cursor = Cursors.Default

        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booUnlock as the active flag.
    ''' </summary>
    Private Sub btnUnlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnlock.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Shown modally, so this form waits until the dialog closes.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmIPMgmt.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booWarn as the active flag.
    ''' </summary>
    Private Sub btnWarn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarn.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booLogoff as the active flag.
    ''' </summary>
    Private Sub btnLogoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogoff.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booRestart as the active flag.
    ''' </summary>
    Private Sub btnRestart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestart.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booShutdown as the active flag.
    ''' </summary>
    Private Sub btnShutdown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShutdown.Click
        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected PC's duration and charge from the list, and the paid amount and note
    ''' from the text boxes, to frmTransfer, then shows that form modally.
    ''' </summary>
    Private Sub btnTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTransfer.Click

        ' The six-second refresh rebuilds the list and drops its selection, which the lines below read.
        If Trim(lblIPNo.Text) = "" Or lv.SelectedItems.Count = 0 Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

        frmTransfer.lblPC.Text = lv.SelectedItems.Item(0).SubItems(0).Text
        frmTransfer.lblDuration.Text = lv.SelectedItems.Item(0).SubItems(4).Text
        frmTransfer.lblCharge.Text = lv.SelectedItems.Item(0).SubItems(5).Text
        frmTransfer.lblPaid.Text = txtPaid.Text
        frmTransfer.lblNote.Text = txtNote.Text
        frmTransfer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Doubles each single quote, so "it's" becomes "it''s". The result is stored only in strNote.
    ''' </summary>
    Private Sub ReplaceString()
        strNote = Replace(txtNote.Text, "'", "''")
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booBlock as the active flag.
    ''' </summary>
    Private Sub btnBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlock.Click

        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnLock_Click, with booUnblock as the active flag.
    ''' </summary>
    Private Sub btnUnblock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnblock.Click
        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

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
            trSendMessage = New Thread(AddressOf Me.SendMessage)
            trSendMessage.Start()
            Cursor = Cursors.Default
        Catch myexception As Exception
            MsgBox(Err.Number)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Trim(lblIPNo.Text) = "" Then
            MsgBox("Select the PC No to execute.")
            Exit Sub
        End If

        ' The flags are set before the confirmation. Answering No sends nothing but leaves
        ' booUpdate True until the next command button resets it.
        booUpdate = True
        booUnlock = False
        booLock = False
        booWarn = False
        booLogoff = False
        booRestart = False
        booShutdown = False
        booBlock = False
        booUnblock = False

        Dim response As Integer
        response = MsgBox("Sure to update client? It may take a while.", MsgBoxStyle.YesNo)

        If response = vbYes Then
            Try
                Cursor = Cursors.WaitCursor
                trSendMessage = New Thread(AddressOf Me.SendMessage)
                trSendMessage.Start()
                Cursor = Cursors.Default
            Catch myexception As Exception
                MsgBox(Err.Number)
            End Try

        End If

    End Sub
End Class
