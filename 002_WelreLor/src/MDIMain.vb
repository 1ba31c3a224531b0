' Main MDI window whose toolbar and menu handlers mostly open other forms as modal dialogs, so
' each one blocks the main window until closed. On load it shows the date and then the login
' dialog. The status labels ToolUser and ToolPackage drive the decisions here: the user name gates
' data reset and the report list, and the package text picks which PC list form opens. Exit and
' reset both use confirmation prompts, and the report check queries TUser through the shared
' DBSet, DBAdapter and DBConn objects.
Imports System.Data.OleDb

Public Class MDIMain

    Private Sub PCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCList.Click
        ' A package label of exactly "Limited" opens the single-list form; any other text,
        ' including empty, opens the multi-list form.
        If ToolPackage.Text = "Limited" Then
            My.Forms.frmPCListMC.ShowDialog()
        Else
            My.Forms.frmPCListMulti.ShowDialog()
        End If

    End Sub

    Private Sub Collection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Collection.Click
        My.Forms.frmCollection.ShowDialog()
    End Sub

    Private Sub ToolIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolIP.Click
        My.Forms.frmIPMgmt.ShowDialog()
    End Sub

    Private Sub ToolRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolRate.Click
        My.Forms.frmRate.ShowDialog()
    End Sub

    Private Sub ToolReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolHelp.Click
        My.Forms.frmAbout.ShowDialog()
    End Sub

    Private Sub DisplayDate()
        ' The timer is switched on, but the date label is written only here, once per load.
        ' Date.Today has a midnight time part, so CStr renders just the date in the current
        ' culture's format.
        tmMain.Enabled = True
        tmMain.Start()
        ToolDate.Text = CStr(Date.Today)
    End Sub


    ''' <summary>
    ''' End stops the whole process at once, so other open forms are torn down without running their
    ''' own closing handlers.
    ''' </summary>
    Private Sub MDIMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub MDIMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only Yes lets the close go ahead and reach FormClosed; No cancels it and the main window
        ' stays open.
        If MessageBox.Show("Are you sure to exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub


    Private Sub MDIMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DisplayDate()
        ' Load runs before the main window is first shown, so the modal login appears first and
        ' the window waits until it closes.
        My.Forms.frmLogIn.ShowDialog()
    End Sub


    Private Sub ToolExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolExit.Click
        Dim response As Integer
        response = MsgBox("Sure to exit?", MsgBoxStyle.OkCancel)
        ' Cancel leaves the app running. End skips FormClosing, so no second prompt appears.
        If response = MsgBoxResult.Ok Then
            End
        End If
    End Sub


    Private Sub ToolPwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolPwd.Click
        ' The dialog is prefilled with the user shown in the status strip, so the password change
        ' applies to the current user by default.
        My.Forms.frmUserPwd.txtUserName.Text = ToolUser.Text
        My.Forms.frmUserPwd.ShowDialog()
    End Sub

    Private Sub ToolReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolReset.Click
        Dim response As Integer
        ' Reset is allowed only when the status label holds this one user name, and it needs two
        ' Yes answers before ResetData runs.
        If ToolUser.Text = "jallera" Then
            response = MsgBox("This will reset all previous transaction data." + vbNewLine + "Sure to reset?", MsgBoxStyle.YesNo)
            If response = vbNo Then
                MsgBox("Reset has been aborted.")
                Exit Sub
            End If
            If response = vbYes Then
                Dim result As Integer = MsgBox("Data cannot be recovered after reset!" + vbNewLine + "Confirm to reset?", MsgBoxStyle.YesNo)
                If result = vbYes Then
                    ' The wait cursor stays up through ResetData and the success message, and is
                    ' restored after the message is dismissed.
                    Me.Cursor = Cursors.WaitCursor
                    Call ResetData()
                    MsgBox("Data has been reset.", MsgBoxStyle.Information)
                    Me.Cursor = Cursors.Default
                Else
                    MsgBox("Reset has been aborted.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Only jallera user can reset data.")
            Exit Sub
        End If
    End Sub


    Private Sub ToolLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolLock.Click
        My.Forms.frmLock.ShowDialog()
    End Sub

    Private Sub Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bill.Click
        My.Forms.frmBill.ShowDialog()
    End Sub


    Private Sub ToolRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolRep.Click
        DBSet = New DataSet()
        DBAdapter = New OleDbDataAdapter
        DBCommand = New OleDbCommand
        OpenDBConn()
        ' OleDb binds ? placeholders by position, not by name, so the single parameter below fills
        ' UserName. "Admin = Yes" is an Access-style Boolean comparison.
        DBAdapter.SelectCommand = New OleDbCommand("Select * from TUser Where UserName=? AND Admin = Yes", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("?", ToolUser.Text)
        DBAdapter.Fill(DBSet)
        ' Any matching admin row, for example one, opens the report list; zero rows shows the
        ' refusal.
        If DBSet.Tables(0).Rows.Count > 0 Then
            My.Forms.frmReportList.ShowDialog()
        ElseIf DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("You are not authorised.")
        End If
    End Sub

    Private Sub ToolAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolAsset.Click
        My.Forms.frmAsset.ShowDialog()
    End Sub


    Private Sub tmMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmMain.Tick

    End Sub

    Private Sub ToolLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolLogoff.Click
        ' The login dialog is shown again over the still-open main window; nothing here clears the
        ' current user labels first.
        My.Forms.frmLogIn.ShowDialog()
    End Sub

    Private Sub ToolUserMgmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolUserMgmt.Click
        My.Forms.frmUserList.ShowDialog()
    End Sub
End Class
