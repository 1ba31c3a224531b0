Imports System.Data.OleDb
Public Class frmLogIn


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'for register purpose
        SL.AppName = "WelreLor"        ' the name of your program
        SL.Password = "YOUR_KEY_TRANSFORM_SECRET"           ' key transform constant
        SL.HashAlgorithm = SoftwareLock.HashAlgorithms.MD5
        SL.ReferenceLength = 6
        SL.RegistryBaseKey = "Sytaza\WelreLor"
        SL.RegistrySubKey = "SerialNo"

    End Sub
    
    ''' <summary>
    ''' Cancelling every close request keeps the login form open until a login succeeds; CheckLogIn
    ''' detaches this handler before it closes the form itself.
    ''' </summary>
    Private Sub frmLogIn_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Loading starts in the free-edition state, hides the register button and customer label, and
    ''' enables both package choices before checking the database file.
    ''' </summary>
    Private Sub frmLogIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btnRegister.Visible = False
        Me.lblStatus.Text = "Free Edition"
        MDIMain.ToolStatus.Text = "Free"

        Me.lblCust.Visible = False

        'enable to any package at this version
        radLimited.Enabled = True
        radUnlimit.Enabled = True

        'check if database is on readonly attributes before updating
        checkDatabase()

    End Sub

    Private Sub checkDatabase()
        Dim objFile As System.IO.FileInfo
        objFile = New System.IO.FileInfo("database\DBWelreLor.mdb")

        ' Any attribute other than Normal triggers the reset, so ReadOnly, Archive or Hidden all
        ' lead here; the relative path resolves against the current working directory.
        If objFile.Attributes <> IO.FileAttributes.Normal Then
            Dim objNormal As IO.FileAttributes
            Try
                System.IO.File.SetAttributes("database\DBWelreLor.mdb", objNormal)
            Catch ex As Exception
                ' A failure is reported in a message box and not rethrown, so loading goes on.
                MsgBox("Database Error. Error No: " & Err.Number & " " & Err.Description)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The trial count lives in the user settings, so it persists between runs; whichever branch
    ''' runs, the user list is reloaded at the end.
    ''' </summary>
    Private Sub CheckRegistration()
        'Verify software access  
        If SL.isRegistered = True Then
            Me.lblStatus.Text = "Software registered."
            Me.btnRegister.Visible = False
            MDIMain.ToolStatus.Text = "Registered"
        Else
            If SL.isRegistered = False And (My.Settings.gomo > 0) Then
                Me.lblStatus.Text = "Number of trial left: " & My.Settings.gomo
                ' The label shows the count before it is decremented, and the count is saved at
                ' once, so each call uses one trial; for example, 1 shows "1" and stores 0, and
                ' the next call takes the expired branch.
                My.Settings.gomo = My.Settings.gomo - 1
                My.Settings.Save()
                MDIMain.ToolStatus.Text = "Trial"
            Else
                If SL.isRegistered = False Then
                    Me.btnOK.Enabled = False
                    Me.btnRegister.Visible = True
                    Me.lblStatus.Text = "Trial expired"
                    MDIMain.ToolStatus.Text = "Not Registered"
                Else
                    Me.lblStatus.Text = "Customised"
                End If
            End If
        End If
        LoadUser()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        CheckLogIn()

    End Sub
    ''' <summary>
    ''' A fresh dataset, adapter and command are built for each attempt, so results from an earlier
    ''' try never add to this count.
    ''' </summary>
    Private Sub CheckLogIn()

        DBSet = New DataSet
        DBAdapter = New OleDb.OleDbDataAdapter
        DBCommand = New OleDb.OleDbCommand
        OpenDBConn()
        ' OleDb binds "?" placeholders by position, not by name, so the parameters must be added
        ' in the order UserName, then Pwd.
        DBAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from TUser Where UserName = ? AND Pwd = ?", DBConn)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@UserName", cboUserName.Text)
        DBAdapter.SelectCommand.Parameters.AddWithValue("@Pwd", txtPwd.Text)
        DBAdapter.Fill(DBSet)

        If DBSet.Tables(0).Rows.Count > 0 Then
            MDIMain.ToolUser.Text = cboUserName.Text
        ElseIf DBSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Access denied!!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            txtPwd.Text = ""
            txtPwd.Focus()
            CloseDBConn()
            Exit Sub
        End If

        ' The package choice decides which list form opens modally; this form closes only after
        ' that dialog returns.
        If radUnlimit.Checked Then
            MDIMain.ToolPackage.Text = "Unlimited"
            frmPCListMulti.ShowDialog()
        Else
            MDIMain.ToolPackage.Text = "Limited"
            frmPCListMC.ShowDialog()
        End If
        ' Without this removal, Close would be cancelled by frmLogIn_FormClosing.
        RemoveHandler Me.FormClosing, AddressOf frmLogIn_FormClosing
        Me.Close()
        Me.Dispose()
        DBCommand.Dispose()
        CloseDBConn()
        
    End Sub
    ''' <summary>
    ''' The combo is filled from the second column (index 1) of every TUser row and is cleared
    ''' first, so repeated calls never duplicate names.
    ''' </summary>
    Private Sub LoadUser()
        OpenDBConn()
        ' SQL query
        DBCommand = New OleDb.OleDbCommand("SELECT * from TUser", DBConn)
        ' Return query result
        DBRead = DBCommand.ExecuteReader()
        cboUserName.Items.Clear()

        ' Return result
        While DBRead.Read()
            cboUserName.Items.Add(DBRead.Item(1))
        End While
        DBRead.Close()
        CloseDBConn()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim answer As Integer

        ' The first button, Yes, is the default; choosing it runs End, which stops the process at
        ' once without raising form closing events.
        answer = MsgBox("Sure to exit?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1)
        If answer = MsgBoxResult.Yes Then
            End
        Else
            cboUserName.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub LinkURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Any error from starting the browser is caught and ignored, so a failed launch shows
        ' nothing.
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        frmRegister.ShowDialog()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'for unregister, refer to software lock or .NET4 solution
        My.Settings.gomo = 7
        My.Settings.Save()
        If SL.CancelRegistration() Then
            lblStatus.Text = "Software not registered."
        End If
        End
    End Sub
End Class
