Imports System.Data.OleDb

Public Class frmRate

    Private Sub frmRate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenDBSetRate()
        txtRate.Text = CStr(xRate)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not IsNumeric(txtRate.Text) Then
            MsgBox("Enter number only")
            txtRate.Focus()
            Exit Sub
        End If

        OpenDBConn()
        DBCommand = New OleDbCommand("Update TRate Set Rate = ? Where TID = '1'", DBConn)
        DBCommand.Parameters.AddWithValue("@Rate", txtRate.Text)
        DBCommand.ExecuteNonQuery()
        DBCommand.Dispose()
        CloseDBConn()

        OpenDBSetRate()
        MsgBox("Rate has been saved.")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
