' Keeps a list of program names read from the TBlock table and, on every Timer1 tick, ends running
' processes whose name matches an entry. Each tick reloads the list first, so changes to the table
' are picked up on the next tick without a restart. The minimise buttons hide the form and show
' frmPwd.nti, and NotifyIcon1_Click reverses that on frmPwd. Helper methods write or delete a
' "Blocker" value under a Run registry key, pointing at Blocker.exe in the startup folder.
Imports Microsoft.Win32

Public Class frmMain
    ''' <summary>
    ''' Folder the executable started from; the autostart helpers append "\Blocker.exe", so the
    ''' registry value is right only if the executable keeps that file name in that folder.
    ''' </summary>
    Private Path As String = Application.StartupPath
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled but for Windows shutting down, so the form cannot be shut by the user;
        ' only the End statements in btnExit_Click and btnUpdate_Click stop the program.
        If e.CloseReason <> CloseReason.WindowsShutDown Then e.Cancel = True
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCurVersion.Text = My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' Rebuilds lst from TBlock. If ExecuteReader throws, lst keeps its previous items because
    ''' Clear has not run yet; if a Read fails midway, lst holds only the rows read so far.
    ''' </summary>
    Public Sub LoadList()
        Try
            OpenDBConn()

            DBCommand = New OleDb.OleDbCommand("SELECT * from TBlock", DBConn)
            DBRead = DBCommand.ExecuteReader()
            lst.Items.Clear()
            While DBRead.Read
                ' Index 1 is the row's second column. GetProcessesByName matches names without
                ' extension, so an entry such as notepad matches and notepad.exe does not.
                lst.Items.Add(DBRead(1))
            End While

        Catch ex As Exception
            CloseDBConn()
            ' Timer1 waits while the box is open, so a list that cannot be read shows one box at a time.
            Dim blocking As Boolean = Timer1.Enabled
            Timer1.Enabled = False
            ' Inside a Catch, Err carries the caught exception, so Err.Description is that
            ' exception's message.
            MsgBox("Error to load list: " & Err.Description, MsgBoxStyle.Exclamation)
            Timer1.Enabled = blocking
            Exit Sub
        End Try
        CloseDBConn()
    End Sub

    Private Sub btnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManage.Click
        frmManage.ShowDialog()
    End Sub

    Private Sub UpdateAuto()
        Try


        Catch ex As Exception
            MsgBox(Err.Number.ToString & ":" & Err.Description)
        End Try
    End Sub

    Private Sub btnMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMin.Click

        ' Only hides the window; Timer1 keeps ticking while hidden.
        frmPwd.nti.Visible = True

        Me.Hide()
    End Sub
    Private Sub CreateAutoStart()
        Try
            ' OpenSubKey returns Nothing if the key is absent, and writing under LocalMachine
            ' normally needs administrator rights; both failures end in the Catch below.
            Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' Windows runs the values of the Run key itself, not those of a subkey.
            key.SetValue("Blocker", Path & "\Blocker.exe")
        Catch ex As Exception
            MsgBox("Error Auto Start " & Err.Number & ":" & Err.Description)
            Exit Sub
        End Try
    End Sub
    Private Sub CreateAutoStart2()
        Try
            ' Same value under CurrentUser, which needs no elevation and applies only to the
            ' signed-in user.
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            key.SetValue("Blocker", Path & "\Blocker.exe")
        Catch ex As Exception
            MsgBox("Error Auto Start " & Err.Number & ":" & Err.Description)
            Exit Sub
        End Try
    End Sub

    Private Sub RemoveAutoStart()
        Try
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

            ' With False, DeleteValue does not throw when the value is absent, so removing it
            ' twice is harmless.
            regKey.DeleteValue("Blocker", False)
            regKey.Close()
        Catch ex As Exception
            MsgBox(Err.Number & ":" & Err.Description)
            Exit Sub
        End Try
    End Sub


    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmPwd.WindowState = FormWindowState.Normal
        frmPwd.nti.Visible = False

    End Sub


    ''' <summary>
    ''' Only Timer1_Tick uses this field, as the current list entry.
    ''' </summary>
    Private getnametouseforblocking As String

    ''' <summary>
    ''' Exit For leaves the instance loop after the first successful kill. With three running
    ''' instances of one listed name, one instance ends per tick, and all three are gone after three
    ''' ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call LoadList()
        Try

            For i = 0 To lst.Items.Count - 1
                getnametouseforblocking = lst.Items(i).ToString

                For Each p As Process In Process.GetProcessesByName(getnametouseforblocking)
                    Try
                        ' Kill throws Win32Exception when access is denied; the Catch below skips
                        ' that instance and tries the next.
                        p.Kill()

                        ' The message shows on a thread of its own, so that Timer1 goes on blocking while it is open.
                        Dim message As String = "You do not have the permission to run this application. Consult the admin. " & "(" & getnametouseforblocking & ")"
                        Call New Threading.Thread(Sub() MsgBox(message, MsgBoxStyle.Information)).Start()

                        Exit For
                    Catch ex As System.ComponentModel.Win32Exception
                        Continue For
                    Catch ex As InvalidOperationException
                        ' The instance ended before it was killed; the next instance is tried.
                        Continue For
                    End Try
                Next
            Next

        Catch ex As System.InvalidOperationException
            ' Only InvalidOperationException is caught here; other exceptions from the loop leave
            ' the handler.
            MsgBox("Error Block: " & Err.Description)

            Exit Sub
        End Try
    End Sub


    Private Sub lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst.SelectedIndexChanged

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim exitvalue As Integer
        ' End stops the process without closing the form, so the cancel in FormClosing does not
        ' hold it back.
        exitvalue = MsgBox("Blocker will stop monitoring if you exit. Sure to exit?", MsgBoxStyle.OkCancel)
        If exitvalue = MsgBoxResult.Ok Then
            End
        End If

    End Sub
    Private Sub chkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim exitvalue As Integer
        exitvalue = MsgBox("Sytaza Blocker will cease monitoring for upgrade process. Sure to exit and proceed with upgrade?", MsgBoxStyle.OkCancel)
        If exitvalue = MsgBoxResult.Ok Then
            Try
                ' The updater is located through AppPath, not Path. End runs only if Process.Start
                ' did not throw; otherwise monitoring continues.
                Process.Start(AppPath & "\Update.exe")

                End
            Catch ex As Exception
                MsgBox("Failed to run upgrade program.")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    Private Sub link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles link.LinkClicked
        Try
            ' Opens the web address with the system's default handler; any failure is ignored.
            Process.Start("http://www.cytanix.com")

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("http://www.cytanix.com")

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub btnMin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMin2.Click

        ' Same as btnMin_Click.
        frmPwd.nti.Visible = True

        Me.Hide()
    End Sub
End Class
