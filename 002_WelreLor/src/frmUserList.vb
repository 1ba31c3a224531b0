Imports System.Data.OleDb

Public Class frmUserList
    'USER MANAGEMENT: the users of TUser

    Private Sub frmUserList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub

    Private Sub LoadList()
        OpenDBConn()
        DBCommand = New OleDbCommand("SELECT * from TUser", DBConn)
        DBRead = DBCommand.ExecuteReader
        lst.Items.Clear()
        While DBRead.Read()
            lst.Items.Add(DBRead(1))
        End While
        CloseDBConn()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Trim(txtUserName.Text) = "" Then
            MsgBox("Enter the user name.")
            txtUserName.Focus()
            Exit Sub
        End If

        OpenDBConn()
        DBCommand = New OleDbCommand("Insert Into TUser(UserName, Pwd, Admin) Values (?, ?, ?)", DBConn)
        DBCommand.Parameters.AddWithValue("@UserName", txtUserName.Text)
        DBCommand.Parameters.AddWithValue("@Pwd", txtPwd.Text)
        DBCommand.Parameters.AddWithValue("@Admin", chkAdmin.Checked)
        DBCommand.ExecuteNonQuery()
        CloseDBConn()
        txtUserName.Clear()
        txtPwd.Clear()
        chkAdmin.Checked = False
        LoadList()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If lst.SelectedIndex = -1 Then
            MsgBox("Select info to delete.")
            Exit Sub
        End If
        If MsgBox("Sure to delete " & lst.SelectedItem & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            OpenDBConn()
            DBCommand = New OleDbCommand("Delete * From TUser Where UserName = ?", DBConn)
            DBCommand.Parameters.AddWithValue("@UserName", CStr(lst.SelectedItem))
            DBCommand.ExecuteNonQuery()
            CloseDBConn()
            LoadList()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
