Public Class frmStart
    'LOCK SCREEN: stays while booBlock is set; once STARTPC clears it, the screen closes itself

    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Bounds = Screen.PrimaryScreen.Bounds
    End Sub

    Private Sub tmUnlock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmUnlock.Tick
        If Not booBlock Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close from another thread (Application.Exit in startPC) is left to tmUnlock on this form's own thread.
        e.Cancel = booBlock OrElse Me.InvokeRequired
    End Sub
End Class
