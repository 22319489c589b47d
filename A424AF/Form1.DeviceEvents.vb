' Reacts to events raised by the form's device object and keeps the window in step with it. When a
' command finishes, device_EventFinish updates the controls for that command; on failure it resets
' the window to the not-connected state. A successful DetectDevice sets up the window for the
' detected device type and its function list, then starts ReadAll. When ReadAll finishes, the
' window is filled from the read data and the panels are enabled again. device_ValuesEvent reads
' the KOEF array of DeviceDevice on each measurement reply and fills the value labels, status
' colours and computed outputs; the other handlers forward progress text, progress bar style and
' change flags to the window.
Imports Device.clDeviceInfo

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Событие 'закончилась команда работы с устройством'
    ''' </summary>
    ''' <param name="CMD">Какая команда работы</param>
    ''' <param name="Rezult">Ответ команды [0 - ОК, 1 - не ОК]</param>
    Private Sub device_EventFinish(ByVal CMD As Global.Device.clDevice.eCMD, _
                                   ByVal Rezult As DialogResult) _
        Handles device.EventFinish
        ' Only DialogResult.OK counts as success; any other result, whatever the command, goes to
        ' the Else branch at the bottom.
        If Rezult = DialogResult.OK Then
            Dim tmp As Single
            ' A command not listed here changes nothing in the window except the btnApply state
            ' set after End Select.
            Select Case CMD
                Case Global.Device.clDevice.eCMD.DetectDevice
                    ' The interface is always shown as USB, and the port name is taken from the
                    ' open serial port object.
                    tsInterface.Text = "USB"
                    lblPort.Text = device.comport.Port.PortName
                    lblDevice.Text = device.DeviceProgram.GetName
                    tsProtokolV.Text = device.DeviceProgram.GetFirmware

                    ' A group or output is enabled only if its function appears in GetFunction.
                    GB_F.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.Частотный_Выход) > -1
                    GB_USART.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.USART) > -1
                    OutCH.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.Частотный_Выход) > -1
                    lblOutCH.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.Частотный_Выход) > -1
                    OutA.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.Аналоговый_Выход) > -1
                    lblOutA.Enabled = Array.IndexOf(device.DeviceProgram.GetFunction, eFunction.Аналоговый_Выход) > -1

                    ' cnt is the 1-based number of the tab page, compared against the number of
                    ' frequency inputs the device reports.
                    Dim cnt As Integer = 1
                    ' Every control on every page is enabled first, so pages disabled for an
                    ' earlier device with fewer inputs become usable again. Example: with 2 inputs
                    ' and 4 pages, pages 1 and 2 stay enabled and the controls on pages 3 and 4
                    ' are disabled.
                    For Each TabPage As TabPage In TabControl1.TabPages
                        For Each Control As Control In TabPage.Controls
                            Control.Enabled = True
                        Next
                        If cnt > device.DeviceDevice.GetFrequencyInputs Then 'отключение недоступных вкладок
                            For Each Control As Control In TabPage.Controls
                                Control.Enabled = False
                            Next
                        End If
                        cnt += 1
                    Next

                    ' Only A_555 and the three A_424 types listed here set the channel 3 and 4
                    ' fields; any other type leaves them as they were. Their Enabled state later
                    ' decides whether device_ValuesEvent writes those fields.
                    Select Case device.DeviceDevice.GetTypeDevice
                        Case Global.Device.clDeviceInfo.eDevices.A_555
                            S3_name.Enabled = True
                            S4_name.Enabled = True
                            C_sensor3.Enabled = True
                            C_sensor4.Enabled = True
                            F_sensor3.Enabled = True
                            F_sensor4.Enabled = True

                        Case Global.Device.clDeviceInfo.eDevices.A_424AF, _
                             Global.Device.clDeviceInfo.eDevices.A_424D, _
                             Global.Device.clDeviceInfo.eDevices.A_424D_INV
                            S3_name.Enabled = False
                            S4_name.Enabled = False
                            C_sensor3.Enabled = False
                            C_sensor4.Enabled = False
                            F_sensor3.Enabled = False
                            F_sensor4.Enabled = False
                    End Select
                    'шкала графика и количество дел
                    If device.DeviceDevice.GetTypeDevice = eDevices.A_424UPT Or _
                       device.DeviceDevice.GetTypeDevice = eDevices.A_424UPT2 Then
                        ' For the two A_424UPT types each of the four sensor views gets a
                        ' frequency scale from 0 to 4096 with a step of 512, so the axis has 8
                        ' divisions. The old series is cleared and the curve redrawn with the new
                        ' scale.
                        With sensor1
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 4096 'MAX_FREQ_LEVEL_8_MKS
                            .CGraph1.StepX = 512
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor2
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 4096 'MAX_FREQ_LEVEL_8_MKS
                            .CGraph1.StepX = 512
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor3
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 4096 'MAX_FREQ_LEVEL_8_MKS
                            .CGraph1.StepX = 512
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor4
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 4096 'MAX_FREQ_LEVEL_8_MKS
                            .CGraph1.StepX = 512
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With

                    ElseIf device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then
                        'новый девайс (пока нет изменений!

                    Else
                        ' Every type other than the A_424UPT types and A_330A_C gets a 0 to 3000
                        ' frequency scale with a step of 500, which gives 6 divisions. A_330A_C
                        ' keeps its scale here and gets a voltage scale when ReadAll finishes.
                        With sensor1
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 3000 'MAX_FREQ_LEVEL_1MKS
                            .CGraph1.StepX = 500
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor2
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 3000 'MAX_FREQ_LEVEL_1MKS
                            .CGraph1.StepX = 500
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor3
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 3000 'MAX_FREQ_LEVEL_1MKS
                            .CGraph1.StepX = 500
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor4
                            .HEADER_Level.Text = "Частота, Гц"
                            .CGraph1.Xmax = 3000 'MAX_FREQ_LEVEL_1MKS
                            .CGraph1.StepX = 500
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
                            .TxtAxisX = "Частота, Гц"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N1"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                    End If
                    ' ReadAll is started only after the UI has been configured for the connected device.
                    device.RUN(Global.Device.clDevice.eCMD.ReadAll)

                ' ReadAll runs both after DetectDevice and on its own. For A_330A_C the sensor
                ' views switch from frequency to voltage using KOEF(55), which is only known once
                ' the read has finished.
                Case Global.Device.clDevice.eCMD.ReadAll
                    'кириллица
                    If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then
                        ' The value is appended to whatever lblDevice currently holds, which
                        ' DetectDevice set to the device name, and is shown with one decimal.
                        lblDevice.Text = lblDevice.Text & "[" & device.DeviceDevice.KOEF(55).ToString("f1") & "]"
                        tmp = device.DeviceDevice.KOEF(55)
                        ' A zero coefficient would give a zero-wide axis, so the local scale falls
                        ' back to 5 and an error message is shown. KOEF(55) itself is not changed.
                        If tmp = 0 Then
                            tmp = 5
                            MessageBox.Show("ВНИМАНИЕ!!! Коэффициент входного напряжения равен 0. Введите корректный коэффициент.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        'шкала графика и количество дел
                        With sensor1
                            ' The axis runs from 0 to tmp with a step of tmp * 0.125, giving 8
                            ' divisions. Example: tmp = 5 gives Xmax 5 and StepX 0.625. Values in
                            ' the grid use four decimals.
                            .HEADER_Level.Text = "Напряжение, В"
                            .CGraph1.Xmax = tmp
                            .CGraph1.StepX = tmp * 0.125
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Напряжение, В"
                            .TxtAxisX = "Напряжение, В"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N4"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor2
                            .HEADER_Level.Text = "Напряжение, В"
                            .CGraph1.Xmax = tmp
                            .CGraph1.StepX = tmp * 0.125
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Напряжение, В"
                            .TxtAxisX = "Напряжение, В"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N4"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor3
                            .HEADER_Level.Text = "Напряжение, В"
                            .CGraph1.Xmax = tmp
                            .CGraph1.StepX = tmp * 0.125
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Напряжение, В"
                            .TxtAxisX = "Напряжение, В"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N4"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                        With sensor4
                            .HEADER_Level.Text = "Напряжение, В"
                            .CGraph1.Xmax = tmp
                            .CGraph1.StepX = tmp * 0.125
                            .lblTemp.Enabled = False
                            .Temp.Enabled = False
                            .DataGridView1.Columns(1).HeaderText = "Напряжение, В"
                            .TxtAxisX = "Напряжение, В"
                            .DataGridView1.Columns(1).DefaultCellStyle.Format = "N4"
                            .CGraph1.ClearSeries()
                            .RefreshCurve()
                        End With
                    End If

                    ' FillDeviceInfo runs first and FillUI follows; both run before the Reset
                    ' calls below. FillUI is skipped when the program-side type is NONE.
                    device.FillDeviceInfo(device.DeviceDevice, device.DeviceProgram)
                    If device.DeviceProgram.GetTypeDevice <> eDevices.NONE Then
                        FillUI()
                    End If
                    ' Reset(False) is called on both the program-side and device-side data only
                    ' after they have been used to fill the window.
                    device.DeviceProgram.Reset(False)
                    device.DeviceDevice.Reset(False)

                    ' Each successful command that ends a sequence re-enables the panels.
                    ' DetectDevice does not, because it chains into ReadAll, which does.
                    enable_panels(True)

                Case Global.Device.clDevice.eCMD.VerifyAll
                    ' ShowDialog blocks until the verify window closes, so it is disposed and the
                    ' panels are re-enabled only after the user has closed it.
                    Dim frm As New frmVerify(device.DeviceDevice, device.DeviceProgram)
                    frm.ShowDialog()
                    frm.Dispose()
                    frm = Nothing
                    enable_panels(True)

                Case Global.Device.clDevice.eCMD.WriteAll
                    ' After a successful write the window is refilled from the program-side data,
                    ' as after ReadAll, unless its type is NONE.
                    If device.DeviceProgram.GetTypeDevice <> eDevices.NONE Then
                        FillUI()
                    End If
                    enable_panels(True)

                Case Global.Device.clDevice.eCMD.WriteKoef
                    enable_panels(True)

                ' When the measurement stream switch completes, the stream is marked off and every
                ' live reading is cleared. Text fields are emptied and backgrounds set to white,
                ' and each sensor view's Freq and Bak are set to "0".
                Case Global.Device.clDevice.eCMD.ThreadValuesOnOff
                    device.ThreadValuesStatus = False
                    btnStream.Text = "Включить измерение"
                    F_sensor1.Text = ""
                    F_sensor2.Text = ""
                    F_sensor3.Text = ""
                    F_sensor4.Text = ""
                    F_sensor1.BackColor = Color.White
                    F_sensor2.BackColor = Color.White
                    F_sensor3.BackColor = Color.White
                    F_sensor4.BackColor = Color.White
                    C_sensor1.Text = ""
                    C_sensor2.Text = ""
                    C_sensor3.Text = ""
                    C_sensor4.Text = ""
                    OutA.Text = ""
                    OutCH.Text = ""
                    OutH.Text = ""
                    OutH.BackColor = Color.White
                    sensor1.Freq = "0"
                    sensor2.Freq = "0"
                    sensor3.Freq = "0"
                    sensor4.Freq = "0"
                    sensor1.Bak = "0"
                    sensor2.Bak = "0"
                    sensor3.Bak = "0"
                    sensor4.Bak = "0"
                    C_all_sensorrs.Text = ""
                    enable_panels(True)
            End Select
            ' After any successful command, Apply is enabled only when the program-side data
            ' reports a global change.
            btnApply.Enabled = device.DeviceProgram.IsChangeGlobal
        Else
            ' A failed command of any kind puts the window in the disconnected state: the stream
            ' button offers to start measuring, Apply is disabled and the panels are enabled.
            btnStream.Text = "Включить измерение"
            lblDevice.Text = "Устройство не подключено"
            enable_panels(True)
            btnApply.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The device decides the progress bar style, for example marquee versus blocks; the handler
    ''' only copies it.
    ''' </summary>
    Private Sub device_ChangeStyleProgressBar(ByVal val As System.Windows.Forms.ProgressBarStyle) _
        Handles device.EventChangeStyleProgressBar
        pbProgress.Style = val
    End Sub

    ''' <summary>
    ''' Событие вывода сообщения статус бара
    ''' </summary>
    ''' <param name="str">Строка сообщения</param>
    ''' <param name="count">Текущее значение</param>
    ''' <param name="max_value">Максимальное значение</param>
    Private Sub device_MessageEvent(ByVal str As String, _
                                    ByVal count As Integer, _
                                    ByVal max_value As Integer) _
        Handles device.EventMessage
        ' Maximum is set before Value because ProgressBar.Value throws when it falls outside
        ' Minimum..Maximum. A count above the old maximum is accepted only once the new maximum is
        ' set. count must still lie between the bar's Minimum and max_value.
        lblInfo.Text = str

        With pbProgress
            .Maximum = max_value
            .Value = count
        End With
    End Sub

    ''' <summary>
    ''' Событие изменения выводимых значений
    ''' </summary>
    ''' <param name="val">[0 - не изменены][не 0 - изменены]</param>
    Private Sub device_ValueChanged(ByVal val As Boolean) Handles device.EventValueChanged
        ' This handler only switches Apply and Save on. A False value leaves them as they are;
        ' device_EventFinish recalculates btnApply after each command.
        If val Then
            btnApply.Enabled = True
            btnSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Событие ответа устройства (вывод значений измеряемых частот)
    ''' </summary>
    Private Sub device_ValuesEvent() Handles device.EventValues
        ' Window redrawing is suspended through the Win32 LockWindowUpdate call while many labels
        ' and colours change. The call at the end of the method with 0 releases it, so the two
        ' calls must stay paired.
        LockWindowUpdate(Me.Handle)

        Dim digit As Integer = 1        'знаки после запятой
        Dim OUT_AMP As Single           'Величина VVmax (в ВОЛЬТАХ)
        Dim OUT_A As Double             'Выходной 4-20мА

        ' The number of decimals depends on the type and on KOEF(28). For A_330A_C it is 4 when
        ' KOEF(28) is above 1 and 3 otherwise. For other types it is 2 above 10, 1 above 1 and 0
        ' otherwise. Example: KOEF(28) = 5 on a non-A_330A_C device gives "N1", so 123.456 shows
        ' as 123.5.
        If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then
            If device.DeviceDevice.KOEF(28) > 10 Then
                digit = 4
            ElseIf device.DeviceDevice.KOEF(28) > 1 Then
                digit = 4
            Else
                digit = 3
            End If
        Else
            If device.DeviceDevice.KOEF(28) > 10 Then
                digit = 2
            ElseIf device.DeviceDevice.KOEF(28) > 1 Then
                digit = 1
            Else
                digit = 0
            End If
        End If

        ' The sensor views get the raw KOEF(39..42) values. They are formatted before OUT_AMP and
        ' the possible change of digit below, so neither affects them.
        sensor1.Freq = device.DeviceDevice.KOEF(39).ToString("N" & digit.ToString)
        sensor2.Freq = device.DeviceDevice.KOEF(40).ToString("N" & digit.ToString)
        sensor3.Freq = device.DeviceDevice.KOEF(41).ToString("N" & digit.ToString)
        sensor4.Freq = device.DeviceDevice.KOEF(42).ToString("N" & digit.ToString)

        ' With OUT_AMP at 1.0 the F_sensor labels show the same numbers as the sensor views. Only
        ' A_424D_INV with a nonzero STP_LINE2 value scales them by KOEF(55) / 4095 and forces two
        ' decimals. Example: KOEF(55) = 10 and KOEF(39) = 2047.5 give 5.00.
        OUT_AMP = 1.0                   'Величина VVmax (в ВОЛЬТАХ)
        If device.DeviceDevice.GetTypeDevice = eDevices.A_424D_INV Then
            If device.DeviceDevice.KOEF(Const_Device.STP_LINE2) <> 0 Then 'учитываем коэффициент Ктоку при расчете
                OUT_AMP = device.DeviceDevice.KOEF(55) / 4095
                digit = 2
            End If
        End If

        'работаем все с вольтами и выводм также в вольтах
        F_sensor1.Text = (device.DeviceDevice.KOEF(39) * OUT_AMP).ToString("N" & digit.ToString)
        F_sensor2.Text = (device.DeviceDevice.KOEF(40) * OUT_AMP).ToString("N" & digit.ToString)
        ' Channels 3 and 4 are written only when DetectDevice left their fields enabled.
        If F_sensor3.Enabled Then F_sensor3.Text = (device.DeviceDevice.KOEF(41) * OUT_AMP).ToString("N" & digit.ToString)
        If F_sensor4.Enabled Then F_sensor4.Text = (device.DeviceDevice.KOEF(42) * OUT_AMP).ToString("N" & digit.ToString)
        ' Levels are always shown with one decimal, whatever digit was chosen above.
        C_sensor1.Text = device.DeviceDevice.KOEF(43).ToString("N1")
        C_sensor2.Text = device.DeviceDevice.KOEF(44).ToString("N1")
        If C_sensor3.Enabled Then C_sensor3.Text = device.DeviceDevice.KOEF(45).ToString("N1")
        If C_sensor4.Enabled Then C_sensor4.Text = device.DeviceDevice.KOEF(46).ToString("N1")
        ' Bak receives the label text. For a disabled channel this is whatever text the label last
        ' held, which is empty after ThreadValuesOnOff.
        sensor1.Bak = C_sensor1.Text
        sensor2.Bak = C_sensor2.Text
        sensor3.Bak = C_sensor3.Text
        sensor4.Bak = C_sensor4.Text
        ' The total adds all four levels KOEF(43..46) whether or not the channel is flagged,
        ' unlike the mean level below, which uses only flagged channels.
        C_all_sensorrs.Text = (device.DeviceDevice.KOEF(43) + _
                               device.DeviceDevice.KOEF(44) + _
                               device.DeviceDevice.KOEF(45) + _
                               device.DeviceDevice.KOEF(46)).ToString("N1")


        'Обновление статуса
        With device.DeviceDevice
            ' cnt counts flagged channels whose value lies outside the inclusive range
            ' KOEF(29)..KOEF(30). Example: with limits 100 and 200, a value of 250 turns the field
            ' pink and adds 1, while 200 stays green.
            Dim cnt As Integer = 0

            If .KOEF(24) > 0 Then
                ' For A_330A_C no range check is made: the colour and cnt are left unchanged for
                ' this channel, and the same holds for the other three channels.
                If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then

                Else
                    If .KOEF(39) >= .KOEF(29) And .KOEF(39) <= .KOEF(30) Then
                        F_sensor1.BackColor = Color.LightGreen
                    Else
                        F_sensor1.BackColor = Color.LightPink
                        cnt += 1
                    End If
                End If
            End If

            ' Channels 2, 3 and 4 repeat the check for channel 1, each with its own flag and value
            ' against the same shared limits.
            If .KOEF(25) > 0 Then
                If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then

                Else
                    If .KOEF(40) >= .KOEF(29) And .KOEF(40) <= .KOEF(30) Then
                        F_sensor2.BackColor = Color.LightGreen
                    Else
                        F_sensor2.BackColor = Color.LightPink
                        cnt += 1
                    End If
                End If
            End If

            If .KOEF(26) > 0 Then
                If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then

                Else
                    If .KOEF(41) >= .KOEF(29) And .KOEF(41) <= .KOEF(30) Then
                        F_sensor3.BackColor = Color.LightGreen
                    Else
                        F_sensor3.BackColor = Color.LightPink
                        cnt += 1
                    End If
                End If
            End If

            If .KOEF(27) > 0 Then
                If device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C Then

                Else
                    If .KOEF(42) >= .KOEF(29) And .KOEF(42) <= .KOEF(30) Then
                        F_sensor4.BackColor = Color.LightGreen
                    Else
                        F_sensor4.BackColor = Color.LightPink
                        cnt += 1
                    End If
                End If
            End If

            ' This runs after the range checks, so for these two types a STP_LINE2 value of
            ' exactly 1 turns all four fields green. cnt is not reset, so OutH below can still
            ' report an out-of-range channel.
            If (.KOEF(Const_Device.STP_LINE2) = 1) And (device.DeviceDevice.GetTypeDevice = eDevices.A_424D_INV Or device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C) Then
                F_sensor1.BackColor = Color.LightGreen
                F_sensor2.BackColor = Color.LightGreen
                F_sensor3.BackColor = Color.LightGreen
                F_sensor4.BackColor = Color.LightGreen
            End If

            '------- РАСЧЕТ СИГНАЛОВ -------
            'среднее по каналам
            Dim SumFreq As Single = .KOEF(24) + .KOEF(25) + .KOEF(26) + .KOEF(27)
            Dim DispersionCH = 0.0 'в лог. единицах
            ' Mean level over the enabled channels: the sum of KOEF(43..46) of the flagged channels
            ' divided by the sum of the flags KOEF(24..27). Flags 1,1,0,0 with levels 0.4,0.6,0,0
            ' give 1.0 / 2 = 0.5. With no flag set the value stays 0.
            If SumFreq <> 0 Then DispersionCH = (If(.KOEF(24) > 0, .KOEF(43), 0) + If(.KOEF(25) > 0, .KOEF(44), 0) + If(.KOEF(26) > 0, .KOEF(45), 0) + If(.KOEF(27) > 0, .KOEF(46), 0)) / SumFreq

            'Выходной 4-20мА
            If OutA.Enabled Then
                ' For these types, and for A_SU only when the firmware string is exactly "V2",
                ' STP_LINE7 chooses between two linear scales. Every other type always uses 0.5 +
                ' 4 * mean level.
                If (device.DeviceDevice.GetTypeDevice = eDevices.A_330A_C) Or _
                   (device.DeviceDevice.GetTypeDevice = eDevices.A_424UPT) Or _
                   (device.DeviceDevice.GetTypeDevice = eDevices.A_424UPT2) Or _
                   (device.DeviceDevice.GetTypeDevice = eDevices.A_555) Or _
                   ((device.DeviceDevice.GetTypeDevice = eDevices.A_SU) And _
                                     (device.DeviceProgram.GetFirmware = "V2")) Then

                    ' Example with a mean level of 0.5: STP_LINE7 = 0 gives 0.5 + 2 = 2.50, any
                    ' other value gives 2.5 + 3.75 = 6.25. With no flagged channel the mean is 0,
                    ' so the output is 0.50 or 2.50.
                    If .KOEF(Const_Device.STP_LINE7) = 0 Then
                        OUT_A = 0.5 + 4 * DispersionCH
                        OutA.Text = OUT_A.ToString("N2")
                    Else
                        OUT_A = 2.5 + 7.5 * DispersionCH
                        OutA.Text = OUT_A.ToString("N2")
                    End If
                Else
                    OUT_A = 0.5 + 4 * DispersionCH
                    OutA.Text = OUT_A.ToString("N2")
                End If

            End If
            'По каналу СН
            If OutCH.Enabled Then
                ' The value is interpolated linearly between KOEF(31) at a mean level of 0 and
                ' KOEF(32) at a mean level of 1. Example: 100 and 200 with a mean of 0.5 give
                ' 150.0.
                OutCH.Text = (.KOEF(31) + (.KOEF(32) - .KOEF(31)) * DispersionCH).ToString("N1")
            End If

            ' OutH stays blank and white while no channel flag is positive. Otherwise it shows
            ' "вкл." on pink when at least one flagged channel was out of range, and "откл." on
            ' green when none was.
            If SumFreq > 0 Then
                If cnt > 0 Then
                    OutH.Text = "вкл."
                    OutH.BackColor = Color.LightPink
                Else
                    OutH.Text = "откл."
                    OutH.BackColor = Color.LightGreen
                End If
            Else
                OutH.Text = ""
                OutH.BackColor = Color.White
            End If
        End With

        ' Releases the redraw lock taken at the start, so the window repaints with all the new
        ' values at once.
        LockWindowUpdate(0)

    End Sub

    ''' <summary>
    ''' Событие двойного клика на текстовой метке 
    ''' </summary>
    Private Sub lblLog_DoubleClick(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
        Handles lblLog.DoubleClick

        ' The log path is built from the application folder and the current log file name, then
        ' passed to Process.Start, which opens the file with the program associated with its type.
        System.Diagnostics.Process.Start( _
               My.Application.Info.DirectoryPath & "\" & _
               device.comport.log.GetCurentFileNameRW)
    End Sub

End Class
