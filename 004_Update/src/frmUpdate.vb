Imports System.Runtime.CompilerServices
Imports ICSharpCode.SharpZipLib
Imports System.IO
Imports System.Net

Public Class frmUpdate
    ''' <summary>
    ''' One WebClient serves both the version check and the archive download.
    ''' </summary>
    Dim wc As New WebClient
    Dim AppPath = Application.StartupPath
    ''' <summary>
    ''' Set to True by dloadFile, killProcess or unzipFile and never reset, so after any failure
    ''' btnDownload_Click skips the later steps and reports failure.
    ''' </summary>
    Dim booFail As Boolean

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Relaunches the main executable from the updater's folder, then End stops the
            ' updater; if Process.Start throws, End is skipped and the form stays open.
            Process.Start(AppPath & "\WelreLor.exe")
            End
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing the window any other way also relaunches the main executable before ending.
            Process.Start(AppPath & "\WelreLor.exe")
            End
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the version of this updater's own assembly.
        lblCurVersion.Text = "Current Version: " & My.Application.Info.Version.ToString

        ' Runs synchronously inside Load, so the form appears only after the version fetch
        ' finishes or fails.
        CheckUpdate()
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' Running instances are killed only after the archive is on disk, so their files are free
        ' when unzipFile overwrites them.
        dloadFile()
        ' A failed download leaves nothing to install: WelreLor keeps running and no archive is unzipped.
        If booFail = False Then
            killProcess()
            unzipFile()
        End If
        If booFail = False Then
            MsgBox("Successfully upgraded.", MsgBoxStyle.Information)
        Else
            MsgBox("Upgrade failed!")
        End If

        Try
            ' The main program is started again whether the upgrade succeeded or failed.
            Process.Start(AppPath & "\WelreLor.exe")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        End
    End Sub

    Private Sub killProcess()
        ' Matches by process name without ".exe"; if none is running the array is empty and
        ' nothing is killed.
        Dim proc() As Process = Process.GetProcessesByName("WelreLor")

        Try
            For Each p As Process In proc
                ' If one Kill throws, the remaining processes are not tried.
                p.Kill()
            Next

        Catch ex As Exception
            booFail = True
            MsgBox("Upgrade failed! " & Err.Description)
        End Try
    End Sub

    Private Sub dloadFile()
        Dim outfile As String = AppPath & "\WelreLor.zip"
        ' The catch resets the cursor itself, and the reset after the Try repeats it on both
        ' paths.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Overwrites any archive of the same name left in the startup folder.
            wc.DownloadFile("http://updates.example/patch/WelreLor.zip", outfile)
        Catch ex As Exception
            booFail = True
            MsgBox("Download failed! Visit www.vendor.example for alternative download. " & Err.Description)
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckUpdate()

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The server's text is shown as it is, with no comparison against the current version.
            lblNewVersion.Text = "Availabe Version: " & wc.DownloadString("http://updates.example/patch/verWelreLor.txt")
        Catch ex As Exception
            MsgBox("Check failed! Visit www.vendor.example for alternative download. " & Err.Description)
            Me.Cursor = Cursors.Default
            ' Exit Sub skips the reset below, so the catch restores the cursor first.
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub unzipFile()
        Dim file As String = AppPath & "\WelreLor.zip"
        Try
            ' Any exception from unzip, including a refused entry, marks the upgrade as failed.
            unzip(file, AppPath, True, True)
        Catch ex As Exception
            booFail = True
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub unzip(ByVal filename As String, ByVal targetdir As String, ByVal overwrite As Boolean, Optional ByVal password As String = "")
        ' Entries are read one after another from the stream, and the Using block closes the
        ' archive file.
        Using s As New ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(filename))
            Dim theEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry = s.GetNextEntry()
            Const BUFFER As Integer = 2048
            While Not theEntry Is Nothing
                ' An entry whose name leads out of the target folder is refused, and the upgrade fails.
                If Not Path.GetFullPath(Path.Combine(targetdir, theEntry.Name)).StartsWith(Path.GetFullPath(targetdir) & Path.DirectorySeparatorChar) Then
                    Throw New IOException("The archive entry " & theEntry.Name & " lies outside " & targetdir)
                End If
                ' A name ending in "/" is a directory: "lang/" goes to the Else branch, while
                ' "lang/de.txt" is written as a file.
                If theEntry.Name.LastIndexOf("/") <> theEntry.Name.Length - 1 Then 'not directory
                    ' A slash after the first character means a subfolder, so "lang/de.txt"
                    ' creates targetdir\lang first.
                    If theEntry.Name.IndexOf("/") > 0 Then 'expand sub dir

                        If Not Directory.Exists(targetdir + "\" + theEntry.Name.Replace("/", "\").Substring(0, theEntry.Name.Replace("/", "\").LastIndexOf("\"))) Then
                            Directory.CreateDirectory(targetdir + "\" + theEntry.Name.Replace("/", "\").Substring(0, theEntry.Name.Replace("/", "\").LastIndexOf("\")))
                        End If
                    End If


                    Dim byteSz As Integer = -1
                    ' BUFFER is the upper bound, so the array holds 2049 bytes.
                    Dim bytesData(BUFFER) As Byte
                    ' FileMode.Create truncates an existing file, replacing the installed copy.
                    Using fs As New FileStream(Path.Combine(targetdir, theEntry.Name), FileMode.Create)

                        Do While True
                            ' Read returns only the current entry's bytes and 0 at its end.
                            byteSz = s.Read(bytesData, 0, bytesData.Length)
                            If byteSz > 0 Then
                                fs.Write(bytesData, 0, byteSz)
                            Else
                                Exit Do
                            End If
                        Loop

                        fs.Flush()
                        fs.Close()
                    End Using

                    theEntry = s.GetNextEntry()
                Else
                    'expand empty dir
                    Directory.CreateDirectory(targetdir + "\" + theEntry.Name.Replace("/", "\"))
                    theEntry = s.GetNextEntry()
                End If
            End While
        End Using

    End Sub

End Class
