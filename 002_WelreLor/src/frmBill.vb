Imports System.Data.OleDb

Public Class frmBill
    'BILLING/EXPENSE: kept in TBill; its item list in TBillItem

    Private Sub frmBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub

    Public Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TBillItem", DBConn)
        DBRead = DBCommand.ExecuteReader
        cboBillItem.Items.Clear()
        While DBRead.Read()
            cboBillItem.Items.Add(DBRead(1))
        End While
        CloseDBConn()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboBillItem.Text = "" Then
            MsgBox("Enter the Bill/Expense Item.")
            cboBillItem.Focus()
            Exit Sub
        End If
        If txtAmt.Text = "" Then
            MsgBox("Enter the Amount.")
            txtAmt.Focus()
            Exit Sub
        End If

        If MsgBox("Sure to update to reports?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            lblID.Text = Guid.NewGuid.ToString("N")
            If Not cboBillItem.Items.Contains(cboBillItem.Text) Then InsertItem()
            InsertInfo()
            LoadList()
            txtAmt.Text = "0"
            txtNote.Clear()
        End If
    End Sub

    Private Sub InsertItem()
        DBCommand = New OleDbCommand
        DBCommand.CommandText = "Insert Into TBillItem(BillItem) Values (?)"
        DBCommand.Parameters.AddWithValue("@BillItem", cboBillItem.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub InsertInfo()
        DBCommand = New OleDbCommand
        DBCommand.CommandText = "Insert Into TBill(TID, BillItem, BillDate, BillDay, BillMth, BillYear, BillAmt, BillNote) Values (?, ?, ?, ?, ?, ?, ?, ?)"
        DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
        DBCommand.Parameters.AddWithValue("@BillItem", cboBillItem.Text)
        DBCommand.Parameters.AddWithValue("@BillDate", dtpBillDate.Text)
        DBCommand.Parameters.AddWithValue("@BillDay", Format$(dtpBillDate.Value, "dddd"))
        DBCommand.Parameters.AddWithValue("@BillMth", Format$(dtpBillDate.Value, "MMMM"))
        DBCommand.Parameters.AddWithValue("@BillYear", CStr(dtpBillDate.Value.Year))
        DBCommand.Parameters.AddWithValue("@BillAmt", txtAmt.Text)
        DBCommand.Parameters.AddWithValue("@BillNote", txtNote.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub txtAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.LostFocus
        Try
            txtAmt.Text = FormatCurrency(txtAmt.Text, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            If txtAmt.Text <> "" Then
                MsgBox("Enter number only")
                txtAmt.Text = "0"
                txtAmt.Focus()
            End If
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
