' A form that lists the records of the TCollection table in the ListView lv and shows their ColAmt
' total in lblCharge. On load, and through View All, it shows every record and the grand total.
' The date, day and year buttons each first refill the list through the matching FillListBy
' method. They then run the same filter again into a fresh DataSet and count its rows, and either
' call the matching ShowSum method or show "No record found." and set the label to "0". Every
' method reuses the shared DBSet, DBAdapter, DBCommand, DBRead and DBConn objects, so each call
' replaces what the one before it left there.
Imports System.Data.OleDb

Public Class frmReportColl

    Private Sub frmReportColl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list and the total each open and close their own connection, so the two calls run
        ' one after the other and do not share a reader.
        Call FillList()
        Call ShowSumColAll()
    End Sub

    ''' <summary>
    ''' Adds one ListView row per record: ColItem is the item text, then ColDate, ColDay and the
    ''' formatted amount follow as subitems in that order, which must match the column order of lv.
    ''' </summary>
    Sub FillList()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection", DBConn)
        ' Fill puts the query result in DBSet.Tables(0), which the loop below reads.
        DBAdapter.Fill(DBSet)

        Dim dr As DataRow
        ' A DBNull ColItem cannot convert to String. The exception ends the loop in the empty
        ' Catch, so only the rows added before it stay listed.
        Try
            lv.Items.Clear()
            If DBSet Is Nothing = False Then
                For Each dr In DBSet.Tables(0).Rows
                    oItem = New ListViewItem
                    oItem.Text = dr.Item("ColItem")
                    osItem = New ListViewItem.ListViewSubItem
                    ' Appending "" turns a DBNull date or day into an empty string, so those cells
                    ' show blank instead of throwing.
                    osItem.Text = dr.Item("ColDate") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDay") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    ' A DBNull or empty amount shows as 0, so the rows after it are listed too.
                    osItem.Text = FormatCurrency(Amount(dr.Item("ColAmt")))
                    oItem.SubItems.Add(osItem)
                    lv.Items.Add(oItem)
                Next
            End If
        Catch ex As Exception

        End Try

        ' This cleanup sits after the Try block, so it also runs when the loop ended in the Catch.
        dr = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    Sub FillListByDate()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        Dim dr As DataRow
        Try
            ' DateValue drops the time of ColDate and .Date drops the time of the picker, so any
            ' record on the picked calendar day matches. For example, 3:40 PM on the picked day
            ' still lists.
            DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection Where DateValue(ColDate) = '" & dtpTo.Value.Date & "'", DBConn)
            DBAdapter.Fill(DBSet)

            lv.Items.Clear()
            If DBSet Is Nothing = False Then
                For Each dr In DBSet.Tables(0).Rows
                    oItem = New ListViewItem
                    oItem.Text = dr.Item("ColItem")
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDate") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDay") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = FormatCurrency(Amount(dr.Item("ColAmt")))
                    oItem.SubItems.Add(osItem)
                    lv.Items.Add(oItem)
                Next
            End If
        Catch ex As Exception

        End Try

        dr = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    Sub FillListByDay()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        Dim dr As DataRow
        Try
            ' OLE DB binds ? placeholders by position. The name "@ColDay" is only a label, and the
            ' combo box text is the single value bound.
            DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection Where ColDay = ?", DBConn)
            DBAdapter.SelectCommand.Parameters.AddWithValue("@ColDay", cboDay.Text)
            DBAdapter.Fill(DBSet)

            lv.Items.Clear()
            If DBSet Is Nothing = False Then
                For Each dr In DBSet.Tables(0).Rows
                    oItem = New ListViewItem
                    oItem.Text = dr.Item("ColItem")
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDate") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDay") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = FormatCurrency(Amount(dr.Item("ColAmt")))
                    oItem.SubItems.Add(osItem)
                    lv.Items.Add(oItem)
                Next
            End If
        Catch ex As Exception

        End Try

        dr = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub


    Sub FillListByYear()
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand

        OpenDBConn()
        Dim dr As DataRow
        Try
            ' ColYear is compared as quoted text, so a record matches only when its stored value
            ' equals the text the year picker shows.
            DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection Where ColYear = '" & dtpYear.Text & "'", DBConn)
            DBAdapter.Fill(DBSet)

            lv.Items.Clear()
            If DBSet Is Nothing = False Then
                For Each dr In DBSet.Tables(0).Rows
                    oItem = New ListViewItem
                    oItem.Text = dr.Item("ColItem")
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDate") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = dr.Item("ColDay") & ""
                    oItem.SubItems.Add(osItem)
                    osItem = New ListViewItem.ListViewSubItem
                    osItem.Text = FormatCurrency(Amount(dr.Item("ColAmt")))
                    oItem.SubItems.Add(osItem)
                    lv.Items.Add(oItem)
                Next
            End If
        Catch ex As Exception

        End Try

        dr = Nothing
        DBSet.Dispose()
        DBAdapter.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' The order is: fill the list, then re-run the same date filter to count rows, then either
    ''' total them or report that nothing was found.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Call FillListByDate()

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection where DateValue(ColDate) =  '" & dtpTo.Value.Date & "'", DBConn)
        DBAdapter.Fill(DBSet)
        ' With zero matching rows the label is set to "0" here. Otherwise ShowSumCol overwrites it
        ' with the formatted total.
        If DBSet.Tables(0).Rows.Count > 0 Then
            Call ShowSumCol()
        Else
            MsgBox("No record found.")
            lblCharge.Text = "0"
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        Call FillList()
        Call ShowSumColAll()
    End Sub

    ''' <summary>
    ''' Sum returns a single row, so the loop sets the label once. If TCollection is empty, Sum
    ''' yields Null, FormatCurrency rejects DBNull, and the empty Catch leaves lblCharge showing its
    ''' old text.
    ''' </summary>
    Private Sub ShowSumColAll()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection", DBConn)
        DBRead = DBCommand.ExecuteReader()

        Try
            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead(0))
            End While
        Catch ex As Exception

        End Try

        ' The reader is closed before the connection, because an open reader keeps its connection
        ' busy.
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Uses the same date condition as FillListByDate, so the total covers exactly the rows now
    ''' listed.
    ''' </summary>
    Private Sub ShowSumCol()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection Where DateValue(ColDate) =  '" & dtpTo.Value.Date & "'", DBConn)
            DBRead = DBCommand.ExecuteReader()

            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead(0))
            End While
        Catch ex As Exception

        End Try
        ' This runs after the Try, so the reader and command are released even when the read
        ' failed in the Catch.
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Binds the combo box text to the ? placeholder in the same way as FillListByDay, so the total
    ''' matches the listed rows for that day.
    ''' </summary>
    Private Sub ShowSumDay()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection Where ColDay = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@ColDay", cboDay.Text)
            DBRead = DBCommand.ExecuteReader()

            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Uses the same quoted ColYear comparison as FillListByYear, so the list and the total agree
    ''' on which records count.
    ''' </summary>
    Private Sub ShowSumYear()
        Try
            OpenDBConn()
            DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection Where ColYear = '" & dtpYear.Text & "'", DBConn)
            DBRead = DBCommand.ExecuteReader()

            While DBRead.Read()
                lblCharge.Text = FormatCurrency(DBRead(0))
            End While
        Catch ex As Exception

        End Try
        DBRead.Close()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    ''' <summary>
    ''' Follows the same list, count, then total order as btnView_Click, but filters on the ColDay
    ''' value chosen in cboDay.
    ''' </summary>
    Private Sub btnDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDay.Click
        Call FillListByDay()

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection where ColDay = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@ColDay", cboDay.Text)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            Call ShowSumDay()
        Else
            MsgBox("No record found.")
            lblCharge.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Filters and totals by the year picker.
    ''' </summary>
    Private Sub btnByYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnByYear.Click
        ' The list is filled first. The second query below only decides between ShowSumYear and
        ' the "No record found." message.
        Call FillListByYear()

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TCollection where ColYear = '" & dtpYear.Text & "'", DBConn)
        DBAdapter.Fill(DBSet)
        If DBSet.Tables(0).Rows.Count > 0 Then
            Call ShowSumYear()
        Else
            MsgBox("No record found.")
            ' The plain "0" here is not run through FormatCurrency, so it displays differently
            ' from a computed total.
            lblCharge.Text = "0"
        End If
    End Sub
End Class
