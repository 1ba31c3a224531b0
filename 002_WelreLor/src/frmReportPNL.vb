' Shows a profit-and-loss summary: summed collection amounts, summed bill amounts and their
' difference, either for the year in dtpSortTo or across all records. Each button runs two sum
' queries that put raw numbers into lblColl and lblBill. CalcIncome then subtracts them, and
' ConvertCurr formats all three labels as currency. Each query opens and closes the connection
' through OpenDBConn and CloseDBConn, and reuses the shared DBCommand and DBRead objects.
Imports System.Data.OleDb
Public Class frmReportPNL

    Private Sub frmReportPNL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        CalcColl()
        CalcBill()
        ' This must run before ConvertCurr, because Val needs the plain numbers: 1500 and 400 give
        ' 1100, but currency text that starts with a symbol would read as 0.
        CalcIncome()
        ConvertCurr()
    End Sub

    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        ' This follows the same order as btnView, but the sums cover every row whatever its year.
        CalcCollAll()
        CalcBillAll()
        CalcIncome()
        ConvertCurr()

    End Sub

    Private Sub CalcColl()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection Where ColYear = ?", DBConn)
        ' The filter compares ColYear with the date picker's displayed text exactly as it appears.
        DBCommand.Parameters.AddWithValue("?", dtpSortTo.Text)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read
                ' SUM over no matching rows gives a database null, which cannot convert to text,
                ' so the Catch sets the label to 0.
                lblColl.Text = DBRead.Item(0)
            End While
        Catch ex As Exception
            lblColl.Text = "0"
        End Try
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub CalcCollAll()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (ColAmt) From TCollection", DBConn)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read
                lblColl.Text = DBRead.Item(0)
            End While
        Catch ex As Exception
            lblColl.Text = "0"
        End Try
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub CalcBill()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (BillAmt) From TBill Where BillYear = ?", DBConn)
        DBCommand.Parameters.AddWithValue("?", dtpSortTo.Text)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read
                lblBill.Text = DBRead.Item(0)
            End While
        Catch ex As Exception
            lblBill.Text = "0"
        End Try
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub CalcBillAll()
        OpenDBConn()
        DBCommand = New OleDbCommand("Select Sum (BillAmt) From TBill", DBConn)
        DBRead = DBCommand.ExecuteReader
        Try
            While DBRead.Read
                lblBill.Text = DBRead.Item(0)
            End While
        Catch ex As Exception
            lblBill.Text = "0"
        End Try
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub CalcIncome()
        ' Val reads each label up to its first non-numeric character, so empty text counts as 0.
        lblIncome.Text = Val(lblColl.Text) - Val(lblBill.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ConvertCurr()
        lblColl.Text = FormatCurrency(lblColl.Text)
        lblBill.Text = FormatCurrency(lblBill.Text)
        lblIncome.Text = FormatCurrency(lblIncome.Text)
    End Sub
End Class
