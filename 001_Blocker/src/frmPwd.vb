''' <summary>
''' Gates the main window behind a password that is looked up in table TGen through the shared
''' connection, adapter and dataset from modDB. The form is never destroyed: closing is cancelled
''' except at Windows shutdown, so it is only hidden and shown again. The tray icon nti takes the
''' form's place, showing while the form is hidden and hiding once a click brings the form back. A
''' match either ends the whole process when the caption reads "To exit" or reveals frmMain, and the
''' link opens frmPwdChange modally.
''' </summary>
Public Class frmPwd
    'LOGIN TO APP

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter
        DBCommand = New OleDb.OleDbCommand()
        OpenDBConn()
        Try
            ' OleDb binds the ? placeholder by position, so the "@Pwd" name is only a label and
            ' the parameter order is what counts.
            DBAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from TGen Where Pwd=?", DBConn)
            DBAdapter.SelectCommand.Parameters.AddWithValue("@Pwd", txtPwd.Text)
            DBAdapter.Fill(DBSet)
            ' Any number of matching rows counts as success; only the count is checked, not which
            ' row matched.
            If DBSet.Tables(0).Rows.Count > 0 Then
                ' The caption picks the mode: with "To exit" a correct password ends the process
                ' at once.
                If Me.Text = "To exit" Then
                    End
                Else
                    txtPwd.Clear()
                    frmMain.WindowState = FormWindowState.Normal
                    frmMain.Show()
                    nti.Visible = False
                    Me.Hide()
                End If

            ElseIf DBSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Wrong password. Access denied!!!", MsgBoxStyle.Critical)
                txtPwd.Text = ""
                txtPwd.Focus()
                ' This branch leaves early, so it closes the connection itself instead of reaching
                ' the close after the Try block.
                CloseDBConn()
                Exit Sub
            End If
        Catch ex As Exception
            ' After an error, execution falls through to the cleanup below, so the connection is
            ' still closed.
            MsgBox("Error: " & Err.Description, MsgBoxStyle.Exclamation)
        End Try
        DBCommand.Dispose()
        CloseDBConn()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        nti.Visible = True
        Me.Hide()
    End Sub

    Private Sub linkPwd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkPwd.LinkClicked
        Me.Hide()
        frmPwdChange.ShowDialog()
    End Sub

    Private Sub frmPwd_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.WindowsShutDown Then e.Cancel = True
    End Sub

    Private Sub frmPwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.LoadList()
        nti.Visible = True
    End Sub

    Private Sub nti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nti.Click
        txtPwd.Focus()
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        nti.Visible = False
    End Sub

    Private Sub nti_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nti.MouseClick

    End Sub

    Private Sub nti_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nti.MouseDoubleClick
    End Sub
End Class
