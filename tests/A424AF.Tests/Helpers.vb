Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports Device
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One UI thread for every test (WinForms under Mono wants one): a message loop with a hidden
''' form that test bodies are marshalled onto. Waits pump that loop, so the workers' Invoke calls,
''' timers and modal loops keep running.
''' </summary>
Public Module Ui
    Private host As Form, stuck As Boolean
    Public ReadOnly Base As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub Run(body As Action)
        SyncLock Base
            If host Is Nothing Then
                Dim ready As New ManualResetEventSlim, failed As Exception = Nothing
                Dim t As New Thread(Sub()
                                        Try
                                            Dim f As New Form
                                            f.CreateControl()
                                            Dim h = f.Handle
                                            host = f
                                        Catch ex As Exception
                                            failed = ex
                                        End Try
                                        ready.Set()
                                        If failed Is Nothing Then Application.Run()
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.Wait()
                If failed IsNot Nothing Then Throw New InvalidOperationException("UI thread did not start", failed)
            End If
        End SyncLock
        If stuck Then Throw New TimeoutException("UI thread stuck in an earlier test")
        Dim err As Exception = Nothing
        Dim done = host.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              body()
                                                          Catch ex As Exception
                                                              err = ex
                                                          End Try
                                                      End Sub))
        If Not done.AsyncWaitHandle.WaitOne(120000) Then
            stuck = True
            Throw New TimeoutException("UI thread stuck")
        End If
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Pumps the UI thread until cond holds; fails after ms.</summary>
    Public Sub Until(cond As Func(Of Boolean), Optional what As String = "condition", Optional ms As Integer = 20000)
        Dim sw = Stopwatch.StartNew()
        Do Until cond()
            If sw.ElapsedMilliseconds > ms Then Throw New TimeoutException("waited in vain for " & what)
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>A Friend/Private member (property or field) of o, by name.</summary>
    <Extension> Public Function M(Of T)(o As Object, name As String) As T
        Const all = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim ty = o.GetType()
        Do While ty IsNot Nothing
            Dim p = ty.GetProperty(name, all Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return CType(p.GetValue(o), T)
            Dim f = ty.GetField(name, all Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return CType(f.GetValue(o), T)
            ty = ty.BaseType
        Loop
        Throw New MissingMemberException(o.GetType().Name, name)
    End Function

    ''' <summary>The text a dialog shows: a message box's message, else the form's caption.</summary>
    Public Function TextOf(f As Form) As String
        Dim p = f.GetType().GetProperty("UIAMessage", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(p IsNot Nothing, CStr(p.GetValue(f)), f.Text)
    End Function

    Private primed As Boolean

    ''' <summary>
    ''' A new file's path in a folder beside the tests that is never deleted. Mono's file dialog
    ''' opens where the last one was left (LastFolder in ~/.mono/mwf_config) when the program gives
    ''' no folder, and hangs if that folder is gone; so the first call shows one dialog in this
    ''' folder (cancelled) and every dialog of the tests stays in it. Call on the UI thread.
    ''' </summary>
    Public Function NewFile(name As String) As String
        Dim dir = Path.Combine(Base, "files")
        Directory.CreateDirectory(dir)
        If Not primed Then
            Using d As New Dialogs(Function(f) DialogResult.Cancel), o As New OpenFileDialog With {.InitialDirectory = dir}
                o.ShowDialog()
            End Using
            primed = True
        End If
        Return Path.Combine(dir, Guid.NewGuid().ToString("N").Substring(0, 8) & "-" & name)
    End Function

    ''' <summary>Answers a file dialog through its own controls: types path and presses Save/Open.</summary>
    Public Function FileAnswer(path As String) As Func(Of Form, DialogResult)
        Return Function(f)
                   Dim dlg = f.M(Of CommonDialog)("owner")
                   dlg.M(Of ComboBox)("fileNameComboBox").Text = path
                   dlg.M(Of Button)("openSaveButton").PerformClick()
                   Return DialogResult.None
               End Function
    End Function

    ''' <summary>Writes settings.ini beside the program (the test output folder).</summary>
    Public Sub Settings(port As String, Optional connect As Boolean = False, Optional extra As String = "")
        File.WriteAllText(Path.Combine(Base, "settings.ini"),
            "[Settings]" & vbLf & "PORT=" & port & vbLf & "AUTO_USB=False" & vbLf &
            "CONNECT_TO_START=" & connect.ToString() & vbLf & extra)
    End Sub
End Module

''' <summary>
''' Answers the forms that open from now on (dialogs, message boxes), in order, from a timer that
''' ticks inside their modal loops. Each answer reads what it needs and returns the result that
''' closes the form (None: it closed the form itself). A form with no answer left is closed with
''' Cancel and recorded; Dispose fails the test on such forms or on answers never used.
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable
    Private ReadOnly answers As New Queue(Of Func(Of Form, DialogResult))
    Private ReadOnly known As New HashSet(Of Form)
    Private ReadOnly unexpected As New List(Of String)
    Private WithEvents timer As New System.Windows.Forms.Timer With {.Interval = 25}

    Public Sub New(ParamArray answer() As Func(Of Form, DialogResult))
        For Each f As Form In Application.OpenForms
            known.Add(f)
        Next
        For Each a In answer
            answers.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Private Sub Tick() Handles timer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            If known.Contains(f) OrElse Not f.Visible Then Continue For
            known.Add(f)
            If answers.Count = 0 Then
                unexpected.Add(TextOf(f))
                f.DialogResult = DialogResult.Cancel
            Else
                Try
                    Dim r = answers.Dequeue()(f)
                    If r <> DialogResult.None Then f.DialogResult = r
                Catch ex As Exception
                    unexpected.Add(TextOf(f) & ": " & ex.Message)
                    f.DialogResult = DialogResult.Cancel
                End Try
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
        Assert.True(unexpected.Count = 0, "unexpected dialog or failed answer: " & String.Join(" | ", unexpected))
        Assert.True(answers.Count = 0, answers.Count & " dialog(s) never opened")
    End Sub
End Class

''' <summary>
''' A socat pty pair in a temp folder: Program is the program's end; the device stand-in runs on
''' the other end unless told not to.
''' </summary>
Public NotInheritable Class Line
    Implements IDisposable
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "a424af-t" & Guid.NewGuid().ToString("N").Substring(0, 8))
    Public ReadOnly Property Program As String = Dir & "/program"
    Public ReadOnly Property DeviceEnd As String = Dir & "/device"
    Private ReadOnly procs As New List(Of Process)

    Public Sub New(Optional standIn As Boolean = True)
        Directory.CreateDirectory(Dir)
        Start("socat", "pty,link=" & DeviceEnd & ",raw,echo=0 pty,link=" & Program & ",raw,echo=0")
        Dim sw = Stopwatch.StartNew()
        Do Until File.Exists(Program) AndAlso File.Exists(DeviceEnd)
            If sw.ElapsedMilliseconds > 10000 Then Throw New TimeoutException("socat made no pty pair")
            Thread.Sleep(10)
        Loop
        If standIn Then
            Dim p = Start("mono", Path.Combine(Base, "DeviceStandIn.exe") & " " & DeviceEnd)
            Assert.StartsWith("device stand-in", p.StandardOutput.ReadLine())
        End If
    End Sub

    Private Function Start(exe As String, args As String) As Process
        Dim p = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        procs.Add(p)
        Return p
    End Function

    ''' <summary>What the device holds: count slots from first, read over the program's end.</summary>
    Public Function Slots(first As Integer, count As Integer) As Single()
        Dim val() As Byte = Nothing
        Exchange(1, New Byte() {CByte(first), CByte(count)}, val)
        Return Enumerable.Range(0, count).Select(Function(i) BitConverter.ToSingle(val, i * 4)).ToArray()
    End Function

    ''' <summary>Sets device slots behind the program's back.</summary>
    Public Sub SetSlots(first As Integer, ParamArray values() As Single)
        Dim data = {CByte(first), CByte(values.Length)}.Concat(values.SelectMany(Function(v) BitConverter.GetBytes(v))).ToArray()
        Exchange(2, data, Nothing)
    End Sub

    Private Sub Exchange(cmd As Byte, data() As Byte, ByRef val() As Byte)
        Using sp As New IO.Ports.SerialPort(Program)
            sp.Open()
            Assert.True(New IOSerial.clComPort(sp).SendRec(&HFF, val, cmd, data, 1000, 3, True, 10), "device did not answer")
            sp.Close()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In procs
            Try
                p.Kill()
                p.WaitForExit(2000)
            Catch
            End Try
        Next
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' The program's main window as the start makes it (New Form1 and Show, which reads settings.ini),
''' with its device's finish events recorded.
''' </summary>
Public NotInheritable Class Main
    Implements IDisposable
    Public ReadOnly F As A_424AF.Form1
    Public ReadOnly Dev As clDevice
    Private ReadOnly finished As New List(Of KeyValuePair(Of clDevice.eCMD, DialogResult))

    Public Sub New(port As String, Optional connect As Boolean = False, Optional extra As String = "")
        Settings(port, connect, extra)
        F = New A_424AF.Form1()
        F.Show()
        Dev = F.M(Of clDevice)("device")
        AddHandler Dev.EventFinish, Sub(c, r) finished.Add(New KeyValuePair(Of clDevice.eCMD, DialogResult)(c, r))
    End Sub

    ''' <summary>Pumps until the device reports cmd finished (each report is taken once); returns its result.</summary>
    Public Function WaitFor(cmd As clDevice.eCMD) As DialogResult
        Until(Function() finished.Any(Function(x) x.Key = cmd), "EventFinish " & cmd.ToString())
        Dim i = finished.FindIndex(Function(x) x.Key = cmd)
        Dim r = finished(i).Value
        finished.RemoveAt(i)
        Return r
    End Function

    Public Function C(Of T)(name As String) As T
        Return F.M(Of T)(name)
    End Function

    Public Sub Click(name As String)
        F.M(Of ToolStripButton)(name).PerformClick()
    End Sub

    Public Function Label(name As String) As String
        Return F.M(Of ToolStripItem)(name).Text
    End Function

    Public Function Sensor(n As Integer) As Tarirovka.UserControl1
        Return F.M(Of Tarirovka.UserControl1)("sensor" & n)
    End Function

    ''' <summary>Connects through the toolbar and waits for the read of all slots.</summary>
    Public Sub Connect()
        Click("btnConnectUSB")
        Assert.Equal(DialogResult.OK, WaitFor(clDevice.eCMD.ReadAll))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dev.ThreadValuesStatus = False
        Until(Function() Not Dev.IsProgress, "end of exchange")
        F.Dispose()
    End Sub
End Class

''' <summary>Drives a calibration panel (UserControl1) through its own controls.</summary>
Public Module Panel
    ''' <summary>Adds one reading per frequency, as the operator does with the measured frequency shown.</summary>
    <Extension> Public Sub AddPoints(s As Tarirovka.UserControl1, stepBulk As Decimal, ParamArray freqs() As Integer)
        s.StepBulk = stepBulk
        For Each f In freqs
            s.Freq = f.ToString()
            s.M(Of Button)("btnAdd1").PerformClick()
        Next
    End Sub

    <Extension> Public Sub Press(s As Control, button As String)
        s.M(Of Button)(button).PerformClick()
    End Sub

    ''' <summary>The table as rows of (frequency, volume).</summary>
    <Extension> Public Function Rows(s As Tarirovka.UserControl1) As String
        Return String.Join(";", s.Val.Rows.Cast(Of Tarirovka.DataSet1.tblDataRow).Select(Function(r) r.Freq & "/" & r.Bulk))
    End Function

    ''' <summary>The chart's points (frequency/cumulative volume).</summary>
    <Extension> Public Function Chart(s As Tarirovka.UserControl1) As String
        Dim c = s.CGraph1.GetChart("Graph1")
        Return String.Join(";", Enumerable.Range(0, c.idx).Select(Function(i) c.Series(0, i) & "/" & c.Series(1, i)))
    End Function
End Module
