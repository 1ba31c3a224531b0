' Lists the income records of table TPC in the ListView lv and shows their grand total in
' lblCharge, either for all records or for the day picked in dtpSort. Every query goes through the
' shared modDBCon fields, which each method replaces, opens and closes itself. Because of this, no
' method leaves the connection open for the next one. Loading the form and btnViewAll pair
' FillList with ShowSumColAll. btnView pairs FillListByDate with a row count that decides between
' ShowSumCol and a zero total.
Imports System.Data.OleDb

Public Class frmReportIncome

    Private Sub frmReportIncome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillList()
        Call ShowSumColAll()
    End Sub

#Region "Sub Fill List"
    ''' <summary>
    ''' Clears lv first so repeated calls don't stack rows, then adds one item per row: the date
    ''' text, followed by sub-items in the fixed order Charge, Print, Photostat, FNB.
    ''' </summary>
    Sub FillList()

        modDBCon.DBSet = New DataSet()
        modDBCon.DBAdapter = New OleDb.OleDbDataAdapter
        modDBCon.DBCommand = New OleDb.OleDbCommand

        'OpenConnection
        modDBCon.OpenDBConn()
        modDBCon.DBAdapter.SelectCommand = New OleDbCommand("Select * from TPC", modDBCon.DBConn)
        modDBCon.DBAdapter.Fill(modDBCon.DBSet)

        lv.Items.Clear()

        Dim dr As DataRow
        If modDBCon.DBSet IsNot Nothing Then
            For Each dr In modDBCon.DBSet.Tables(0).Rows
                oItem = New ListViewItem
                oItem.Text = CStr(dr("ToDate"))

                osItem = New ListViewItem.ListViewSubItem
                ' Each column value passes through Amount before FormatCurrency renders it in the
                ' system currency format.
                osItem.Text = FormatCurrency(Amount(dr("Charge")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("Print")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("Photostat")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("FNB")))
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)

            Next dr

        End If

        dr = Nothing
        ' The rows already live as list item text, so the DataSet and adapter can be released
        ' here.
        modDBCon.DBSet.Dispose()
        modDBCon.DBAdapter.Dispose()

        modDBCon.CloseDBConn()
    End Sub
#End Region

#Region "Sub Fill List By Date"
    Sub FillListByDate()

        modDBCon.DBSet = New DataSet()
        modDBCon.DBAdapter = New OleDb.OleDbDataAdapter
        modDBCon.DBCommand = New OleDb.OleDbCommand

        'OpenConnection
        modDBCon.OpenDBConn()
        ' DateValue drops the time part of ToDate, so a row stamped 3:15 PM on the picked day
        ' still equals dtpSort.Value.Date, which is that day at midnight.
        modDBCon.DBAdapter.SelectCommand = New OleDbCommand("Select * from TPC Where DateValue(ToDate) = ?", modDBCon.DBConn)
        ' OleDb binds "?" placeholders by position, not by name, so the order of the
        ' Parameters.Add calls is what matters.
        modDBCon.DBAdapter.SelectCommand.Parameters.Add("@ToDate", OleDbType.Date).Value = dtpSort.Value.Date
        modDBCon.DBAdapter.Fill(modDBCon.DBSet)

        lv.Items.Clear()

        Dim dr As DataRow
        If modDBCon.DBSet IsNot Nothing Then
            For Each dr In modDBCon.DBSet.Tables(0).Rows
                oItem = New ListViewItem
                oItem.Text = CStr(dr("ToDate"))

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("Charge")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("Print")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("Photostat")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dr("FNB")))
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)

            Next dr

        End If

        dr = Nothing
        modDBCon.DBSet.Dispose()
        modDBCon.DBAdapter.Dispose()

        modDBCon.CloseDBConn()
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' The list is filled first; the query below repeats the same date filter only to count
        ' rows and pick how to set the total.
        Call FillListByDate()
        modDBCon.DBSet = New DataSet
        modDBCon.DBAdapter = New OleDb.OleDbDataAdapter
        modDBCon.DBSet.Clear()

        'Check Record
        'OpenConnection
        modDBCon.OpenDBConn()
        modDBCon.DBAdapter.SelectCommand = New OleDbCommand("Select * from TPC where DateValue(ToDate) = ?", modDBCon.DBConn)
        modDBCon.DBAdapter.SelectCommand.Parameters.Add("@ToDate", OleDbType.Date).Value = dtpSort.Value.Date
        modDBCon.DBAdapter.Fill(modDBCon.DBSet)
        modDBCon.CloseDBConn()

        If modDBCon.DBSet.Tables(0).Rows.Count > 0 Then  'Record Available
            Call ShowSumCol()
        Else  'No Record Found
            MsgBox("No record found.")
            lblCharge.Text = "0"
        End If

    End Sub

    Private Sub ShowSumCol()

        modDBCon.OpenDBConn()

        modDBCon.DBCommand = New OleDb.OleDbCommand
        ' Adds the four columns within each row, then sums across rows; a row with Charge 10,
        ' Print 5, Photostat 2 and FNB 3 adds 20 to the total.
        modDBCon.DBCommand = New OleDb.OleDbCommand("Select Sum(Charge + Print + Photostat + FNB) From TPC Where DateValue(ToDate) = ?", modDBCon.DBConn)
        modDBCon.DBCommand.Parameters.Add("@ToDate", OleDbType.Date).Value = dtpSort.Value.Date
        modDBCon.DBRead = modDBCon.DBCommand.ExecuteReader()
        ' An aggregate with no GROUP BY returns a single row, so this loop body runs once.
        While modDBCon.DBRead.Read()
            lblCharge.Text = FormatCurrency(modDBCon.DBRead.Item(0))
        End While

        modDBCon.DBRead.Close()
        modDBCon.DBCommand.Dispose()
        modDBCon.CloseDBConn()

    End Sub
    Private Sub ShowSumColAll()

        modDBCon.OpenDBConn()
        modDBCon.DBCommand = New OleDb.OleDbCommand


        modDBCon.DBCommand = New OleDb.OleDbCommand("Select Sum(Charge + Print + Photostat + FNB) From TPC", modDBCon.DBConn)

        modDBCon.DBRead = modDBCon.DBCommand.ExecuteReader()
        While modDBCon.DBRead.Read()
            ' Sum over an empty table returns NULL; then lblCharge keeps whatever text it already
            ' had.
            If Not IsDBNull(modDBCon.DBRead.Item(0)) Then
                lblCharge.Text = FormatCurrency(modDBCon.DBRead.Item(0))
            End If
        End While

        modDBCon.DBRead.Close()
        modDBCon.DBCommand.Dispose()
        modDBCon.CloseDBConn()

    End Sub

    ''' <summary>
    ''' Same sequence as form load, restoring the unfiltered list and grand total after a date view.
    ''' </summary>
    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        Call FillList()
        Call ShowSumColAll()
    End Sub
End Class
