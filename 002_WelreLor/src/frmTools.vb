''' <summary>
''' Dialog that lets the user pick one tool with radio buttons and, on OK, opens the matching form
''' modally through its default instance. The password option pre-fills the current user name before
''' opening. The reset option runs ResetData only for one hard-coded user name, and only after two
''' Yes answers.
''' </summary>
Public Class frmTools

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If radIP.Checked Then
            frmIPMgmt.ShowDialog()
        ElseIf radRate.Checked Then
            frmRate.ShowDialog()
        ElseIf radReport.Checked Then
            frmReportList.ShowDialog()
        ElseIf radPwd.Checked Then
            ' Copies the logged-in name from the main window's status text, so the password form
            ' opens for the current user.
            frmUserPwd.txtUserName.Text = MDIMain.ToolUser.Text
            frmUserPwd.ShowDialog()
        ElseIf radLock.Checked Then
            ' The picker closes first, so it does not stay open under the lock dialog.
            Me.Close()
            frmLock.ShowDialog()
        ElseIf radReset.Checked Then
            'check for user - only jallera user can access this
            If MDIMain.ToolUser.Text <> "jallera" Then
                MsgBox("Only jallera user can reset data.")
                Exit Sub
            End If

            Dim iRes As Integer = MsgBox("This will reset all previous transaction data." & vbNewLine & "Sure to reset?", MsgBoxStyle.YesNo)

            If iRes = MsgBoxResult.No Then
                MsgBox("Reset has been aborted.")
            ElseIf iRes = MsgBoxResult.Yes Then
                Dim iConfirm As Integer = MsgBox("Data cannot be recovered after reset!" & vbNewLine & "Confirm to reset?", MsgBoxStyle.YesNo)
                ' A No here ends quietly, without the abort message the first prompt gives.
                If iConfirm = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    ResetData()
                    Me.Cursor = Cursors.Default
                    MsgBox("Data has been reset.", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
