Imports System.IO
Imports Device
Imports Device.clDevice
Imports Device.clDeviceInfo
Imports Xunit

''' <summary>The Device library: its calls the window does not use, clDeviceInfo's rules, dtohc.</summary>
Public Class DeviceTests

    <Fact> Public Sub SimpleCommand_AndSaveConfig()
        Using line As New Line()
            Run(Sub()
                    Settings(line.Program)
                    Using host As New Form
                        host.Show()
                        Dim dev As New clDevice(host, New RWini.clRWini)
                        Dim done As New List(Of eCMD), res As New List(Of DialogResult)
                        AddHandler dev.EventFinish, Sub(c, r)
                                                        done.Add(c)
                                                        res.Add(r)
                                                    End Sub
                        ' Detection must finish first. It is the first of the two OK results
                        ' asserted below.
                        dev.RUN(eCMD.DetectDevice)
                        Until(Function() done.Contains(eCMD.DetectDevice))
                        dev.SetCommand(2, New Byte() {28, 1}.Concat(BitConverter.GetBytes(33.0F)).ToArray())
                        dev.RUN(eCMD.Simple)
                        Until(Function() done.Count = 2)
                        Assert.Equal("OK OK", String.Join(" ", res))
                        Assert.Equal(New Byte() {28, 1}, dev.RecCommand)
                        dev.SetCommand(1, New Byte() {28, 2})
                        dev.RUN(eCMD.Simple)
                        Until(Function() done.Count = 3)
                        Assert.Equal(BitConverter.GetBytes(33.0F).Concat(BitConverter.GetBytes(500.0F)), dev.RecCommand)

                        Dim file = Path.Combine(line.Dir, "cfg.txt")
                        dev.DeviceProgram.KOEF(28) = 33
                        dev.DeviceProgram.SaveConfig(file)
                        Dim text = IO.File.ReadAllText(file)
                        Assert.Equal("A_424AF_V1", dev.DeviceProgram.GetValueForKey("DEVICE", text))
                        ' A coefficient is saved under the key K plus its index, written as the
                        ' text 3.300000E+001. A key absent from the file gives Nothing.
                        Assert.Equal("3.300000E+001", dev.DeviceProgram.GetValueForKey("K28", text))
                        Assert.Null(dev.DeviceProgram.GetValueForKey("MISSING", text))
                    End Using
                End Sub)
        End Using
    End Sub

    <Fact> Public Sub DeviceInfo_FromDetectionAnswer()
        ' Name and firmware are split at "/". Without "/", as in "!A-224F_V1", the firmware reads
        ' "?".
        Dim v3 As New clDeviceInfo("!A-424AF_V3/2.3")
        Assert.Equal({"A-424AF_V3", "2.3"}, {v3.GetName, v3.GetFirmware})
        Assert.Equal(eDevices.A_224AF_V3, v3.GetTypeDevice)
        Assert.Equal({eFunction.Частотный_Выход, eFunction.Аналоговый_Выход, eFunction.USART, eFunction.Аналоговый_Вход}, v3.GetFunction)
        Assert.Equal(4, v3.GetFrequencyInputs)
        Dim f1 As New clDeviceInfo("!A-224F_V1")
        Assert.Equal({"A-224F_V1", "?"}, {f1.GetName, f1.GetFirmware})
        Assert.Equal({eFunction.Частотный_Выход}, f1.GetFunction)
        Assert.Equal(2, f1.GetFrequencyInputs)
        ' An answer with an unrecognised name gives type NONE, an empty name and only the function
        ' Отключены.
        Dim none As New clDeviceInfo("!B-999/1.0")
        Assert.Equal(eDevices.NONE, none.GetTypeDevice)
        Assert.Equal("", none.GetName)
        Assert.Equal({eFunction.Отключены}, none.GetFunction)
    End Sub

    <Fact> Public Sub DeviceInfo_ChangeFlags_AndReset()
        Dim d As New clDeviceInfo("")
        d.Reset(False)
        ' Writing back the value already held sets no flag. KOEF(40, False) changes the value
        ' without flagging it.
        d.KOEF(28) = d.KOEF(28)
        d.KOEF(40, False) = 5
        Assert.False(d.IsChangeGlobal Or d.IsChangeKoef(28) Or d.IsChangeKoef(40))
        Assert.Equal(5.0F, d.KOEF(40))
        d.KOEF(29) = 700
        d.KOEF(31) = 800
        ' IsChangeGlobal stays True while any flag is set. Clearing 29 alone leaves 31 flagged,
        ' and only after 31 is cleared does it turn False.
        Assert.True(d.IsChangeKoef(29) And d.IsChangeKoef(31) And d.IsChangeGlobal)
        Assert.False(d.IsChangeKoef(30))
        d.Reset(False, 29)
        Assert.True(d.IsChangeGlobal)
        d.Reset(False, 31)
        Assert.False(d.IsChangeGlobal)
        d.Reset(True)
        ' Reset(True) flags all 61 slots, 0 to 60, as changed.
        Assert.True(Enumerable.Range(0, 61).All(Function(i) d.IsChangeKoef(i)) And d.IsChangeGlobal)
    End Sub

    <Fact> Public Sub Dtohc_GivesExactlyLenHexDigits()
        Dim dev As New clDevice(Nothing, Nothing)
        ' By default two hex digits are kept, the lowest ones, so &H1234 gives "34" and -1 gives
        ' "FF". A length of 4 pads &HAB to "00AB".
        Assert.Equal({"FF", "05", "34", "FF", "00AB"}, {dev.dtohc(255), dev.dtohc(5), dev.dtohc(&H1234), dev.dtohc(-1), dev.dtohc(&HAB, 4)})
    End Sub
End Class
