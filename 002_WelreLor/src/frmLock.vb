Public Class frmLock
    'LOCK WHILE AWAY: stays over the program until the signed-in user's password is typed

    Private Sub frmLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Bounds = Screen.PrimaryScreen.Bounds
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        If CheckUserPwd(MDIMain.ToolUser.Text, txtPwd.Text) Then
            RemoveHandler Me.FormClosing, AddressOf frmLock_FormClosing
            Me.Close()
            Me.Dispose()
        Else
            txtPwd.Clear()
            MsgBox("Access denied!!!", MsgBoxStyle.Critical)
            txtPwd.Focus()
        End If
    End Sub

    Private Sub frmLock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub
End Class
