Imports WelreLor
Imports App = WelreLor.My.MyProject

''' <summary>WelreLor's jobs, through its own forms, each on a fresh copy of its database.</summary>
Public Class WelreLorTests
    Private ReadOnly db As String = FreshDatabase("002_WelreLor/src/database/DBWelreLor.sql", "database/DBWelreLor.mdb")

    Public Sub New()
        ' WelreLor finds database\DBWelreLor.mdb in the folder it runs in.
        Environment.CurrentDirectory = Path.GetDirectoryName(Path.GetDirectoryName(db))
    End Sub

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
        Dim unlimited As Boolean = False
        Run(Sub()
                OnDialog = Sub(dialog)
                               If dialog.Name = "frmLogIn" Then
                                   LogIn("jallera", "wrong")
                                   LogIn("jallera", "admin", unlimited)
                               ElseIf dialog.Name = "frmCollection" Then
                                   Click(App.Forms.frmCollection.btnClose)
                               Else
                                   dialog.Close()
                               End If
                           End Sub
                ' MDIMain's own start: its Load opens the login as a dialog.
                App.Forms.MDIMain.Show()
                Assert.Equal("jallera", App.Forms.MDIMain.ToolUser.Text)
                Assert.Equal("Limited", App.Forms.MDIMain.ToolPackage.Text)
                Assert.True(App.Forms.MDIMain.Enabled, "the main window takes input once the PC list is closed")
                Click(App.Forms.MDIMain.Collection)
                Assert.True(App.Forms.MDIMain.Enabled, "the main window takes input once a toolbar dialog is closed")
                unlimited = True
                Click(App.Forms.MDIMain.ToolLogoff)
                Assert.Equal("Unlimited", App.Forms.MDIMain.ToolPackage.Text)
                Click(App.Forms.MDIMain.ToolExit)
                Assert.Equal({"[frmLogIn]", "Access denied!!!", "[frmPCListMC]", "[frmCollection]", "[frmLogIn]", "Access denied!!!", "[frmPCListMulti]", "Sure to exit?"}, Shown)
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
                ' PC-02 starts in the same second; its session keeps a row of its own.
                App.Forms.frmPC2.Show()
                Click(App.Forms.frmPC2.btnStart)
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
                ' The next customer starts without a Close in between: the stopped session is saved first.
                Click(pc.btnStart)
                Click(pc.btnStop)
                Click(pc.btnClose)
                Click(App.Forms.frmPC2.btnClose)
                Assert.Equal({"Rate has been saved.", "[frmPCListMC]", "Enter number only"}, Shown)
            End Sub)
        Assert.Equal({"PC-01|1.5|" & FormatCurrency(3) & "|" & FormatCurrency(2) & "|0|jallera", "PC-02|0.0|0.0|0.0|0.0|jallera", "PC-01|0.0|0.0|0.0|0.0|jallera"},
                     Query(db, "SELECT PCNo, Duration, Charge, Paid, CPrint, UserName FROM TPCUse ORDER BY rowid"))
    End Sub

    <Fact>
    Public Sub TransferMovesARunningSessionToAFreePcAndClosesTheOldPcsWindow()
        Run(Sub()
                OnDialog = Sub(dialog)
                               If dialog.Name = "frmPC1" Then
                                   Dim pc = App.Forms.frmPC1
                                   Click(pc.btnStart)
                                   For second As Integer = 1 To 60
                                       Fire(pc.tmEnd, "OnTick")
                                   Next
                                   Click(pc.btnTransfer)
                                   ' A window the transfer left open is closed by the user, who writes its row again.
                                   If pc.Visible Then Click(pc.btnClose)
                               ElseIf dialog.Name = "frmTransfer" Then
                                   Dim t = App.Forms.frmTransfer
                                   Assert.False(t.radPC1.Enabled)
                                   ' With no PC chosen, the session stays where it is.
                                   Click(t.btnOK)
                                   Assert.True(App.Forms.frmPC1.booActive)
                                   t.radPC6.Checked = True
                                   Click(t.btnOK)
                               End If
                           End Sub
                ' The PC list opens each PC's window as a dialog.
                App.Forms.frmPCListMC.Show()
                Fire(App.Forms.frmPCListMC.pic1, "OnClick")
                Assert.False(App.Forms.frmPC1.booActive)
                Assert.True(App.Forms.frmPC6.booActive)
                Assert.Equal("1", App.Forms.frmPC6.txtTraCharge.Text)
                Assert.Equal(Drawing.Color.LawnGreen, App.Forms.frmPCListMC.pic1.BackColor)
                Assert.Equal(Drawing.Color.Red, App.Forms.frmPCListMC.pic6.BackColor)
                Assert.Equal({"[frmPC1]", "[frmTransfer]", "Select the PC to transfer to.", "Sure to transfer computer?"}, Shown)
            End Sub)
        Assert.Equal({"PC-01|", "PC-06|"}, Query(db, "SELECT PCNo, Duration FROM TPCUse ORDER BY PCNo"))
    End Sub

    <Fact>
    Public Sub IpManagementEditsTheElevenPcsInLimitedAndKeepsPcsInUnlimited()
        Run(Sub()
                App.Forms.MDIMain.ToolPackage.Text = "Limited"
                Dim ip = App.Forms.frmIPMgmt
                ip.Show()
                Assert.Equal(11, ip.lv.Items.Count)
                Assert.False(ip.btnNew.Enabled)
                ip.lv.Items(2).Selected = True
                Fire(ip.lv, "OnClick")
                ' The selection moves to the next row by the keyboard: no click.
                ip.lv.Items(3).Selected = True
                Click(ip.btnEdit)
                ip.txtIPAdd.Text = "127.0.0.4"
                Click(ip.btnSave)
                ip.Dispose()
                App.Forms.MDIMain.ToolPackage.Text = "Unlimited"
                ip = App.Forms.frmIPMgmt
                ip.Show()
                Click(ip.btnNew)
                Assert.False(ip.lv.Enabled, "the list takes no click while a new PC is entered")
                ip.txtPCNo.Text = "PC-A"
                ip.txtIPAdd.Text = "127.0.0.1"
                Click(ip.btnSave)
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
        Assert.Equal({"PC-03|", "PC-04|127.0.0.4"}, Query(db, "SELECT PCNo, IPAdd FROM TIPAdd WHERE PCNo IN ('PC-03', 'PC-04') OR IPAdd <> '' ORDER BY PCNo"))
        Assert.Equal({"PC-B|127.0.0.3|Vacant"}, Query(db, "SELECT PCNo, IPAdd, Status FROM TPC"))
    End Sub

    <Fact>
    Public Sub RemoteButtonsAndAScheduledStopOfAPcGetValmeVexsAnswer()
        Query(db, "UPDATE TIPAdd SET IPAdd = '127.0.0.1' WHERE PCNo = 'PC-01'; INSERT INTO TPC (TID, PCNo, IPAdd, Status, Charge, Paid) VALUES ('a', 'PC-A', '127.0.0.1', 'Vacant', '0', '0')")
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
                    Click(pc.btnStart)
                    pc.chkToStop.Checked = True
                    pc.dtpPrepaid.Value = Now.AddSeconds(2)
                    Pump(6000, Function() Not pc.booActive AndAlso Shown.Count = 5)
                    Assert.False(pc.booActive)
                    ' A tick that comes late, after the stop's second, still stops the session.
                    Click(pc.btnStart)
                    pc.chkToStop.Checked = True
                    pc.dtpPrepaid.Value = Now.AddSeconds(-1)
                    Fire(pc.tmEnd, "OnTick")
                    Assert.False(pc.booActive)
                    Pump(3000, Function() Shown.Count = 6)
                    Dim list = App.Forms.frmPCListMulti
                    list.Show()
                    list.lv.Items(0).Selected = True
                    Fire(list.lv, "OnClick")
                    Click(list.btnUnlock)
                    Pump(3000, Function() Shown.Count = 7)
                    Assert.Equal({"PC-1 Screen Unlocked!", "PC-1 Screen Locked!", "PC-1 Warning Sent!", "PC-1 Program Blocker Running!",
                                  "PC-1 Screen Locked!", "PC-1 Screen Locked!", "Screen Unlocked!"}, Shown)
                End Sub)
        Finally
            Xdo.StopValmeVex(agent)
        End Try
    End Sub

    <Fact>
    Public Sub UnlimitedListStartsChargesSavesAndStopsItsPcs()
        Query(db, "INSERT INTO TPC (TID, PCNo, IPAdd, Status, StartTime, Charge, Paid) VALUES ('a', 'PC-A', '127.0.0.1', 'Vacant', '00:00', '0', '0')")
        Run(Sub()
                App.Forms.MDIMain.ToolUser.Text = "jallera"
                Dim list = App.Forms.frmPCListMulti
                list.Show()
                list.lv.Items(0).Selected = True
                Fire(list.lv, "OnClick")
                Click(list.btnStart)
                Assert.Equal("Occupied", list.lv.Items(0).SubItems(2).Text)
            End Sub)
        Query(db, "UPDATE TPC SET StartTime = '" & Format(Now.AddMinutes(-10), "HH:mm") & "'")
        Run(Sub()
                Dim list = App.Forms.frmPCListMulti
                list.Show()
                Assert.Equal({"10 min", FormatCurrency(10)}, {list.lv.Items(0).SubItems(4).Text, list.lv.Items(0).SubItems(5).Text})
                Assert.Equal({"PC-A"}, Texts(list.LBox.Items))
                list.lv.Items(0).Selected = True
                Fire(list.lv, "OnClick")
                list.txtPaid.Text = "10"
                Fire(list.txtPaid, "OnLostFocus")
                Click(list.btnSave)
                Assert.Empty(Texts(list.LBox.Items))
                Click(list.btnStop)
                Assert.Equal("Vacant", list.lv.Items(0).SubItems(2).Text)
                Assert.Equal({"Information has been saved.", "Sure to stop PC-A?"}, Shown)
            End Sub, DialogResult.OK, DialogResult.Yes)
        ' A session started before midnight and still running after it: its start time is later than now.
        Query(db, "UPDATE TPC SET Status = 'Occupied', StartTime = '" & Format(Now.AddMinutes(1), "HH:mm") & "'")
        Run(Sub()
                Dim list = App.Forms.frmPCListMulti
                list.Show()
                Assert.Equal({"1439 min", FormatCurrency(1439)}, {list.lv.Items(0).SubItems(4).Text, list.lv.Items(0).SubItems(5).Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub CollectionsAreSavedWithTheirItems()
        Run(Sub()
                Dim coll = App.Forms.frmCollection
                coll.Show()
                OnDialog = Sub(dialog)
                               Dim item = App.Forms.frmCollectionItem
                               For Each name As String In {"Printing", "Snacks"}
                                   item.txtItem.Text = name
                                   Click(item.btnAdd)
                               Next
                               item.lst.SelectedItem = "Snacks"
                               Click(item.btnDel)
                               Click(item.btnClose)
                           End Sub
                Click(coll.btnAdd)
                Pump(2000, Function() Not App.Forms.frmCollectionItem.Visible)
                Assert.Equal({"Printing"}, Texts(coll.cboCollItem.Items))
                coll.cboCollItem.Text = "Printing"
                coll.txtAmt.Text = ""
                Click(coll.btnOK)
                coll.cboCollItem.Select()
                coll.txtAmt.Text = "ten"
                Fire(coll.txtAmt, "OnLostFocus")
                coll.txtAmt.Text = "25"
                Fire(coll.txtAmt, "OnLostFocus")
                Click(coll.btnOK)
                Assert.Equal({"[frmCollectionItem]", "Sure to delete?", "Enter the Amount.", "Enter number only", "Sure to update to reports?"}, Shown)
            End Sub, DialogResult.Yes, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
        Assert.Equal({"Printing|" & Now.Year & "|" & FormatCurrency(25)}, Query(db, "SELECT ColItem, ColYear, ColAmt FROM TCollection"))
    End Sub

    <Fact>
    Public Sub BillsAreSavedAndIncomeSubtractsThemFromCollectionsByYearAndForAll()
        Query(db, "INSERT INTO TCollection (TID, ColItem, ColYear, ColAmt) VALUES ('c1', 'Printing', '" & Now.Year & "', '" & FormatCurrency(1000) & "'), ('c2', 'Printing', '2001', '" & FormatCurrency(500) & "')")
        Run(Sub()
                Dim bill = App.Forms.frmBill
                bill.Show()
                bill.cboBillItem.Text = "Rent"
                bill.txtAmt.Text = ""
                Click(bill.btnOK)
                bill.txtAmt.Text = "lots"
                bill.txtNote.Select()
                Fire(bill.txtAmt, "OnLostFocus")
                For Each amount As String In {"300", "1200.5"}
                    bill.txtAmt.Text = amount
                    Fire(bill.txtAmt, "OnLostFocus")
                    Click(bill.btnOK)
                Next
                Assert.Equal({"Rent"}, Texts(bill.cboBillItem.Items))
                Assert.Equal({"Enter the Amount.", "Enter number only", "Sure to update to reports?", "Sure to update to reports?"}, Shown)
                Dim pnl = App.Forms.frmReportPNL
                pnl.Show()
                Click(pnl.btnView)
                Assert.Equal({FormatCurrency(1000), FormatCurrency(1500.5), FormatCurrency(-500.5)}, {pnl.lblColl.Text, pnl.lblBill.Text, pnl.lblIncome.Text})
                Click(pnl.btnViewAll)
                Assert.Equal({FormatCurrency(1500), FormatCurrency(1500.5), FormatCurrency(-0.5)}, {pnl.lblColl.Text, pnl.lblBill.Text, pnl.lblIncome.Text})
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.Yes, DialogResult.Yes)
        Assert.Equal({"Rent|" & Now.Year & "|" & FormatCurrency(300), "Rent|" & Now.Year & "|" & FormatCurrency(1200.5)}, Query(db, "SELECT BillItem, BillYear, BillAmt FROM TBill"))
    End Sub

    <Fact>
    Public Sub AssetsAreSavedUnderCategoriesKeptInAssetCat()
        Run(Sub()
                Dim asset = App.Forms.frmAsset
                asset.Show()
                OnDialog = Sub(dialog)
                               Dim cat = App.Forms.frmAssetCat
                               For Each name As String In {"Furniture", "IT", "Old"}
                                   cat.txtCat.Text = name
                                   Click(cat.btnAdd)
                               Next
                               cat.lst.SelectedItem = "Old"
                               Click(cat.btnDel)
                               Click(cat.btnClose)
                           End Sub
                Click(asset.btnAdd)
                Pump(2000, Function() Not App.Forms.frmAssetCat.Visible)
                Assert.Equal({"Furniture", "IT"}, Texts(asset.cboAstCat.Items))
                For Each saved As String() In {New String() {"Furniture", "Desk"}, New String() {"IT", "Router"}}
                    asset.cboAstCat.SelectedItem = saved(0)
                    asset.txtItem.Text = saved(1)
                    Click(asset.btnOK)
                Next
            End Sub, DialogResult.Yes)
        Assert.Equal({"Furniture|Desk", "IT|Router"}, Query(db, "SELECT AstCat, AstItem FROM TAsset"))
    End Sub

    <Fact>
    Public Sub UsersAreAddedAndDeletedAndOnlyAdminsOpenReports()
        Run(Sub()
                Dim users = App.Forms.frmUserList
                users.Show()
                For Each user As String In {"ann", "bob"}
                    users.txtUserName.Text = user
                    users.txtPwd.Text = user & "pw"
                    users.chkAdmin.Checked = (user = "bob")
                    Click(users.btnAdd)
                Next
                Assert.Equal({"jallera", "ann", "bob"}, Texts(users.lst.Items))
                LogIn("ann", "annpw")
                Click(App.Forms.MDIMain.ToolRep)
                LogIn("bob", "bobpw")
                Click(App.Forms.MDIMain.ToolRep)
                users.lst.SelectedItem = "ann"
                Click(users.btnDel)
                LogIn("ann", "annpw")
                Assert.Equal({"[frmPCListMC]", "You are not authorised.", "[frmPCListMC]", "[frmReportList]", "Sure to delete ann?", "Access denied!!!"}, Shown)
            End Sub, DialogResult.OK, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheOldOneAndAMatchingConfirmation()
        Run(Sub()
                For Each attempt As String() In {New String() {"wrong", "new", "new"}, New String() {"admin", "new", "other"}, New String() {"admin", "new", "new"}}
                    Dim change = App.Forms.frmUserPwd
                    change.txtUserName.Text = "jallera"
                    change.Show()
                    change.txtPwdOld.Text = attempt(0)
                    change.txtPwdNew.Text = attempt(1)
                    change.txtPwdConfirm.Text = attempt(2)
                    Click(change.btnOK)
                Next
                LogIn("jallera", "admin")
                LogIn("jallera", "new")
                Assert.Equal({"Denied!!! Existing password not correct.", "Denied!!! New password and confirmation do not match.", "Password successfully changed.", "Access denied!!!", "[frmPCListMC]"}, Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub LockStaysUntilTheUsersPasswordAndHelpShowsAbout()
        Run(Sub()
                App.Forms.MDIMain.ToolUser.Text = "jallera"
                Dim lock = App.Forms.frmLock
                lock.Show()
                lock.Close()
                lock.txtPwd.Text = "wrong"
                Click(lock.btnUnlock)
                Assert.True(lock.Visible)
                lock.txtPwd.Text = "admin"
                Click(lock.btnUnlock)
                Assert.True(lock.IsDisposed)
                Click(App.Forms.MDIMain.ToolHelp)
                Assert.Equal({"Access denied!!!", "[frmAbout]"}, Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetDataEmptiesTheTransactionsForJalleraOnly()
        Query(db, "INSERT INTO TPCUse (TID) VALUES ('u'); INSERT INTO TCollection (TID) VALUES ('c'); INSERT INTO TBill (TID) VALUES ('b')")
        Run(Sub()
                App.Forms.MDIMain.ToolUser.Text = "ann"
                Click(App.Forms.MDIMain.ToolReset)
                App.Forms.MDIMain.ToolUser.Text = "jallera"
                Click(App.Forms.MDIMain.ToolReset)
                Assert.Equal({"Only jallera user can reset data.", "This will reset all previous transaction data." & vbNewLine & "Sure to reset?", "Data cannot be recovered after reset!" & vbNewLine & "Confirm to reset?", "Data has been reset."}, Shown)
            End Sub, DialogResult.OK, DialogResult.Yes, DialogResult.Yes)
        Assert.Equal({"0"}, Query(db, "SELECT (SELECT COUNT(*) FROM TPCUse) + (SELECT COUNT(*) FROM TCollection) + (SELECT COUNT(*) FROM TBill)"))
    End Sub

    <Fact>
    Public Sub EachReportShowsItsTableInTheOrderItsNameGives()
        Query(db, "INSERT INTO TPCUse (PCNo, UseDate, UseDay) VALUES ('PC-02', '3/1/2026', 'Sunday'), ('PC-01', '12/5/2025', 'Friday'), ('PC-03', '2/2/2026', 'Monday');" &
              "INSERT INTO TCollection (ColItem, ColDate) VALUES ('Late', 'Sunday, March 1, 2026'), ('Early', 'Friday, December 5, 2025');" &
              "INSERT INTO TBill (BillItem, BillDate, BillAmt) VALUES ('Rent', 'Sunday, March 1, 2026', '5');" &
              "INSERT INTO TAsset (AstCat, AstItem) VALUES ('IT', 'Router'), ('Furniture', 'Desk')")
        Dim seen As New List(Of String)
        Run(Sub()
                App.Forms.MDIMain.ToolPackage.Text = "Limited"
                OnDialog = Sub(dialog)
                               If dialog.Name = "frmReportView" Then
                                   Dim grid = App.Forms.frmReportView.dgv
                                   seen.Add(dialog.Text & ": " & String.Join(" ", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString())))
                               ElseIf dialog.Name = "frmReportSort" Then
                                   For Each sort As RadioButton In {App.Forms.frmReportSort.radDate, App.Forms.frmReportSort.radPC, App.Forms.frmReportSort.radDay}
                                       sort.Checked = True
                                       Click(App.Forms.frmReportSort.btnOK)
                                   Next
                               End If
                               dialog.Close()
                           End Sub
                Dim list = App.Forms.frmReportList
                list.Show()
                For Each report As RadioButton In {list.radPCUsage, list.radCollection, list.radBill, list.radAsset}
                    report.Checked = True
                    Click(list.btnOK)
                Next
            End Sub)
        Assert.Equal({"PC Usage: PC-01 PC-03 PC-02", "PC Usage By PC No: Friday Sunday Monday", "PC Usage By Day: PC-01 PC-03 PC-02",
                      "Collection: Early Late", "Billing/Expense: 5", "Asset: Desk Router"}, seen)
    End Sub
End Class
