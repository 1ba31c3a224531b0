Imports System.Data.OleDb

Public Class frmLock
    'LOCK WHILE AWAY: stays over the program until the signed-in user's password is typed
    Private booUnlocked As Boolean

    Private Sub frmLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        booUnlocked = False
        Me.Bounds = Screen.PrimaryScreen.Bounds
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        DBSet = New DataSet
        DBAdapter = New OleDbDataAdapter
        OpenDBConn()
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TUser Where UserName = ? AND Pwd = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UserName", MDIMain.ToolUser.Text)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@Pwd", txtPwd.Text)
        DBAdapter.Fill(DBSet)
        CloseDBConn()
        txtPwd.Clear()
        If DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Access denied!!!", MsgBoxStyle.Critical)
            txtPwd.Focus()
            Exit Sub
        End If
        booUnlocked = True
        Me.Close()
    End Sub

    Private Sub frmLock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = Not booUnlocked
    End Sub
End Class
