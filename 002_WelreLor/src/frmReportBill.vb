' Shows bill records from the TBill table in a list view with a currency total in lblCharge: all
' bills, the bills of the day picked in dtpTo, or the bills of the item chosen in cboItem. Each
' view pairs a Fill routine with a ShowSum routine. The Fill routine reads rows through an OleDb
' data adapter into list items of date, item, formatted amount and note. The ShowSum routine runs
' a matching Sum query and writes the result to the label. Every routine opens and closes the
' shared connection through OpenDBConn and CloseDBConn and reuses the shared DBSet, DBAdapter,
' DBCommand and DBRead fields. On load the form lists all bills with their total and fills cboItem
' from TBillItem.
Imports System.Data.OleDb

Public Class frmReportBill

#Region "Listing Module"
    ''' <summary>
    ''' Lists every TBill row as date, item, amount and note, in that order, so the sub-item order
    ''' must match the list view's column order.
    ''' </summary>
    Sub FillList()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TBill", DBConn)
        DBAdapter.Fill(DBSet)

        ' Clearing first means that repeated calls replace the shown rows instead of appending to
        ' them.
        lv.Items.Clear()

        Dim dbRow As DataRow
        If DBSet IsNot Nothing Then
            For Each dbRow In DBSet.Tables(0).Rows

                oItem = New ListViewItem
                oItem.Text = dbRow("BillDate")

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dbRow("BillItem")
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                ' A null amount shows as 0.
                osItem.Text = FormatCurrency(Amount(dbRow("BillAmt")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                ' Concatenating an empty string turns a database null note into empty text, so the
                ' assignment does not fail on a missing note.
                osItem.Text = dbRow("BillNote") & ""
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)
            Next
        End If

        dbRow = Nothing
        ' Each routine releases the set and adapter and closes the connection, so the next routine
        ' can recreate the shared fields and reopen the connection.
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub
    Sub FillListByDate()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        ' DateValue drops the time part of BillDate. A bill stamped at 14:30 on the picked day
        ' still equals the picker's date, which .Date sets to midnight.
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TBill Where DateValue(BillDate)  = ?", DBConn)
        ' OleDb binds ? markers by position, so the parameter name is only a label; added
        ' parameters must follow the order of the markers.
        DBAdapter.SelectCommand.Parameters.AddWithValue("@BillDate", dtpTo.Value.Date)
        DBAdapter.Fill(DBSet)

        lv.Items.Clear()

        Dim dbRow As DataRow
        If DBSet IsNot Nothing Then
            For Each dbRow In DBSet.Tables(0).Rows

                oItem = New ListViewItem
                oItem.Text = dbRow("BillDate")

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dbRow("BillItem")
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dbRow("BillAmt")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dbRow("BillNote") & ""
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)
            Next
        End If

        dbRow = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub
    Sub FillListByItem()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        ' This is an exact match, so only bills whose BillItem equals the combo text character for
        ' character are listed.
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TBill Where BillItem = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@BillItem", cboItem.Text)
        DBAdapter.Fill(DBSet)

        lv.Items.Clear()

        Dim dbRow As DataRow
        If DBSet IsNot Nothing Then
            For Each dbRow In DBSet.Tables(0).Rows

                oItem = New ListViewItem
                oItem.Text = dbRow("BillDate")

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dbRow("BillItem")
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = FormatCurrency(Amount(dbRow("BillAmt")))
                oItem.SubItems.Add(osItem)

                osItem = New ListViewItem.ListViewSubItem
                osItem.Text = dbRow("BillNote") & ""
                oItem.SubItems.Add(osItem)

                lv.Items.Add(oItem)
            Next
        End If

        dbRow = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

#End Region

#Region "BUTTONS"
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        FillListByDate()


        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TBill where DateValue(BillDate) = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@BillDate", dtpTo.Value.Date)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        ' With matching rows, the day's total comes from ShowSumCol; with none, the user is told
        ' and the label is reset to 0.
        If DBSet.Tables(0).Rows.Count > 0 Then
            ShowSumCol()
        Else
            MsgBox("No record found.", vbOKOnly)
            lblCharge.Text = "0"
        End If
    End Sub
    Private Sub ShowSumColAll()
        ''''' DO NOT REMOVE THE CODES BELOW (THIS IS CORRECT)

        OpenDBConn()
        ' An aggregate with no Group By returns one row, so the loop runs once and the label holds
        ' the sum of every bill.
        DBCommand = New OleDbCommand("Select Sum (BillAmt) From TBill", DBConn)
        DBRead = DBCommand.ExecuteReader

        Try
            While DBRead.Read

                lblCharge.Text = FormatCurrency(DBRead.Item(0))

            End While
        Catch ex As Exception

        End Try

        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    Private Sub ShowSumCol()
        ''''' DO NOT REMOVE THE CODES BELOW (THIS IS CORRECT)

        OpenDBConn()
        ' Uses the same date filter and parameter as FillListByDate, so the total covers exactly
        ' the listed rows.
        DBCommand = New OleDbCommand("Select Sum (BillAmt) From TBill Where DateValue(BillDate)  = ?", DBConn)
        DBCommand.Parameters.AddWithValue("@BillDate", dtpTo.Value.Date)
        DBRead = DBCommand.ExecuteReader


        While DBRead.Read

            lblCharge.Text = FormatCurrency(DBRead.Item(0))

        End While

        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    Private Sub ShowSumColItem()
        ''''' DO NOT REMOVE THE CODES BELOW (THIS IS CORRECT)
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (BillAmt) From TBill Where BillItem = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@BillItem", cboItem.Text)
            DBRead = DBCommand.ExecuteReader
            ' Clearing the label first keeps an earlier view's total from staying on screen when a
            ' later step of the query throws.
            lblCharge.Text = ""
            While DBRead.Read

                lblCharge.Text = FormatCurrency(DBRead.Item(0))

            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub
    ''' <summary>
    ''' Reloads all bills and the grand total, dropping any date or item filter.
    ''' </summary>
    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        FillList()
        ShowSumColAll()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Loading"
    Private Sub frmReportBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list and total are loaded first, then the combo items that the item filter relies
        ' on.
        FillList()
        ShowSumColAll()
        LoadList()

    End Sub

#End Region

    Private Sub btnByItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnByItem.Click
        ' Empty combo text would match no item, so the user is sent back to cboItem instead of the
        ' queries running.
        If cboItem.Text = "" Then
            MsgBox("There is no item selected.", vbOKOnly)
            cboItem.Focus()
        Else
            FillListByItem()
            ShowSumColItem()
        End If
    End Sub
    Private Sub LoadList()

        ''OPEN DB CONNECTION
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TBillItem", DBConn)
        DBRead = DBCommand.ExecuteReader

        '' Clear ComboBox
        cboItem.Items.Clear()

        '' Reload Items
        While DBRead.Read
            ' Takes the second column of each TBillItem row, so the combo offers the values that
            ' FillListByItem and ShowSumColItem compare with BillItem.
            cboItem.Items.Add(DBRead.Item(1))
        End While
        DBRead.Close()
        CloseDBConn()
    End Sub
End Class
