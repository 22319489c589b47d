Imports System.IO
Imports Device
Imports Device.clDevice
Imports Xunit

''' <summary>
''' The window's jobs, each driven through Form1's own controls with the device stand-in on the
''' other end of a pty, its dialogs answered by the test.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Two windows on one line: the first is built without connect and must stay unconnected, and
    ''' the second, built with connect:=True and a BAUDRATE setting, must run the full read on its
    ''' own and open the port at the configured rate.
    ''' </summary>
    <Fact> Public Sub Start_ReadsSettings_ConnectsOnlyWhenSet()
        Using line As New Line()
            Run(Sub()
                    Using w As New Main(line.Program)
                        Assert.Equal("Устройство не подключено", w.Label("lblDevice"))
                    End Using
                    Using w As New Main(line.Program, connect:=True, extra:="BAUDRATE=19200")
                        ' Connecting at start ends with a ReadAll exchange, so the labels are
                        ' checked only after it reports OK, since that read is what fills them.
                        Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.ReadAll))
                        Assert.Equal("A-424AF_V1", w.Label("lblDevice"))
                        Assert.Equal(line.Program, w.Label("lblPort"))
                        ' The rate comes from the BAUDRATE=19200 line passed as extra rather than
                        ' the 9600 default, which shows the settings are read before the port is
                        ' opened.
                        Assert.Equal(19200, w.Dev.comport.Port.BaudRate)
                    End Using
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Slots set on the line before connecting must show up in the panels: slot 24 as sensor 1's
    ''' capacity and slots 28..30 as the interval and the input frequency range.
    ''' </summary>
    <Fact> Public Sub Connect_ShowsDevice_FillsPanelsFromSlots()
        Using line As New Line()
            ' Slot 24 holds sensor 1's capacity, and 123.5 comes back on the sensor panel with two
            ' decimals as "123.50".
            line.SetSlots(24, 123.5F)
            ' Consecutive values from slot 28 on: 7 into 28, 600 into 29 and 2200 into 30.
            line.SetSlots(28, 7, 600, 2200)
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        Assert.Equal("A-424AF_V1", w.Label("lblDevice"))
                        ' The protocol version is the part of the identity answer after the slash,
                        ' as the logged answer "!A-424AF_V1/1.0" shows.
                        Assert.Equal("1.0", w.Label("tsProtokolV"))
                        Assert.Equal(line.Program, w.Label("lblPort"))
                        Assert.Equal(7D, w.C(Of NumericUpDown)("NUD_Tizm").Value)
                        Assert.Equal(600D, w.C(Of NumericUpDown)("NUD_Fmin_in").Value)
                        Assert.Equal(2200D, w.C(Of NumericUpDown)("NUD_Fmax_in").Value)
                        Assert.Equal("123.50", w.Sensor(1).FullBak)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub Connect_NoDeviceAnswering_SaysNotConnected()
        ' With standIn:=False nothing answers on the line, so detection must end with a result
        ' other than OK.
        Using line As New Line(standIn:=False)
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Click("btnConnectUSB")
                        Assert.NotEqual(DialogResult.OK, w.WaitFor(eCMD.DetectDevice))
                        Assert.Equal("Устройство не подключено", w.Label("lblDevice"))
                        ' The tool strip is taken away during an exchange, and a failed detection
                        ' still has to give it back.
                        Assert.True(w.C(Of ToolStrip)("ToolStrip1").Enabled)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub WriteAll_AfterPanelEdit_WritesTheChangedSlot()
        Using line As New Line()
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        ' Only slot 28 is edited in the program while slot 30 changes on the
                        ' device, so a write that sent every slot would replace 2000 with the
                        ' program's older value.
                        line.SetSlots(30, 2000) ' unchanged in the program: must stay as the device has it
                        w.C(Of NumericUpDown)("NUD_Tizm").Value = 20
                        ' Editing a panel value marks the program as changed, which enables Apply,
                        ' and the finished write disables it again.
                        Assert.True(w.C(Of ToolStripButton)("btnApply").Enabled)
                        w.Click("btnApply")
                        Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.WriteAll))
                        ' Slots 28..30 after the write: 20 from the edit, 500 as read at connect
                        ' and 2000 as set on the device.
                        Assert.Equal({20.0F, 500, 2000}, line.Slots(28, 3))
                        Assert.False(w.C(Of ToolStripButton)("btnApply").Enabled)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub Verify_MarksTheOneDifferingSlot()
        Using line As New Line()
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        ' After connecting, program and device agree, so changing slot 31 on the
                        ' device alone leaves exactly one row to mark.
                        line.SetSlots(31, 700)
                        Dim marked As New List(Of String)
                        Dim rows = 0
                        ' The verify form has a row label "r"+index and a device value label
                        ' "_k"+index per slot; the handler walks indices 0..60, skips those
                        ' without a row, and records every row whose text is not "ОК" as index,
                        ' mark and device value.
                        Using d As New Dialogs(Function(f)
                                                   For i = 0 To 60
                                                       Dim r = f.Controls.Find("r" & i, False)
                                                       If r.Length = 0 Then Continue For
                                                       rows += 1
                                                       If r(0).Text <> "ОК" Then marked.Add(i & " " & r(0).Text & " " & f.Controls("_k" & i).Text)
                                                   Next
                                                   Return DialogResult.OK
                                               End Function)
                            w.Click("tbnVerifyAll")
                            Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.VerifyAll))
                        End Using
                        ' More than 30 rows proves the form was filled, so the marked list cannot
                        ' pass merely because no rows were found.
                        Assert.True(rows > 30, rows & " rows")
                        ' Slot 31 must be marked "!!!" with the device's 700, and no other row may
                        ' be marked.
                        Assert.Equal({"31 !!! 700"}, marked)
                        Assert.True(w.C(Of ToolStrip)("ToolStrip1").Enabled)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub Stream_ShowsMeasurements_ThenStops()
        Using line As New Line()
            line.SetSlots(5, 42) ' sensor 1 calibration constant: volume 42 at any frequency
            line.SetSlots(11, 50) ' sensor 2: volume 50, but its capacity (slot 25) stays 0
            line.SetSlots(24, 84) ' only sensor 1 flagged: output at 42 / 84 of its range
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        ' F_sensor1 shows sensor 1's measured frequency while the stream runs and
                        ' is cleared once it stops.
                        Dim f1 = w.C(Of Label)("F_sensor1")
                        w.Click("btnStream")
                        Assert.Equal("Откл. измерение", w.Label("btnStream"))
                        ' Values arrive asynchronously, so Until polls the label rather than
                        ' reading it once.
                        Until(Function() f1.Text <> "", "measured values")
                        Dim freq = Double.Parse(f1.Text)
                        Assert.InRange(freq, 100, 3000)
                        ' Slot 5 is sensor 1's constant term, so with its other coefficients at
                        ' zero the volume is 42 at any frequency.
                        Assert.Equal("42.0", w.C(Of Label)("C_sensor1").Text)
                        Dim outCH = w.C(Of Label)("OutCH")
                        Until(Function() outCH.Text <> "", "frequency output")
                        Assert.Equal(1500.0.ToString("N1"), outCH.Text) ' 500 + (2500 - 500) * 42 / 84
                        ' The sensor panel must show the same frequency text as the main window's
                        ' label.
                        Assert.Equal(f1.Text, w.Sensor(1).Freq)
                        w.Click("btnStream")
                        ' Stopping is a ThreadValuesOnOff exchange, and the cleared label and
                        ' restored caption are checked only after it reports OK.
                        Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.ThreadValuesOnOff))
                        Assert.Equal("", f1.Text)
                        Assert.Equal("Включить измерение", w.Label("btnStream"))
                        ' IsProgress false means no exchange is left running after the stop.
                        Assert.False(w.Dev.IsProgress)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub Calibration_FillAndDrain_TrendIntoSlots_FormulaShown()
        Run(Sub()
                ' With the port "none" no device is involved, and the calibration lands only in
                ' the program's slots.
                Using w As New Main("none")
                    Dim s = w.Sensor(1), p = w.Dev.DeviceProgram
                    ' Exp = 1 asks for a first-degree trend, so two coefficients come back.
                    s.Exp = 1
                    s.AddPoints(10, 100, 200, 300) ' fill: 0, +10, +10 -> volume = 0.1 f - 10
                    ' Trace: cumulative volumes 0, 10 and 20 at 100, 200 and 300 fit volume = 0.1
                    ' f − 10, so slot 5 (x^0) gets −10, slot 4 (x^1) gets 0.1 and slot 24 takes
                    ' the total 20.
                    s.Press("btnCalculate1")
                    Assert.Equal(-10, p.KOEF(5), 3)
                    Assert.Equal(0.1, p.KOEF(4), 5)
                    Assert.Equal(20.0F, p.KOEF(24))
                    Dim lines As String() = Nothing
                    Using d As New Dialogs(Function(f)
                                               ' The coefficient dialog lists one line per power,
                                               ' lowest first, as "x^k = value".
                                               lines = f.M(Of TextBox)("txtKoef").Lines
                                               Return DialogResult.OK
                                           End Function)
                        s.Press("btnKoef1")
                    End Using
                    Assert.Equal(2, lines.Length)
                    Assert.Equal(-10, Double.Parse(lines(0).Replace("x^0 = ", "")), 3)
                    Assert.Equal(0.1, Double.Parse(lines(1).Replace("x^1 = ", "")), 5)

                    Using d As New Dialogs(Function(f) DialogResult.No) ' save the fill table first? No
                        ' Switching to drain starts an empty table, and the answer No declines
                        ' saving the fill table first.
                        s.rb_sliv.PerformClick()
                    End Using
                    ' Drain rows run from full downwards, yet the trend still sees volumes 0, 5
                    ' and 10 at 100, 200 and 300, which gives 0.05 f − 5 and a total of 10.
                    s.AddPoints(5, 300, 200, 100) ' drain from full: 5 out after 300 and after 200
                    s.Press("btnCalculate1")
                    Assert.Equal(-5, p.KOEF(5), 3)
                    Assert.Equal(0.05, p.KOEF(4), 5)
                    Assert.Equal(10.0F, p.KOEF(24))
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub SensorWrite_AskedAndConfirmed_WritesItsSlots()
        Using line As New Line()
            ' Slots 0..6 start at 9 so both the written zeros and the untouched slot 6 can be told
            ' apart.
            line.SetSlots(0, 9, 9, 9, 9, 9, 9, 9)
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        Dim s = w.Sensor(1)
                        s.Exp = 1
                        s.AddPoints(10, 100, 200, 300)
                        Dim question = ""
                        Using d As New Dialogs(Function(f)
                                                   ' The question text is kept so the test can check
                                                   ' that the Yes answer confirmed a coefficient write.
                                                   question = TextOf(f)
                                                   Return DialogResult.Yes
                                               End Function)
                            s.Press("btnWrite")
                        End Using
                        Assert.Contains("записать коэффициенты", question)
                        Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.WriteKoef))
                        ' Slots 0..5 hold sensor 1's coefficients from the highest power down: the
                        ' four unused powers are written as 0, slot 4 gets 0.1 and slot 5 gets
                        ' −10.
                        Dim k = line.Slots(0, 6)
                        Assert.Equal({0.0F, 0, 0, 0}, k.Take(4))
                        Assert.Equal(0.1, k(4), 5)
                        Assert.Equal(-10, k(5), 3)
                        Assert.Equal(20.0F, line.Slots(24, 1)(0))
                        Assert.Equal(9.0F, line.Slots(6, 1)(0)) ' sensor 2 untouched
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub SaveAll_ThenOpen_RestoresTables_MissingSectionRefused()
        Run(Sub()
                ' The first window writes every sensor table to one file, a fresh window reads it
                ' back, and then a file without a [3] section is offered.
                Dim file = NewFile("all.txt"), bad = NewFile("bad.txt")
                Dim saved1 = "", saved2 = ""
                Using w As New Main("none", extra:="GCF_PATH=" & Path.GetDirectoryName(file) & "/")
                    w.Sensor(1).AddPoints(10, 100, 200)
                    ' Sensor 2 is switched to drain before its points are added, so the reopened
                    ' window must show drain again for it.
                    w.Sensor(2).rb_sliv.PerformClick()
                    w.Sensor(2).AddPoints(5, 900, 800, 700)
                    saved1 = w.Sensor(1).Rows()
                    saved2 = w.Sensor(2).Rows()
                    Using d As New Dialogs(FileAnswer(file))
                        w.Click("btnSave")
                    End Using
                End Using
                Using w As New Main("none")
                    Using d As New Dialogs(FileAnswer(file))
                        w.Click("btnOpen")
                    End Using
                    Assert.Equal(saved1, w.Sensor(1).Rows())
                    Assert.Equal(saved2, w.Sensor(2).Rows())
                    Assert.True(w.Sensor(2).rb_sliv.Checked)
                    ' Sensor 3 was never filled and must stay empty after the open.
                    Assert.Equal("", w.Sensor(3).Rows())

                    ' The file has sections [1], [2] and [4] but no [3]; [1] holds one
                    ' tab-separated row and [2] none.
                    IO.File.WriteAllText(bad, "[1]" & vbCrLf & "1" & vbTab & "5" & vbTab & "0" & vbCrLf & "[2]" & vbCrLf & "[4]" & vbCrLf)
                    Dim msg = ""
                    Using d As New Dialogs(FileAnswer(bad), Function(f)
                                                                msg = TextOf(f)
                                                                Return DialogResult.OK
                                                            End Function)
                        w.Click("btnOpen")
                    End Using
                    ' A missing third section is reported, and the whole file is refused, leaving
                    ' the tables from the good file as they were.
                    Assert.Equal("Нет данных для третьего датчика!", msg)
                    Assert.Equal(saved1, w.Sensor(1).Rows())
                    Assert.Equal(saved2, w.Sensor(2).Rows())
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub SensorTable_SaveThenOpen()
        Run(Sub()
                Dim file = NewFile("s1.txt"), saved = ""
                Using w As New Main("none")
                    Dim s = w.Sensor(1)
                    s.rb_sliv.PerformClick()
                    ' Drain with 20 per step at 2000, 1500 and 1000 gives a cumulative chart of 0,
                    ' 20 and 40 from the lowest frequency up.
                    s.AddPoints(20, 2000, 1500, 1000)
                    saved = s.Rows()
                    Using d As New Dialogs(FileAnswer(file))
                        s.Press("btnSave")
                    End Using
                    Dim locked = NewFile("locked.txt"), msg = ""
                    ' The FileStream opened with FileShare.None holds the file so the save must
                    ' fail; the first handler answers the save dialog and the second catches the
                    ' error message.
                    Using other As New FileStream(locked, FileMode.Create, FileAccess.ReadWrite, FileShare.None),
                          d As New Dialogs(Function(f)
                                               ' With the overwrite prompt off, the dialog takes
                                               ' the existing file without asking again.
                                               f.M(Of SaveFileDialog)("owner").OverwritePrompt = False ' replace it
                                               Return FileAnswer(locked)(f)
                                           End Function,
                                           Function(f)
                                               msg = TextOf(f)
                                               Return DialogResult.OK
                                           End Function)
                        s.Press("btnSave") ' the file is held by another program: the error is shown
                    End Using
                    ' The error message must name the file that could not be written.
                    Assert.Contains(Path.GetFileName(locked), msg)
                End Using
                Using w As New Main("none")
                    Dim s = w.Sensor(1)
                    Using d As New Dialogs(FileAnswer(file))
                        s.Press("btnOpen")
                    End Using
                    Assert.Equal(saved, s.Rows())
                    ' Opening restores the drain mode along with the rows.
                    Assert.True(s.rb_sliv.Checked)
                    Assert.Equal("1000/0;1500/20;2000/40", s.Chart())
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub Default_TwiceConfirmed_WritesFactoryValues()
        Using line As New Line()
            ' Slot 5 is set to 42 so the factory write has a nonzero value to replace.
            line.SetSlots(5, 42)
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        Dim asked As New List(Of String)
                        ' Each dialog's text is collected, and exactly two dialogs must appear
                        ' before the write runs.
                        Using d As New Dialogs(Function(f)
                                                   asked.Add(TextOf(f))
                                                   Return DialogResult.Yes
                                               End Function,
                                               Function(f)
                                                   asked.Add(TextOf(f))
                                                   Return DialogResult.OK
                                               End Function)
                            w.Click("btnDefault")
                        End Using
                        Assert.Equal(2, asked.Count)
                        Assert.Equal(DialogResult.OK, w.WaitFor(eCMD.WriteAll))
                        ' Factory values: slot 5 back to 0, then slots 28..35 as 1, 500, 1500,
                        ' 500, 1500, 0, 0 and 1.
                        Assert.Equal({0.0F, 1, 500, 1500, 500, 1500, 0, 0, 1}, line.Slots(5, 1).Concat(line.Slots(28, 8)))
                        ' The panels take the factory values too, not only the device.
                        Assert.Equal(1500D, w.C(Of NumericUpDown)("NUD_Fmax_in").Value)
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub Options_AcceptedValuesStoredInSettings()
        Run(Sub()
                Using w As New Main("/dev/ttyX9")
                    Using d As New Dialogs(Function(f)
                                               ' The handler sets the controls and presses OK
                                               ' itself, so it returns None rather than a result.
                                               f.M(Of ComboBox)("BaudRate").SelectedItem = "19200"
                                               f.M(Of CheckBox)("chkStartDevice").Checked = True
                                               f.M(Of Button)("btnOK").PerformClick()
                                               Return DialogResult.None
                                           End Function)
                        w.Click("btnOptions")
                    End Using
                End Using
                ' A new clRWini reads the stored settings, so the values must have been written
                ' out, not just held by the dialog.
                Dim rw As New RWini.clRWini
                Assert.Equal("19200", rw.BAUDRATE)
                Assert.Equal("True", rw.CONNECT_TO_START)
                ' The port is the one the window was opened with, and STOPBITS keeps its default.
                Assert.Equal("/dev/ttyX9", rw.PORT)
                Assert.Equal("One", rw.STOPBITS)
            End Sub)
    End Sub

    <Fact> Public Sub About_ShowsVersion()
        Run(Sub()
                Using w As New Main("none")
                    Dim shown = ""
                    Using d As New Dialogs(Function(f)
                                               shown = f.M(Of Label)("lblVersion").Text
                                               Return DialogResult.OK
                                           End Function)
                        w.Click("btnDeviceInfo")
                    End Using
                    ' The dialog shows the version of the assembly that holds Form1, after the
                    ' "Версия: " prefix.
                    Assert.Equal("Версия: " & GetType(A_424AF.Form1).Assembly.GetName().Version.ToString(), shown)
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub Log_HoldsTheExchange()
        Dim log = Path.Combine(Base, "log.txt")
        ' Deleting the log first means everything read afterwards comes from this one connect.
        File.Delete(log)
        Using line As New Line()
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                    End Using
                End Sub)
        End Using
        ' The log is read only after the window and the line have been disposed.
        Dim text = File.ReadAllText(log)
        ' Lines starting with ">" are what was sent and "<" what was received: the detect request
        ' and then the identity answer.
        Assert.Contains("> $00M", text)
        Assert.Contains("< !A-424AF_V1/1.0", text)
        Assert.Contains("> FF 01 02 00 10 12", text) ' read slots 0-15
        Assert.Contains("< 01 01 40 ", text)        ' 16 slots from address 1
    End Sub

    <Fact> Public Sub Close_RefusedDuringExchange()
        Using line As New Line()
            Run(Sub()
                    Using w As New Main(line.Program)
                        w.Connect()
                        w.Click("btnStream")
                        Dim msg = ""
                        Using d As New Dialogs(Function(f)
                                                   msg = TextOf(f)
                                                   Return DialogResult.OK
                                               End Function)
                            ' Closing while the stream runs shows a message, and the form must
                            ' stay visible and undisposed.
                            w.F.Close()
                        End Using
                        Assert.Contains("не может быть закрыта", msg)
                        Assert.True(w.F.Visible AndAlso Not w.F.IsDisposed)
                        w.Click("btnStream")
                        ' Once the stream has stopped and its exchange is done, Close goes through
                        ' and disposes the form.
                        w.WaitFor(eCMD.ThreadValuesOnOff)
                        w.F.Close()
                        Assert.True(w.F.IsDisposed)
                    End Using
                End Sub)
        End Using
    End Sub
End Class
