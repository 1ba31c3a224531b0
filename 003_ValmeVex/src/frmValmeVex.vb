Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Dns
Imports System.Net.Sockets
Imports System.Threading


Public Class frmValmeVex
    Inherits System.Windows.Forms.Form

    Dim trlisten As Thread
    Dim trShutdown As Thread
    Dim trReboot As Thread
    Dim trLogOff As Thread
    Dim trWarning As Thread
    Dim trWarning2 As Thread
    Dim trBlockScreen As Thread
    Dim trBlockRemove As Thread
    Dim trStartPC As Thread
    Dim trPrepaid As Thread
    Dim trProcessRun As Thread
    Dim trScrCap As Thread
    Dim trRampa As Thread
    Dim trBlockProg As Thread
    Dim trUnblockProg As Thread
    Dim trUpdate As Thread
    Dim trPopIn As Thread
    Dim trTest As Thread
    Dim returnedData As String
    Dim wc As New System.Net.WebClient()
    Dim AppPath = Application.StartupPath
    Dim ipAddress As IPAddress = Dns.Resolve(Dns.GetHostName()).AddressList(0)


    Private Sub frmValmeVex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblMYIP.Text = ipAddress.ToString

        GetHostName()

        trlisten = New Thread(AddressOf ListenToServer)
        trlisten.Start()

        Me.Hide()
        booBlock = True
        frmStart.ShowDialog()
        NotifyIcon1.Visible = False

    End Sub

    Private Sub frmValmeVex_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
    Sub shutdown()
        Dim objWMIService
        Dim colOpSys
        Dim objOpSys
        Dim intReturn As Single
        objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        colOpSys = objWMIService.InstancesOf("Win32_OperatingSystem")
        For Each objOpSys In colOpSys
            intReturn = objOpSys.Win32Shutdown(12, 0)
            If intReturn <> 0 Then
            End If
        Next
    End Sub
    Sub reboot()
        Dim objWMIService
        Dim colOpSys
        Dim objOpSys
        Dim intReturn As Single
        objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        colOpSys = objWMIService.InstancesOf("Win32_OperatingSystem")
        For Each objOpSys In colOpSys
            intReturn = objOpSys.Win32Shutdown(6, 0)
            If intReturn <> 0 Then
            End If
        Next
    End Sub

    Sub logoff()
        Dim objWMIService
        Dim colOpSys
        Dim objOpSys
        Dim intReturn As Single
        objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        colOpSys = objWMIService.InstancesOf("Win32_OperatingSystem")
        For Each objOpSys In colOpSys
            intReturn = objOpSys.Win32Shutdown(0, 0)
            If intReturn <> 0 Then
            End If
        Next
    End Sub
    Sub logoffBak()
        Process.Start("Shutdown.exe", "-l")
    End Sub
    Sub warningMessage()
        frmWarnFirst.ShowDialog()
    End Sub
    Sub warningMessage2()
    End Sub
    Sub blockScreen()
        booBlock = True
        frmStart.ShowDialog()
    End Sub

    Sub startPC()
        booBlock = False
        Application.Exit()
        Application.Run()
    End Sub
    Sub rampa()
        booBlock = True
    End Sub
    Sub blockProg()
        Try
            Process.Start("Blocker.exe")
        Catch ex As Exception
            returnedData = "###NOBLOCKER###"
        End Try
    End Sub

    Sub unblockProg()
        Dim proc() As Process = Process.GetProcessesByName("Blocker")
        Dim p As Process
        Try
            For Each p In proc
                p.Kill()
            Next
        Catch ex As Exception

        End Try
    End Sub

    Sub updateProg()
        Try
            cleanUp()
            Process.Start(AppPath & "\UpdateClient.exe")
            End
        Catch ex As Exception

        End Try
    End Sub
    Sub popIn()
        frmPopup.ShowDialog()
    End Sub
    Private Sub cleanUp()
        'check the file if it is there or not, then delete it
        Dim FileFound As String
        FileFound = AppPath & "\ValmeVex.zip"
        If Len(Dir(FileFound)) > 0 Then
            SetAttr(FileFound, vbNormal)
            Kill(FileFound)
        End If
    End Sub
    Sub ListenToServer()
        Dim running As Boolean
        Dim portNumber As Integer = 63000
        Dim listener As New TcpListener(ipAddress, portNumber)


        Try

            listener.Start()
            running = True

            While (running = True)
                Do While Not listener.Pending And running
                    Thread.Sleep(10)
                Loop
                If Not running Then
                    Exit While
                End If

                Dim client As TcpClient = listener.AcceptTcpClient()
                Try
                    Dim networkStream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(networkStream)

                    Dim receivedData As String = reader.ReadLine()
                    ' An unknown command, or none, is answered with an empty line, not an earlier reply.
                    returnedData = ""

                    If receivedData = "###SHUTDOWN###" Then
                        trShutdown = New Thread(AddressOf shutdown)
                        trShutdown.Start()
                        returnedData = "###OKSHUTDOWN###"
                    End If

                    If receivedData = "###REBOOT###" Then
                        trReboot = New Thread(AddressOf reboot)
                        trReboot.Start()
                        returnedData = "###OKREBOOT###"
                    End If

                    If receivedData = "###LOGOFF###" Then
                        trLogOff = New Thread(AddressOf logoff)
                        trLogOff.Start()
                        returnedData = "###OKLOGOFF###"
                    End If

                    If receivedData = "###WARNING1###" Then
                        trWarning = New Thread(AddressOf warningMessage)
                        trWarning.Start()
                        returnedData = "###OKWARNING1###"
                    End If
                    If receivedData = "###WARNING2###" Then
                        trWarning2 = New Thread(AddressOf warningMessage2)
                        trWarning2.Start()
                        returnedData = "###OKWARNING2###"
                    End If

                    If receivedData = "###BLOCKSCREEN###" Then
                        trBlockScreen = New Thread(AddressOf blockScreen)
                        trBlockScreen.Start()
                        returnedData = "###OKBLOCKSCREEN###"
                    End If

                    If receivedData = "###STARTPC###" Then
                        trStartPC = New Thread(AddressOf startPC)
                        trStartPC.Start()
                        returnedData = "###OKSTARTPC###"
                    End If
                    If receivedData = "###POPIN###" Then
                        trPopIn = New Thread(AddressOf popIn)
                        trPopIn.Start()
                        returnedData = "###OKPOPIN###"
                    End If

                    If receivedData = "###RAMPA###" Then
                        trRampa = New Thread(AddressOf rampa)
                        trRampa.Start()
                        returnedData = "###OKRAMPA###"
                    End If
                    If receivedData = "###BLOCKPROGRAM###" Then
                        trBlockProg = New Thread(AddressOf blockProg)
                        trBlockProg.Start()
                        returnedData = "###OKBLOCKPROGRAM###"
                    End If
                    If receivedData = "###UNBLOCKPROGRAM###" Then
                        trUnblockProg = New Thread(AddressOf unblockProg)
                        trUnblockProg.Start()
                        returnedData = "###OKUNBLOCKPROGRAM###"
                    End If
                    If receivedData = "###UPDATECLIENT###" Then
                        trUpdate = New Thread(AddressOf updateProg)
                        trUpdate.Start()
                        returnedData = "###OKUPDATECLIENT###"
                    End If

                    Dim writer As New StreamWriter(networkStream)
                    writer.WriteLine(returnedData)
                    writer.Flush()

                    reader.Close()
                    writer.Close()
                    networkStream.Close()
                    client.Close()
                Catch ex As IOException
                    ' A client that drops its connection ends only its own exchange; the next one is served.
                    client.Close()
                End Try

            End While

            listener.Stop()
        Catch ex As Exception
            running = False
        End Try
    End Sub

    Private Sub GetHostName()
        ' Get DNS host information.
        Dim strHostName As String = System.Net.Dns.GetHostName()

        ' Get the DNS host entry for the host.
        Dim iphe As IPHostEntry = Dns.GetHostByName(strHostName)

        'Now iphe object has the hostname
        lblHost.Text = iphe.HostName
    End Sub
    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHide.Click
        NotifyIcon1.Visible = True
        ' Hidden as minimized, so that a click on the tray icon shows the form again.
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick

        If Me.WindowState = FormWindowState.Normal Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Try
                Me.WindowState = FormWindowState.Normal
                Me.Show()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub
End Class
