Imports Blocker
Imports BlockerForms = Blocker.My.MyProject

''' <summary>Blocker's jobs, through its own forms, each on a fresh copy of its database.</summary>
Public Class BlockerTests
    Implements IDisposable

    Private ReadOnly db As String = FreshDatabase("001_Blocker/src/SytazaBlocker.sql", "SytazaBlocker.mdb")

    Public Sub New()
        modDB.DBPath = Path.GetDirectoryName(db) & "\SytazaBlocker.mdb;"
    End Sub

    ''' <summary>The main window is made hidden; disposing it stops its blocking timer.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub() BlockerForms.Forms.frmMain = Nothing)
    End Sub

    <Fact>
    Public Sub BlocksEveryListedProcessEverySecondAndNamesIt()
        ' A program of its own name, so that no other process on the machine is on the list.
        Dim target As String = Path.Combine(Path.GetDirectoryName(db), "blocktarget")
        File.Copy("/bin/sleep", target)
        Dim other As Process = Process.Start("sleep", "60")
        Query(db, "INSERT INTO TBlock (ProgName) VALUES ('blocktarget')")
        Dim first As Process = Process.Start(target, "60")
        ' The program is started again once the first is killed, while the first message is held open.
        Dim second As Process = Nothing
        Dim again As New Threading.Thread(Sub()
                                              first.WaitForExit()
                                              second = Process.Start(target, "60")
                                          End Sub)
        again.Start()
        Dim until As Date = Date.Now.AddSeconds(6)
        Dim killedWhileOpen As Boolean
        Dim messages = Run(Sub()
                               Hold = Function() Date.Now < until
                               BlockerForms.Forms.frmPwd.Show()
                               Pump(5000, Function() second IsNot Nothing AndAlso second.HasExited)
                               killedWhileOpen = second IsNot Nothing AndAlso second.HasExited AndAlso Date.Now < until
                               Pump(8000, Function() Shown.Count = 2)
                           End Sub)
        Assert.True(killedWhileOpen, "the second start is killed while the first message is open")
        Assert.False(other.HasExited)
        other.Kill()
        Assert.Equal(Enumerable.Repeat("You do not have the permission to run this application. Consult the admin. (blocktarget)", 2), messages)
    End Sub

    <Fact>
    Public Sub PasswordWindowOpensTheListOnlyForTheStoredPassword()
        Query(db, "INSERT INTO TBlock (ProgName) VALUES ('notepad')")
        Run(Sub()
                Dim pwd = BlockerForms.Forms.frmPwd
                pwd.Show()
                pwd.txtPwd.Text = "wrong"
                Click(pwd.btnOK)
                Assert.Equal({"Wrong password. Access denied!!!"}, Shown)
                Assert.False(BlockerForms.Forms.frmMain.Visible)
                pwd.txtPwd.Text = "admin"
                Click(pwd.btnOK)
                Assert.True(BlockerForms.Forms.frmMain.Visible)
                Assert.Equal({"notepad"}, Texts(BlockerForms.Forms.frmMain.lst.Items))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangePasswordNeedsTheOldOneAndAMatchingConfirmation()
        Run(Sub()
                OnDialog = Sub(dialog)
                               Dim change = BlockerForms.Forms.frmPwdChange
                               change.txtPwdOld.Text = "wrong"
                               Click(change.btnOK)
                               change.txtPwdOld.Text = "admin"
                               change.txtPwdNew.Text = "secret"
                               change.txtPwdConfirm.Text = "other"
                               Click(change.btnOK)
                               change.txtPwdConfirm.Text = "secret"
                               Click(change.btnOK)
                           End Sub
                Dim pwd = BlockerForms.Forms.frmPwd
                pwd.Show()
                ' The password window's link opens the change as a dialog; the tray icon's click brings the window back.
                Pump(1000)
                Xdo.Click("Change Password")
                Pump(5000, Function() Shown.Contains("Password successfully changed."))
                Fire(pwd.nti, "OnClick")
                Assert.True(pwd.Enabled, "the password window takes input after the change")
                pwd.txtPwd.Text = "secret"
                Click(pwd.btnOK)
                Assert.True(BlockerForms.Forms.frmMain.Visible)
                Assert.Equal({"[frmPwdChange]", "Denied!!! Existing password not correct.", "Denied!!! New password and confirmation do not match.", "Password successfully changed."}, Shown)
            End Sub)
        Assert.Equal({"secret"}, Query(db, "SELECT Pwd FROM TGen WHERE TID = '1'"))
    End Sub

    <Fact>
    Public Sub ManagerAddsBlocksUnblocksAndDeletesNamesAndTheMainListFollows()
        Run(Sub()
                Dim manage = BlockerForms.Forms.frmManage
                manage.Show()
                Click(manage.btnAdd)
                manage.txtName.Text = "blockme1"
                Click(manage.btnAdd)
                manage.txtName.Text = "blockme2"
                Click(manage.btnAdd)
                Assert.Equal({"blockme1", "blockme2"}, Texts(manage.lst.Items))
                manage.lst.SelectedItem = "blockme1"
                Click(manage.btnRight)
                manage.lst.SelectedItem = "blockme1"
                Click(manage.btnRight)
                Assert.Equal({"blockme1"}, Texts(manage.lstBlock.Items))
                BlockerForms.Forms.frmMain.LoadList()
                Assert.Equal({"blockme1"}, Texts(BlockerForms.Forms.frmMain.lst.Items))
                manage.lstBlock.SelectedIndex = 0
                Click(manage.btnLeft)
                Assert.Empty(Texts(manage.lstBlock.Items))
                Click(manage.btnAddAll)
                Assert.Equal({"blockme1", "blockme2"}, Texts(manage.lstBlock.Items))
                Click(manage.btnDelAll)
                Assert.Empty(Texts(manage.lstBlock.Items))
                manage.lst.SelectedItem = "blockme2"
                Click(manage.btnRemove)
                Assert.Equal({"blockme1"}, Texts(manage.lst.Items))
                Assert.Equal({"Enter the process name.", "Item has already been selected.", "Sure to delete blockme2 ?"}, Shown)
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub HidesToTheTrayAndComesBackThroughThePasswordWindow()
        ' A tray host on the display: the tray icon docks in its panel and takes the click there.
        Dim tray As Process = Process.Start("trayer", "--edge top --align left --widthtype pixel --width 100 --height 30")
        Try
            Assert.True(Xdo.WaitFor(Function() Xdo.Windows().Contains("panel")), "the tray host runs")
            Run(Sub()
                    Dim pwd = BlockerForms.Forms.frmPwd
                    Dim main = BlockerForms.Forms.frmMain
                    pwd.Show()
                    pwd.txtPwd.Text = "admin"
                    Click(pwd.btnOK)
                    Click(main.btnMin)
                    Assert.False(main.Visible)
                    Pump(1000)
                    Xdo.Click("panel")
                    Pump(3000, Function() pwd.Visible)
                    Assert.True(pwd.Visible, "the tray icon's click shows the password window")
                    pwd.txtPwd.Text = "admin"
                    Click(pwd.btnOK)
                    Assert.True(main.Visible)
                    Click(main.btnExit)
                    Assert.Equal({"Blocker will stop monitoring if you exit. Sure to exit?"}, Shown)
                End Sub, DialogResult.Cancel)
        Finally
            tray.Kill()
        End Try
    End Sub
End Class
