Imports System.Reflection
Imports System.Threading

''' <summary>
''' Drives a program's own forms as a user would: each action runs on a UI thread of its own (so the
''' programs' default form instances start fresh), the message boxes it shows are read and answered.
''' </summary>
Friend Module UI
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>The message boxes shown so far in the running action.</summary>
    Public Shown As New List(Of String)

    ''' <summary>Set by a test to work a dialog the program opens (it must close it); Run clears it.</summary>
    Public OnDialog As Action(Of Form)

    ''' <summary>Set by a test to keep the message boxes open while it returns True; Run clears it.</summary>
    Public Hold As Func(Of Boolean)

    Private uiControl As Control

    ''' <summary>
    ''' Runs the action on the one UI thread, as the programs run on theirs; each message box gets the next
    ''' answer (OK when none is left). Returns their texts. The forms it leaves are disposed, so the
    ''' programs' default form instances start fresh in the next action.
    ''' </summary>
    Function Run(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
        If uiControl Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         uiControl = New Control()
                                         uiControl.CreateControl()
                                         ready.Set()
                                         Application.Run()
                                     End Sub) With {.IsBackground = True}
            thread.SetApartmentState(ApartmentState.STA)
            thread.Start()
            ready.WaitOne()
        End If
        Dim shown As New List(Of String)
        UI.Shown = shown
        Dim failure As Exception = Nothing
        uiControl.Invoke(
            Sub()
                Dim queue As New Queue(Of DialogResult)(answers)
                Dim opened As New HashSet(Of Form)
                ' Dialogs the program closed only hide; they are disposed at the end with the rest (timers included).
                Dim dialogs As New List(Of Form)
                Dim watch As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler watch.Tick,
                    Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                            If opened.Contains(f) OrElse Not f.Visible Then Continue For
                            ' Each box is answered on its own thread (a program may show one from a worker thread).
                            If f.GetType().Name = "MessageBoxForm" Then
                                If Hold IsNot Nothing AndAlso Hold() Then Continue For
                                opened.Add(f)
                                shown.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                                Dim answer As DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                                f.BeginInvoke(Sub() f.DialogResult = answer)
                            ElseIf f.Modal Then
                                ' A window the program opens as a dialog is noted as [name]; OnDialog may work it, else it is closed.
                                opened.Add(f)
                                dialogs.Add(f)
                                Dim hidden As EventHandler = Sub()
                                                                 opened.Remove(f)
                                                                 RemoveHandler f.VisibleChanged, hidden
                                                             End Sub
                                AddHandler f.VisibleChanged, hidden
                                shown.Add("[" & f.Name & "]")
                                Dim work As Action(Of Form) = If(OnDialog, Sub(d) d.Close())
                                f.BeginInvoke(Sub() work(f))
                            End If
                        Next
                    End Sub
                watch.Start()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
                watch.Dispose()
                For Each f As Form In Application.OpenForms.Cast(Of Form).Concat(dialogs).Where(Function(x) Not x.InvokeRequired).ToList()
                    f.Dispose()
                Next
            End Sub)
        OnDialog = Nothing
        Hold = Nothing
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return shown
    End Function

    ''' <summary>Raises a control's event as its On... method does, e.g. Fire(btnOK, "OnClick").</summary>
    Sub Fire(ByVal target As Object, ByVal onMethod As String)
        target.GetType().GetMethod(onMethod, Hidden, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
    End Sub

    Sub Click(ByVal target As Object)
        Fire(target, "OnClick")
    End Sub

    ''' <summary>Lets the form's timers and posted work run for at most the given time, or until done.</summary>
    Sub Pump(ByVal milliseconds As Integer, Optional ByVal done As Func(Of Boolean) = Nothing)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>The texts of a list's or a combo box's items.</summary>
    Function Texts(ByVal items As IEnumerable) As String()
        Return items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>A new database file made from a program's schema, as its build makes it.</summary>
    Function FreshDatabase(ByVal schema As String, ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", ".."))
        Dim p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & file & """ "".read '" & Path.Combine(root, schema) & "'""") With {.UseShellExecute = False})
        p.WaitForExit()
        Return file
    End Function

    ''' <summary>Rows of a query on a database file, each row's columns joined with "|".</summary>
    Function Query(ByVal file As String, ByVal sql As String) As List(Of String)
        Dim p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & file & """ """ & sql & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim rows As New List(Of String)(p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        p.WaitForExit()
        Return rows
    End Function
End Module
