Imports System.Data.OleDb

Public Class frmReportView
    'ONE VIEW FOR EVERY REPORT: its Text, set by the caller, names the report to show

    Private Sub frmReportView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub

        Dim strSQL As String
        Select Case Me.Text
            Case "Collection"
                strSQL = "Select ColDate, ColDay, ColItem, ColAmt from TCollection Order By DateValue(ColDate)"
            Case "Billing/Expense"
                strSQL = "Select BillDate, BillItem, BillAmt, BillNote from TBill Order By DateValue(BillDate)"
            Case "Asset"
                strSQL = "Select AstDate, AstCat, AstItem, AstAmt, AstNote from TAsset Order By AstCat, AstItem"
            Case "PC Usage By PC No"
                strSQL = "Select PCNo, UseDate, UseDay, TStart, TEnd, Duration, Charge, Paid, UserName, PCNote from TPCUse Order By PCNo, DateValue(UseDate)"
            Case "PC Usage By Day"
                strSQL = "Select UseDay, UseDate, PCNo, TStart, TEnd, Duration, Charge, Paid, UserName, PCNote from TPCUse Order By UseDay, DateValue(UseDate)"
            Case Else
                strSQL = "Select UseDate, UseDay, PCNo, TStart, TEnd, Duration, Charge, Paid, UserName, PCNote from TPCUse Order By DateValue(UseDate), TStart"
        End Select

        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand(strSQL, DBConn)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        dgv.DataSource = DBSet.Tables(0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
