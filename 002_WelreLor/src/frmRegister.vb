Public Class frmRegister
    'REGISTRATION: the serial number is checked by the licence component SL

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SL.Register(txtSerial.Text) Then
            MsgBox("Software registered.")
            Me.Close()
        Else
            MsgBox("Invalid serial number.", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
