' Shows rows of the TPCUse table in the list view lv, together with charge and paid totals. The
' rows can be shown whole, or filtered by the date picked in dtpTo, the day text in cboDay, or the
' user chosen in cboUser. Each filter pairs a Fill method that rebuilds the list with two ShowSum
' methods that write totals into lblCharge and lblPaid, and the button handlers call these in
' sequence. All methods share connection, adapter, data set, command and reader variables that
' this class uses but doesn't declare. So each method opens the connection, builds its query and
' closes it before the next method starts.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmReportPC

    ''' <summary>
    ''' Loads the user choices into cboUser first, then shows the unfiltered list and both
    ''' whole-table totals.
    ''' </summary>
    Private Sub frmReportPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
        FillList()
        ShowSumChargeAll()
        ShowSumPaidAll()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds lv from every TPCUse row, one item per row. The item text is UseDate, followed by
    ''' six subitems in this column order: UseDay, PCNo, Charge, Paid, PCNote, UserName. The other
    ''' three Fill methods copy this layout, so a column change must be made in all four.
    ''' </summary>
    Public Sub FillList()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        Dim Row As DataRow
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse", DBConn)
        ' Fill puts the result in the data set's first table, which the loop reads by index 0.
        DBAdapter.Fill(DBSet)
        ' Clearing only after Fill returns means a query that throws leaves the previous rows on
        ' screen.
        lv.Items.Clear()
        If DBSet Is Nothing = False Then
            ' Each row yields one list item, and an empty result leaves lv empty.
            For Each Row In DBSet.Tables(0).Rows
                oItem = New ListViewItem
                oItem.Text = Row.Item("UseDate")
                osItem = New ListViewItem.ListViewSubItem
                ' Appending an empty string turns a DBNull field into empty text rather than
                ' failing the assignment; UseDate above has no such guard.
                osItem.Text = Row.Item("UseDay") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNo") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                ' Charge and Paid go through Amount first, and FormatCurrency then renders them
                ' using the system's regional currency settings.
                osItem.Text = FormatCurrency(Amount(Row.Item("Charge")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(Row.Item("Paid")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNote") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("UserName") & ""
                oItem.SubItems.Add(osItem)
                lv.Items.Add(oItem)
            Next
        End If
        Row = Nothing
        ' The shared data set and adapter are disposed here, and every caller in this class
        ' assigns new instances to them before using them again.
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Same list build as FillList, limited to rows whose UserName equals the text currently in
    ''' cboUser.
    ''' </summary>
    Public Sub FillListByUser()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        Dim Row As DataRow
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse Where UserName = ?", DBConn)
        ' OleDb binds ? placeholders by position, so the parameter name is only a label; the order
        ' of AddWithValue calls must match the order of the ? marks.
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UserName", cboUser.Text)
        DBAdapter.Fill(DBSet)
        lv.Items.Clear()
        If DBSet Is Nothing = False Then
            For Each Row In DBSet.Tables(0).Rows
                oItem = New ListViewItem
                oItem.Text = Row.Item("UseDate")
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("UseDay") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNo") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(Row.Item("Charge")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(Row.Item("Paid")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNote") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("UserName") & ""
                oItem.SubItems.Add(osItem)
                lv.Items.Add(oItem)
            Next
        End If
        Row = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Same list build, limited to the single calendar day taken from dtpTo.
    ''' </summary>
    Public Sub FillListByDate()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        Dim Row As DataRow
        OpenDBConn()
        Try
            ' DateValue drops the time part of the stored UseDate, and dtpTo.Value.Date drops the
            ' picker's time. So a record saved at any time of day matches the picked day.
            DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse Where DateValue(UseDate) = ?", DBConn)
            DBAdapter.SelectCommand.Parameters.AddWithValue("@UseDate", dtpTo.Value.Date)
            DBAdapter.Fill(DBSet)
            lv.Items.Clear()
            If DBSet Is Nothing = False Then
                For Each Row In DBSet.Tables(0).Rows
                    oItem = New ListViewItem
                    oItem.Text = Row.Item("UseDate")
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = Row.Item("UseDay") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = Row.Item("PCNo") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = FormatCurrency(Amount(Row.Item("Charge")))
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = FormatCurrency(Amount(Row.Item("Paid")))
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = Row.Item("PCNote") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = Row.Item("UserName") & ""
                    oItem.SubItems.Add(osItem)
                    lv.Items.Add(oItem)
                Next
            End If
        Catch ex As Exception
        End Try
        ' Errors in the query or the loop are caught above, so lv may be left empty or partly
        ' filled while this cleanup still runs.
        Row = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Same list build, limited to rows whose UseDay equals the text in cboDay, compared as text.
    ''' </summary>
    Public Sub FillListByDay()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        Dim Row As DataRow
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse Where UseDay = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UseDay", cboDay.Text)
        DBAdapter.Fill(DBSet)
        lv.Items.Clear()
        If DBSet Is Nothing = False Then
            For Each Row In DBSet.Tables(0).Rows
                oItem = New ListViewItem
                oItem.Text = Row.Item("UseDate")
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("UseDay") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNo") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(Row.Item("Charge")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(Row.Item("Paid")))
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("PCNote") & ""
                oItem.SubItems.Add(osItem)
                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = Row.Item("UserName") & ""
                oItem.SubItems.Add(osItem)
                lv.Items.Add(oItem)
            Next
        End If
        Row = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Fills the list for the picked date, then runs the same date query again only to count the
    ''' matches. When nothing matches, it shows a message and sets both labels to 0 before the sums
    ''' run. The sum over no rows is a database null, so FormatCurrency throws inside the caught
    ''' block and the labels keep that 0 instead of an older total.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        FillListByDate()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse where DateValue(UseDate) = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UseDate", dtpTo.Value.Date)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        If DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("No record found.")
            lblCharge.Text = "0"
            lblPaid.Text = "0"
        End If
        ' Each sum writes only its own label, so the paid and charge calls can run in either
        ' order.
        ShowSumPaid()
        ShowSumCharge()
    End Sub

    ''' <summary>
    ''' Restores the unfiltered list and the whole-table totals, the same as on load.
    ''' </summary>
    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        FillList()
        ShowSumChargeAll()
        ShowSumPaidAll()
    End Sub
    ''' <summary>
    ''' Writes the total of every Charge value to lblCharge. The aggregate returns a single row, so
    ''' the loop body runs once. On an empty table the sum is null, the format call throws into the
    ''' empty Catch, and the label keeps its earlier text.
    ''' </summary>
    Private Sub ShowSumChargeAll()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (Charge) From TPCUse", DBConn)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception
        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Charge total filtered with the same DateValue match as FillListByDate, so the label agrees
    ''' with the listed rows.
    ''' </summary>
    Private Sub ShowSumCharge()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Charge) From TPCUse Where DateValue(UseDate) = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UseDate", dtpTo.Value.Date)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try

        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Charge total for rows whose UseDay matches cboDay; pairs with FillListByDay.
    ''' </summary>
    Private Sub ShowSumChargeDay()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Charge) From TPCUse Where UseDay = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UseDay", cboDay.Text)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try

        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Charge total for the user named in cboUser; pairs with FillListByUser.
    ''' </summary>
    Private Sub ShowSumChargeUser()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Charge) From TPCUse Where UserName = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UserName", cboUser.Text)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Total of every Paid value into lblPaid, with the same single-row read and null handling as
    ''' ShowSumChargeAll.
    ''' </summary>
    Private Sub ShowSumPaidAll()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (Paid) From TPCUse", DBConn)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read()
                lblPaid.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Paid total for the date in dtpTo, using the same filter as ShowSumCharge.
    ''' </summary>
    Private Sub ShowSumPaid()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Paid) From TPCUse Where DateValue(UseDate) = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UseDate", dtpTo.Value.Date)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblPaid.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Paid total for rows whose UseDay matches cboDay.
    ''' </summary>
    Private Sub ShowSumPaidDay()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Paid) From TPCUse Where UseDay = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UseDay", cboDay.Text)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblPaid.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Paid total for the user named in cboUser.
    ''' </summary>
    Private Sub ShowSumPaidUser()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (Paid) From TPCUse Where UserName = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UserName", cboUser.Text)
            DBRead = DBCommand.ExecuteReader
            While DBRead.Read()
                lblPaid.Text = FormatCurrency(DBRead.Item(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Day filter: the list is built first, then a repeat query counts the matches, then the totals
    ''' run. The 0 written for no matches survives because both sums then fail on a null and leave
    ''' the labels alone.
    ''' </summary>
    Private Sub btnViewDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDay.Click
        FillListByDay()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse where UseDay = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UseDay", cboDay.Text)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        If DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("No record found.")
            lblCharge.Text = "0"
            lblPaid.Text = "0"
        End If
        ShowSumChargeDay()
        ShowSumPaidDay()
    End Sub
    ''' <summary>
    ''' Fills cboUser with the UserName of every TUser row, in reader order. The raw field values
    ''' are added as items, and a name stored twice appears twice.
    ''' </summary>
    Private Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TUser", DBConn)
        DBRead = DBCommand.ExecuteReader

        cboUser.Items.Clear()

        Do While DBRead.Read
            cboUser.Items.Add(DBRead.Item("UserName"))
        Loop
        DBRead.Close()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' User filter, where the totals run before the match count. With no matches, the sums leave
    ''' the labels unchanged and the check below then writes 0 into both labels.
    ''' </summary>
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        FillListByUser()
        ShowSumChargeUser()
        ShowSumPaidUser()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TPCUse where UserName = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UserName", cboUser.Text)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        If DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("No record found.")
            lblCharge.Text = "0"
            lblPaid.Text = "0"
        End If
    End Sub
End Class
