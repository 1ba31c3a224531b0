Imports System.Data.OleDb

Public Class frmUserPwd
    'CHANGE PASSWORD of the user in txtUserName (filled by the caller)

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '-- VERIFY EXISTING PASSWORD IS CORRECT
        If Not CheckUserPwd(txtUserName.Text, txtPwdOld.Text) Then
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

        OpenDBConn()
        DBCommand = New OleDbCommand("Update TUser Set Pwd = ? Where UserName = ?", DBConn)
        DBCommand.Parameters.AddWithValue("@Pwd", txtPwdNew.Text)
        DBCommand.Parameters.AddWithValue("@UserName", txtUserName.Text)
        DBCommand.ExecuteNonQuery()
        CloseDBConn()
        MsgBox("Password successfully changed.")
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
