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
End Class
