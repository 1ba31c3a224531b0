Imports WelreLor
Imports App = WelreLor.My.MyProject

''' <summary>WelreLor's jobs, through its own forms, each on a fresh copy of its database.</summary>
Public Class WelreLorTests
    Private ReadOnly db As String = FreshDatabase("002_WelreLor/src/database/DBWelreLor.sql", "database/DBWelreLor.mdb")

    Public Sub New()
        ' WelreLor finds database\DBWelreLor.mdb in the folder it runs in.
        Environment.CurrentDirectory = Path.GetDirectoryName(Path.GetDirectoryName(db))
    End Sub

    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>Signs in through frmLogIn as a user does; the PC list it opens is noted and closed.</summary>
    Private Shared Sub LogIn(ByVal user As String, ByVal password As String, Optional ByVal unlimited As Boolean = False)
        Dim login = App.Forms.frmLogIn
        login.Show()
        login.cboUserName.Text = user
        login.txtPwd.Text = password
        login.radUnlimit.Checked = unlimited
        login.radLimited.Checked = Not unlimited
        Click(login.btnOK)
    End Sub

    <Fact>
    Public Sub LoginChecksTheUserAndOpensThePcListOfThePackage()
        Run(Sub()
                LogIn("jallera", "wrong")
                Assert.Equal({"Access denied!!!"}, Shown)
                Click(App.Forms.frmLogIn.btnOK)
                LogIn("jallera", "admin")
                Assert.Equal("jallera", App.Forms.MDIMain.ToolUser.Text)
                Assert.Equal("Limited", App.Forms.MDIMain.ToolPackage.Text)
                Assert.Equal("[frmPCListMC]", Shown.Last())
                LogIn("jallera", "admin", unlimited:=True)
                Assert.Equal("Unlimited", App.Forms.MDIMain.ToolPackage.Text)
                Assert.Equal("[frmPCListMulti]", Shown.Last())
                Click(App.Forms.MDIMain.ToolExit)
                Assert.Equal("Sure to exit?", Shown.Last())
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.Cancel)
    End Sub

    <Fact>
    Public Sub LimitedSessionChargesAtTheRateAndIsRecordedOnClose()
        Run(Sub()
                Dim rate = App.Forms.frmRate
                rate.Show()
                rate.txtRate.Text = "120"
                Click(rate.btnOK)
                LogIn("jallera", "admin")
                Dim pc = App.Forms.frmPC1
                pc.Show()
                Click(pc.btnStart)
                Assert.Equal(Drawing.Color.Red, App.Forms.frmPCListMC.pic1.BackColor)
                For second As Integer = 1 To 90
                    Fire(pc.tmEnd, "OnTick")
                Next
                Assert.Equal("1.5", pc.txtDuration.Text)
                Assert.Equal(FormatCurrency(3), pc.txtCharge.Text)
                Assert.Equal(pc.txtCharge.Text, App.Forms.frmPCListMC.lblP1.Text)
                pc.txtPrint.Text = "two"
                Fire(pc.txtPrint, "OnLostFocus")
                pc.txtPaid.Text = "2"
                Fire(pc.txtPaid, "OnLostFocus")
                Click(pc.btnStop)
                Assert.Equal(Drawing.Color.LawnGreen, App.Forms.frmPCListMC.pic1.BackColor)
                Click(pc.btnClose)
                Assert.Equal({"Rate has been saved.", "[frmPCListMC]", "Enter number only"}, Shown)
            End Sub)
        Assert.Equal({"PC-01|1.5|" & FormatCurrency(3) & "|" & FormatCurrency(2) & "|0|jallera"}, Query(db, "SELECT PCNo, Duration, Charge, Paid, CPrint, UserName FROM TPCUse"))
    End Sub

    <Fact>
    Public Sub TransferMovesARunningSessionToAFreePc()
        Run(Sub()
                Dim pc = App.Forms.frmPC1
                pc.Show()
                Click(pc.btnStart)
                For second As Integer = 1 To 60
                    Fire(pc.tmEnd, "OnTick")
                Next
                OnDialog = Sub(transfer)
                               Dim t = App.Forms.frmTransfer
                               Assert.False(t.radPC1.Enabled)
                               t.radPC6.Checked = True
                               Click(t.btnOK)
                           End Sub
                Click(pc.btnTransfer)
                Assert.False(pc.booActive)
                Assert.True(App.Forms.frmPC6.booActive)
                Assert.Equal("1", App.Forms.frmPC6.txtTraCharge.Text)
                Assert.Equal(Drawing.Color.LawnGreen, App.Forms.frmPCListMC.pic1.BackColor)
                Assert.Equal(Drawing.Color.Red, App.Forms.frmPCListMC.pic6.BackColor)
                Assert.Equal({"[frmTransfer]", "Sure to transfer computer?"}, Shown)
            End Sub)
        Assert.Equal({"PC-01", "PC-06"}, Query(db, "SELECT PCNo FROM TPCUse ORDER BY PCNo"))
    End Sub

    <Fact>
    Public Sub IpManagementEditsTheElevenPcsInLimitedAndKeepsPcsInUnlimited()
        Run(Sub()
                App.Forms.MDIMain.ToolPackage.Text = "Limited"
                Dim ip = App.Forms.frmIPMgmt
                ip.Show()
                Assert.Equal(11, ip.lv.Items.Count)
                Assert.False(ip.btnNew.Enabled)
                ip.lv.Items(5).Selected = True
                Fire(ip.lv, "OnClick")
                Click(ip.btnEdit)
                ip.txtIPAdd.Text = "127.0.0.6"
                Click(ip.btnSave)
                ip.Dispose()
                App.Forms.MDIMain.ToolPackage.Text = "Unlimited"
                ip = App.Forms.frmIPMgmt
                ip.Show()
                Click(ip.btnNew)
                ip.txtPCNo.Text = "PC-A"
                ip.txtIPAdd.Text = "127.0.0.1"
                Click(ip.btnSave)
                Threading.Thread.Sleep(1100)
                Click(ip.btnNew)
                ip.txtPCNo.Text = "PC-B"
                ip.txtIPAdd.Text = "127.0.0.2"
                Click(ip.btnSave)
                Assert.Equal(2, ip.lv.Items.Count)
                ip.lv.Items(1).Selected = True
                Fire(ip.lv, "OnClick")
                Click(ip.btnEdit)
                ip.txtIPAdd.Text = "127.0.0.3"
                Click(ip.btnSave)
                ip.lv.Items(0).Selected = True
                Fire(ip.lv, "OnClick")
                Click(ip.btnDel)
                Assert.Equal({"Sure to delete?"}, Shown)
            End Sub, DialogResult.Yes)
        Assert.Equal({"PC-06|127.0.0.6"}, Query(db, "SELECT PCNo, IPAdd FROM TIPAdd WHERE IPAdd <> ''"))
        Assert.Equal({"PC-B|127.0.0.3|Vacant"}, Query(db, "SELECT PCNo, IPAdd, Status FROM TPC"))
    End Sub

    <Fact>
    Public Sub RemoteButtonsOfAPcGetValmeVexsAnswer()
        Query(db, "UPDATE TIPAdd SET IPAdd = '127.0.0.1' WHERE PCNo = 'PC-01'")
        Dim agent As Process = Xdo.StartValmeVex()
        Try
            Run(Sub()
                    Dim pc = App.Forms.frmPC1
                    pc.Show()
                    Assert.Equal("127.0.0.1", pc.lblIP.Text)
                    For Each button As Button In {pc.btnUnlock, pc.btnLock, pc.btnWarn, pc.btnBlock}
                        Click(button)
                        Dim count As Integer = Shown.Count
                        Pump(3000, Function() Shown.Count > count)
                    Next
                    Assert.Equal({"PC-1 Screen Unlocked!", "PC-1 Screen Locked!", "PC-1 Warning Sent!", "PC-1 Program Blocker Running!"}, Shown)
                End Sub)
        Finally
            Process.Start("pkill", "-f Blocker.exe").WaitForExit()
            Xdo.StopValmeVex(agent)
        End Try
    End Sub
End Class
