Imports System.Data.OleDb

Public Class frmPwdChange
    ''' <summary>
    ''' Three checks run in order: the old password must match a TGen row, the new password and its
    ''' confirmation must be equal, and only then is the row updated.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'VERIFY EXISTING PASSWORD
        OpenDBSetPwdOld()

        '-- VERIFY EXISTING PASSWORD IS CORRECT. FAIL
        If DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Denied!!! Existing password not correct.")
            txtPwdOld.Focus()
            Exit Sub
        End If

        '-- VERIFY NEW PASSWORD IS CONFIRMED
        If txtPwdNew.Text <> txtPwdConfirm.Text Then
            MsgBox("Denied!!! New password and confirmation do not match.")
            txtPwdConfirm.Focus()
            Exit Sub
        End If

        '-- VERIFY EXISTING PASSWORD MATCH
        UpdateInfo()
        MsgBox("Password successfully changed.")
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The result stays in the shared DBSet, and btnOK_Click reads its first table's row count
    ''' after this returns.
    ''' </summary>
    Private Sub OpenDBSetPwdOld()
        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter
        DBSet.Clear()
        OpenDBConn()

        'query old pwd from table gen
        DBAdapter.SelectCommand = New OleDbCommand("Select Pwd from TGen where Pwd = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@Pwd", txtPwdOld.Text)
        DBAdapter.Fill(DBSet)

        DBRow = Nothing
        DBAdapter.Dispose()
        DBSet.Dispose()
        DBConn.Close()
    End Sub

    Private Sub UpdateInfo()
        DBCommand = New OleDbCommand
        OpenDBConn()

        ' Only the TGen row with TID '1' receives the new password; TID is compared as text.
        DBCommand.CommandText = "Update TGen Set Pwd = ? Where TID = '1'"
        DBCommand.Parameters.AddWithValue("@Pwd", txtPwdNew.Text)
        DBCommand.Connection = DBConn
        DBCommand.ExecuteNonQuery()
        CloseDBConn()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' frmPwd hid itself before opening this dialog, so its tray icon is shown again to give
        ' the user a way back.
        frmPwd.nti.Visible = True
        Me.Close()
    End Sub

    Private Sub frmPwdChange_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also runs on a successful change, because btnOK_Click calls Me.Close, so the icon
        ' returns on every exit path.
        frmPwd.nti.Visible = True
    End Sub

    Private Sub frmPwdChange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
