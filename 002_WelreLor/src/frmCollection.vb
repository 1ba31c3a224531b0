' Records a collection amount for a chosen item and date in the TCollection table, and fills the
' item list from TCollectionItem. The item list is filled when the form loads and again after each
' confirmed save. The OK handler checks for an amount and asks for confirmation. It then makes an
' ID, inserts the row and reloads the list, in that order. Each database step opens and closes the
' shared DBConn itself.
Imports System.Data.OleDb

Public Class frmCollection

    Private strDay As String
    Private strMonth As String
    Private strYear As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim i As Integer

        ' Only empty text is caught here, because text that is not a number is already reset when
        ' the amount box loses focus.
        If txtAmt.Text = "" Then
            MsgBox("Enter the Amount.")
            txtAmt.Focus()
            Exit Sub
        End If

        i = MsgBox("Sure to update to reports?", MsgBoxStyle.YesNo)

        If i = MsgBoxResult.Yes Then
            createID()
            InsertInfo()
            LoadList()
            txtAmt.Text = "0"
        End If

    End Sub


    Public Sub LoadList()

        Call OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TCollectionItem", DBConn)
        DBRead = DBCommand.ExecuteReader
        cboCollItem.Items.Clear()
        While DBRead.Read()
            ' Index 1 takes the second column of each row as the item text shown in the list.
            cboCollItem.Items.Add(DBRead(1))
        End While
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub createID()
        ' A new GUID, so that records made in the same second still get IDs of their own.
        lblID.Text = Guid.NewGuid.ToString("N")
    End Sub

    Private Sub InsertInfo()

        ' These give the full weekday and month names, for example "Tuesday" and "March", which
        ' are stored beside the date.
        strDay = Format$(dtpColDate.Value, "dddd")
        strMonth = Format$(dtpColDate.Value, "MMMM")
        strYear = CStr(dtpColDate.Value.Year)

        DBCommand = New OleDbCommand
        ' OleDb binds "?" placeholders by position, so the parameters below must be added in
        ' column order, whatever names they carry.
        DBCommand.CommandText = "Insert Into TCollection(TID, ColItem,ColDate,ColDay,ColMth,ColYear,ColAmt) Values (?, ?, ?, ?, ?, ?, ?)"
        DBCommand.Parameters.AddWithValue("@TID", lblID.Text)
        DBCommand.Parameters.AddWithValue("@ColItem", cboCollItem.Text)
        DBCommand.Parameters.AddWithValue("@ColDate", dtpColDate.Text)
        DBCommand.Parameters.AddWithValue("@ColDay", strDay)
        DBCommand.Parameters.AddWithValue("@ColMth", strMonth)
        DBCommand.Parameters.AddWithValue("@ColYear", strYear)
        ' The amount is stored as the formatted currency text produced when the box lost focus.
        DBCommand.Parameters.AddWithValue("@ColAmt", txtAmt.Text)
        OpenDBConn()
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()

    End Sub

    Private Sub txtAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.LostFocus
        Try
            ' FormatCurrency throws on text that is not a number. Empty text is left as it is so
            ' that OK can ask for an amount.
            txtAmt.Text = FormatCurrency(txtAmt.Text, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            If txtAmt.Text <> "" Then
                MsgBox("Enter number only")
                txtAmt.Text = "0"
                txtAmt.Focus()
            End If
        End Try
    End Sub

    Private Sub txtAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.TextChanged

    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        My.Forms.frmReportView.Text = "Collection"
        My.Forms.frmReportView.ShowDialog()
    End Sub

    Private Sub dtpColDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpColDate.ValueChanged

    End Sub

    Private Sub frmCollection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        My.Forms.frmCollectionItem.ShowDialog()
    End Sub
End Class
