' Binds the device's KOEF parameter slots to the settings and calibration controls of Form1.
' FillUI reads device.DeviceDevice into the controls and enables panels by device type. The
' ValueChanged, CheckedChanged and sensor ValueChange handlers write the controls back into
' device.DeviceProgram, so edits collect there until btnApply_Click or a sensor WriteEvent sends
' them with device.RUN. The connect, apply, verify and sensor-write handlers check
' device.IsProgress first and show a busy message instead of starting a second exchange.
' btnSave_Click writes the four sensors' tables to a text file, and btnOptions_Click copies the
' options dialog into rw.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies device.DeviceDevice's KOEF values into the controls, then sets which panels are
    ''' enabled for the detected device type. Assigning to the controls raises their change handlers
    ''' in this file, and those handlers write into device.DeviceProgram whenever a control's value
    ''' actually changes, so a fill normally also updates the matching program slots. Any exception
    ''' stops the fill where it happens and shows one error message, and controls set before it keep
    ''' their new values.
    ''' </summary>
    Public Sub FillUI()
        Dim oDeviceInfo As Device.clDeviceInfo

        Try
            oDeviceInfo = device.DeviceDevice
            ' This is re-enabled on every fill because the A_224AF_V2 branch turns it off.
            rbIN_A.Enabled = True
            ' The input pull-up stays disabled unless the A_224AF_V2 or A_224AF_V3 branch below
            ' turns it back on.
            chPulUpR_Input.Enabled = False
            NUD_Tizm.Value = oDeviceInfo.KOEF(28, True)
            ' Fmin_in is loaded before Fmax_in, and its ValueChanged handler compares it with the
            ' Fmax_in still on screen, so it may move Fmax_in itself. The next line then
            ' overwrites Fmax_in with the stored value, which can shift Fmin_in again through the
            ' other handler if the stored pair is less than 500 apart.
            NUD_Fmin_in.Value = oDeviceInfo.KOEF(29, True)
            NUD_Fmax_in.Value = oDeviceInfo.KOEF(30, True)
            ' Output frequency slots 31/32 are only loaded when the program lists Частотный_Выход
            ' among its functions. Otherwise the output controls keep whatever they held.
            If Array.IndexOf(device.DeviceProgram.GetFunction, Global.Device.clDeviceInfo.eFunction.Частотный_Выход) > -1 Then
                NUD_Fmin_out.Value = oDeviceInfo.KOEF(31, True)
                NUD_Fmax_out.Value = oDeviceInfo.KOEF(32, True)
            End If
            Nud_adress.Value = oDeviceInfo.KOEF(35, True)
            ' Only a stored value of exactly 1 checks the box, and any other value clears it.
            If oDeviceInfo.KOEF(34, True) = 1 Then
                CH_ThreadOnOff.Checked = True
            Else
                CH_ThreadOnOff.Checked = False
            End If
            ' Stored values 0 to 3 each select one protocol button. Any other value clears all
            ' four, and slot 33 in the program then keeps its old value, because the change
            ' handler writes it only for a checked button.
            Select Case oDeviceInfo.KOEF(33, True)
                Case 0
                    RB_Torviria.Checked = True
                Case 1
                    RB_Omnicomm.Checked = True
                Case 2
                    RB_ModBus_rtu.Checked = True
                Case 3
                    RB_Torviria_MD.Checked = True
                Case Else
                    RB_Torviria.Checked = False

                    RB_Omnicomm.Checked = False

                    RB_ModBus_rtu.Checked = False

                    RB_Torviria_MD.Checked = False
            End Select

            ' The full-tank values for the four sensor controls come from slots 24 to 27. They are
            ' passed as text with two decimals in the current culture's number format.
            sensor1.FullBak = oDeviceInfo.KOEF(24, True).ToString("N2")

            sensor2.FullBak = oDeviceInfo.KOEF(25, True).ToString("N2")
            sensor3.FullBak = oDeviceInfo.KOEF(26, True).ToString("N2")
            sensor4.FullBak = oDeviceInfo.KOEF(27, True).ToString("N2")

            ' Each case sets which panels are enabled for one device type. The A_424AF_V1,
            ' A_224AF_V2 and A_224AF_V3 cases share one pattern. STP_LINE2 = 1 picks analog input
            ' and greys out the input-frequency panel. STP_LINE5 = 1 picks analog output, turning
            ' the 5/10 V panel on and the output-frequency panel off. STP_LINE6 = 1 checks the
            ' output pull-up. STP_LINE7 = 0 picks 5 V, and any other value picks 10 V.
            Select Case device.DeviceDevice.GetTypeDevice
                Case Global.Device.clDeviceInfo.eDevices.A_424AF_V1
                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = True

                    pnlOutRegim.Enabled = True
                    pnlOutF.Enabled = True
                    chPullUpR.Enabled = True
                    pnl5_10V.Enabled = True
                    If oDeviceInfo.KOEF(Const_Device.STP_LINE2, True) = 1 Then
                        pnlInF.Enabled = False
                        rbIN_A.Checked = True
                    Else
                        pnlInF.Enabled = True
                        rbIN_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE5, True) = 1 Then
                        pnlOutF.Enabled = False
                        pnl5_10V.Enabled = True
                        rbOUT_A.Checked = True
                    Else
                        pnlOutF.Enabled = True
                        pnl5_10V.Enabled = False
                        rbOUT_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE6, True) = 1 Then
                        chPullUpR.Checked = True
                    Else
                        chPullUpR.Checked = False
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE7, True) = 0 Then
                        rb5V.Checked = True
                    Else
                        rb10V.Checked = True
                    End If
                    ' The click handlers are run directly, with Nothing for sender and e, after
                    ' the check states are set, so they see the loaded state. They are called the
                    ' same way whichever button of each pair ended up checked.
                    rbIN_A_Click(Nothing, Nothing)
                    rbOUT_F_Click(Nothing, Nothing)
                    chPullUpR_Click(Nothing, Nothing)
                    rb5V_Click(Nothing, Nothing)

                ' This case works like A_424AF_V1, plus the input pull-up box, which is enabled
                ' and loaded from STP_LINE8: 0 clears it and any other value checks it.
                Case Global.Device.clDeviceInfo.eDevices.A_224AF_V2
                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = True

                    pnlOutRegim.Enabled = True
                    pnlOutF.Enabled = True
                    chPullUpR.Enabled = True
                    pnl5_10V.Enabled = True
                    chPulUpR_Input.Enabled = True
                    If oDeviceInfo.KOEF(Const_Device.STP_LINE2, True) = 1 Then
                        pnlInF.Enabled = False
                        rbIN_A.Checked = True
                    Else
                        pnlInF.Enabled = True
                        rbIN_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE5, True) = 1 Then
                        pnlOutF.Enabled = False
                        pnl5_10V.Enabled = True
                        rbOUT_A.Checked = True
                    Else
                        pnlOutF.Enabled = True
                        pnl5_10V.Enabled = False
                        rbOUT_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE6, True) = 1 Then
                        chPullUpR.Checked = True
                    Else
                        chPullUpR.Checked = False
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE7, True) = 0 Then
                        rb5V.Checked = True
                    Else
                        rb10V.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE8, True) = 0 Then
                        chPulUpR_Input.Checked = False
                    Else
                        chPulUpR_Input.Checked = True
                    End If

                    ' The analog-input button is disabled after its state is loaded, so for this
                    ' type the input mode is shown but cannot be changed here.
                    rbIN_A.Enabled = False
                    rbIN_A_Click(Nothing, Nothing)
                    rbOUT_F_Click(Nothing, Nothing)
                    chPullUpR_Click(Nothing, Nothing)
                    rb5V_Click(Nothing, Nothing)

                ' This case matches A_224AF_V2, except that the input-frequency panel starts
                ' disabled and rbIN_A stays enabled. The STP_LINE2 check below still decides the
                ' panel's final state.
                Case Global.Device.clDeviceInfo.eDevices.A_224AF_V3
                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = False

                    pnlOutRegim.Enabled = True
                    pnlOutF.Enabled = True
                    chPullUpR.Enabled = True
                    pnl5_10V.Enabled = True
                    chPulUpR_Input.Enabled = True
                    If oDeviceInfo.KOEF(Const_Device.STP_LINE2, True) = 1 Then
                        pnlInF.Enabled = False
                        rbIN_A.Checked = True
                    Else
                        pnlInF.Enabled = True
                        rbIN_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE5, True) = 1 Then
                        pnlOutF.Enabled = False
                        pnl5_10V.Enabled = True
                        rbOUT_A.Checked = True
                    Else
                        pnlOutF.Enabled = True
                        pnl5_10V.Enabled = False
                        rbOUT_F.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE6, True) = 1 Then
                        chPullUpR.Checked = True
                    Else
                        chPullUpR.Checked = False
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE7, True) = 0 Then
                        rb5V.Checked = True
                    Else
                        rb10V.Checked = True
                    End If

                    If oDeviceInfo.KOEF(Const_Device.STP_LINE8, True) = 0 Then
                        chPulUpR_Input.Checked = False
                    Else
                        chPulUpR_Input.Checked = True
                    End If

                    rbIN_A_Click(Nothing, Nothing)
                    rbOUT_F_Click(Nothing, Nothing)
                    chPullUpR_Click(Nothing, Nothing)
                    rb5V_Click(Nothing, Nothing)

                ' Only the exact firmware string "V2" enables the frequency group and the 5/10 V
                ' panel. The voltage choice from STP_LINE7 is loaded in either case, even while
                ' its panel is disabled.
                Case Global.Device.clDeviceInfo.eDevices.VS2_5_10V
                    pnlOutF.Enabled = False
                    If device.DeviceProgram.GetFirmware = "V2" Then
                        GB_F.Enabled = True
                        pnl5_10V.Enabled = True
                    Else
                        GB_F.Enabled = False
                        pnl5_10V.Enabled = False
                    End If
                    If oDeviceInfo.KOEF(Const_Device.STP_LINE7, True) = 0 Then
                        rb5V.Checked = True
                    Else
                        rb10V.Checked = True
                    End If

                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = True

                    pnlOutRegim.Enabled = False
                    chPullUpR.Enabled = False
                    Label14.Text = "Частота, Гц"
                ' This case sets the same states as VS2_5_10V with firmware "V2", without checking
                ' the firmware.
                Case Global.Device.clDeviceInfo.eDevices.VS2_Dut_input
                    pnlOutF.Enabled = False
                    GB_F.Enabled = True
                    pnl5_10V.Enabled = True
                    If oDeviceInfo.KOEF(Const_Device.STP_LINE7, True) = 0 Then
                        rb5V.Checked = True
                    Else
                        rb10V.Checked = True
                    End If

                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = True

                    pnlOutRegim.Enabled = False
                    chPullUpR.Enabled = False
                    Label14.Text = "Частота, Гц"
                ' Any other device type gets both frequency panels enabled and the mode, pull-up
                ' and 5/10 V controls disabled. No check states are loaded from the STP_LINE slots
                ' for these types.
                Case Else
                    pnlInRegim.Enabled = False
                    pnlInF.Enabled = True

                    pnlOutRegim.Enabled = False
                    pnlOutF.Enabled = True
                    chPullUpR.Enabled = False
                    pnl5_10V.Enabled = False
                    Label14.Text = "Частота, Гц"
            End Select

            oDeviceInfo = Nothing
        Catch ex As Exception
            ' Any failure during the fill lands here, for example a stored value outside a
            ' NumericUpDown's Minimum to Maximum range, which makes setting Value throw.
            MessageBox.Show("ВНИМАНИЕ!!!" & vbCrLf & "Введены некоректные данные! Возможно не все параметры изменены!", "Конфигуратор", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    ''' <summary>
    ''' Starts device detection only when no exchange is running. The port label is cleared and the
    ''' panels are disabled before the command is queued, and this handler does not re-enable them.
    ''' </summary>
    Private Sub btnConnectUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectUSB.Click
        If device.IsProgress = False Then
            lblPort.Text = ""
            lblDevice.Text = "Поиск...."
            enable_panels(False)
            device.RUN(Global.Device.clDevice.eCMD.DetectDevice, Nothing)
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        ' rw is handed to the dialog, but its fields are updated here only after the dialog
        ' returns OK. Cancel leaves every setting unchanged.
        Dim frm_opt As frmOptions1 = New frmOptions1(rw)
        If frm_opt.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rw.PORT = frm_opt.Port.Text
            rw.PARITY = frm_opt.Parity.Text
            rw.HANDSHAKE = frm_opt.Handshake.Text
            rw.STOPBITS = frm_opt.StopBits.Text
            rw.BAUDRATE = frm_opt.BaudRate.Text
            ' Numeric and Boolean settings are stored as text, with the Booleans written as "True"
            ' or "False".
            rw.DATABITS = frm_opt.DataBits.Value.ToString
            rw.AUTO_USB = frm_opt.CheckBox1.Checked.ToString
            rw.BAZA_PATH = frm_opt.OpenFileDialog1.FileName
            rw.CONNECT_TO_START = frm_opt.chkStartDevice.Checked.ToString
        End If
        frm_opt = Nothing

    End Sub
    ''' <summary>
    ''' Sends the whole program with WriteAll when no exchange is running, disabling the panels
    ''' first.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If device.IsProgress = False Then
            enable_panels(False)

            ' Checks the write flags before sending. When the program has the Аналоговый_Выход
            ' function and the output is analog, the output pull-up is forced off before WriteAll.
            If Array.IndexOf(device.DeviceProgram.GetFunction, Global.Device.clDeviceInfo.eFunction.Аналоговый_Выход) > -1 Then
                If device.DeviceProgram.KOEF(Const_Device.STP_LINE5, True) = 1 Then
                    ' The pull-up slot is changed in device.DeviceProgram itself, so it stays 0
                    ' after the write. The chPullUpR checkbox is not updated here.
                    device.DeviceProgram.KOEF(Const_Device.STP_LINE6, True) = 0
                End If
            End If

            device.RUN(Global.Device.clDevice.eCMD.WriteAll, Nothing)

        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
    End Sub

    ''' <summary>
    ''' Shared by the measurement-period, address, stream and protocol controls. Any one event
    ''' rewrites slots 28, 35, 34 and 33 from the current state of all these controls, so the result
    ''' does not depend on which control raised it.
    ''' </summary>
    Private Sub NUD_Tizm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Tizm.ValueChanged, Nud_adress.ValueChanged, CH_ThreadOnOff.CheckedChanged, RB_Torviria.CheckedChanged, RB_Omnicomm.CheckedChanged, RB_ModBus_rtu.CheckedChanged, RB_Torviria_MD.CheckedChanged
        If (device Is Nothing) = False Then
            With device.DeviceProgram
                .KOEF(28, True) = Convert.ToSingle(NUD_Tizm.Value)
                .KOEF(35, True) = Convert.ToSingle(Nud_adress.Value)
                If CH_ThreadOnOff.Checked Then
                    .KOEF(34, True) = 1
                Else
                    .KOEF(34, True) = 0
                End If

                ' Radio buttons raise CheckedChanged both when cleared and when set, and the
                ' button that is checked wins. Switching protocol therefore leaves slot 33 on the
                ' new button's value after both events.
                If RB_Torviria.Checked Then
                    .KOEF(33, True) = 0
                End If
                If RB_Omnicomm.Checked Then
                    .KOEF(33, True) = 1
                End If
                If RB_ModBus_rtu.Checked Then
                    .KOEF(33, True) = 2
                End If
                If RB_Torviria_MD.Checked Then
                    .KOEF(33, True) = 3
                End If

                ' The stream checkbox is usable only while the protocol button that writes 2 is
                ' not checked.
                CH_ThreadOnOff.Enabled = RB_ModBus_rtu.Checked = False
            End With
        End If


    End Sub

    ''' <summary>
    ''' Keeps the input range at least 500 wide. If Fmin_in comes within 500 of Fmax_in, Fmax_in is
    ''' pushed to Fmin_in + 500, and an Fmin_in above 2500 is pulled back to 2500 with Fmax_in set
    ''' to 3000. Example: with Fmax_in at 1200, raising Fmin_in to 1000 gives Fmax_in 1500. With
    ''' Fmax_in below 3300, raising Fmin_in to 2800 gives 2500 and 3000.
    ''' </summary>
    Private Sub NUD_Fmin_in_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Fmin_in.ValueChanged
        If device Is Nothing = False Then
            If NUD_Fmin_in.Value > NUD_Fmax_in.Value - 500 Then
                If NUD_Fmin_in.Value > 2500 Then
                    NUD_Fmin_in.Value = 2500
                    NUD_Fmax_in.Value = 3000
                Else
                    ' Setting Fmax_in raises NUD_Fmax_in_ValueChanged. Its gap check then passes,
                    ' so it only writes slots 29 and 30 before this handler writes them again.
                    NUD_Fmax_in.Value = NUD_Fmin_in.Value + 500
                End If

            End If

            device.DeviceProgram.KOEF(29, True) = NUD_Fmin_in.Value
            device.DeviceProgram.KOEF(30, True) = NUD_Fmax_in.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the Fmin_in rule from the other side. An Fmax_in closer than 500 to Fmin_in pulls
    ''' Fmin_in down to Fmax_in - 500, and an Fmax_in below 600 is raised to 600 with Fmin_in set to
    ''' 100. Example: with Fmin_in at 1000, lowering Fmax_in to 1300 gives Fmin_in 800, and lowering
    ''' it to 400 gives 600 and 100.
    ''' </summary>
    Private Sub NUD_Fmax_in_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Fmax_in.ValueChanged
        If device Is Nothing = False Then
            If NUD_Fmax_in.Value < NUD_Fmin_in.Value + 500 Then
                If NUD_Fmax_in.Value < 600 Then
                    NUD_Fmax_in.Value = 600
                    NUD_Fmin_in.Value = 100
                Else
                    NUD_Fmin_in.Value = NUD_Fmax_in.Value - 500
                End If

            End If

            device.DeviceProgram.KOEF(29, True) = NUD_Fmin_in.Value
            device.DeviceProgram.KOEF(30, True) = NUD_Fmax_in.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the same 500-wide range rule and 2500/3000 clamp as the input pair to the output
    ''' frequencies in slots 31 and 32.
    ''' </summary>
    Private Sub NUD_Fmin_out_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Fmin_out.ValueChanged
        If device Is Nothing = False Then
            If NUD_Fmin_out.Value > NUD_Fmax_out.Value - 500 Then
                If NUD_Fmin_out.Value > 2500 Then
                    NUD_Fmin_out.Value = 2500
                    NUD_Fmax_out.Value = 3000
                Else
                    NUD_Fmax_out.Value = NUD_Fmin_out.Value + 500
                End If

            End If

            device.DeviceProgram.KOEF(31, True) = NUD_Fmin_out.Value
            device.DeviceProgram.KOEF(32, True) = NUD_Fmax_out.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the NUD_Fmax_in_ValueChanged rule to the output pair. A value below 600 gives 600
    ''' and 100; otherwise Fmin_out follows at Fmax_out - 500.
    ''' </summary>
    Private Sub NUD_Fmax_out_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Fmax_out.ValueChanged
        If device Is Nothing = False Then
            If NUD_Fmax_out.Value < NUD_Fmin_out.Value + 500 Then
                If NUD_Fmax_out.Value < 600 Then
                    NUD_Fmax_out.Value = 600
                    NUD_Fmin_out.Value = 100
                Else
                    NUD_Fmin_out.Value = NUD_Fmax_out.Value - 500
                End If

            End If

            device.DeviceProgram.KOEF(31, True) = NUD_Fmin_out.Value
            device.DeviceProgram.KOEF(32, True) = NUD_Fmax_out.Value
        End If
    End Sub
    ''' <summary>
    ''' Stores sensor1's summed capacity in slot 24 and its coefficients in slots 0 to 5. The block
    ''' is zeroed first, then the coefficients are written from slot 5 downward. With three
    ''' coefficients a, b, c this gives slot 5 = a, 4 = b, 3 = c, and slots 0 to 2 stay 0. When Koef
    ''' is Nothing the whole block stays zero.
    ''' </summary>
    Private Sub sensor1_ValueChange() Handles sensor1.ValueChange
        device.DeviceProgram.KOEF(24, True) = sensor1.Values.SumCapacity
        For i As Integer = 0 To 5
            device.DeviceProgram.KOEF(i, True) = 0
        Next
        If sensor1.Koef Is Nothing = False Then
            Dim tmp As Integer = 5
            For Each val As Double In sensor1.Koef
                device.DeviceProgram.KOEF(tmp, True) = val
                tmp -= 1
            Next

        End If
    End Sub

    ''' <summary>
    ''' Uses the same layout for sensor2: the capacity goes to slot 25, and the coefficients are
    ''' written downward from slot 11 over the zeroed block 6 to 11.
    ''' </summary>
    Private Sub sensor2_ValueChange() Handles sensor2.ValueChange
        device.DeviceProgram.KOEF(25, True) = sensor2.Values.SumCapacity
        For i As Integer = 6 To 11
            device.DeviceProgram.KOEF(i, True) = 0
        Next
        If sensor2.Koef Is Nothing = False Then
            Dim tmp As Integer = 11
            For Each val As Double In sensor2.Koef
                device.DeviceProgram.KOEF(tmp, True) = val
                tmp -= 1
            Next

        End If
    End Sub
    ''' <summary>
    ''' sensor3 uses slot 26 and the block 12 to 17, filled downward from 17.
    ''' </summary>
    Private Sub sensor3_ValueChange() Handles sensor3.ValueChange
        device.DeviceProgram.KOEF(26, True) = sensor3.Values.SumCapacity
        For i As Integer = 12 To 17
            device.DeviceProgram.KOEF(i, True) = 0
        Next
        If sensor3.Koef Is Nothing = False Then
            Dim tmp As Integer = 17
            For Each val As Double In sensor3.Koef
                device.DeviceProgram.KOEF(tmp, True) = val
                tmp -= 1
            Next

        End If
    End Sub
    ''' <summary>
    ''' One handler serves all four sensor controls. The control that raised the event recalculates
    ''' itself with argument 1.
    ''' </summary>
    Private Sub sensor_CalculataKoefEvent(ByVal sender As Tarirovka.UserControl1) Handles sensor1.CalculataKoefEvent, sensor2.CalculataKoefEvent, sensor3.CalculataKoefEvent, sensor4.CalculataKoefEvent
        sender.CalculateTrendAndKoef(1)
    End Sub
    ''' <summary>
    ''' sensor4 uses slot 27 and the block 18 to 23, filled downward from 23.
    ''' </summary>
    Private Sub sensor4_ValueChange() Handles sensor4.ValueChange
        device.DeviceProgram.KOEF(27, True) = sensor4.Values.SumCapacity

        For i As Integer = 18 To 23
            device.DeviceProgram.KOEF(i, True) = 0
        Next
        If sensor4.Koef Is Nothing = False Then
            Dim tmp As Integer = 23
            For Each val As Double In sensor4.Koef
                device.DeviceProgram.KOEF(tmp, True) = val
                tmp -= 1
            Next
        End If

    End Sub
    ''' <summary>
    ''' After a Yes, sensor1 is recalculated with the same argument as the shared calculate handler,
    ''' the panels are disabled, and WriteKoef is run with 0. The other three sensors pass 1, 2 and
    ''' 3. Answering No, or a busy device, leaves everything unchanged.
    ''' </summary>
    Private Sub sensor1_WriteEvent() Handles sensor1.WriteEvent
        If device.IsProgress = False Then
            If MessageBox.Show("Вы уверены что хотите записать коэффициенты для текущего датчика ?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                sensor1.CalculateTrendAndKoef(1)
                enable_panels(False)
                device.RUN(Global.Device.clDevice.eCMD.WriteKoef, 0)
            End If
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub sensor2_WriteEvent() Handles sensor2.WriteEvent
        If device.IsProgress = False Then
            If MessageBox.Show("Вы уверены что хотите записать коэффициенты для текущего датчика ?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                sensor2.CalculateTrendAndKoef(1)
                enable_panels(False)
                device.RUN(Global.Device.clDevice.eCMD.WriteKoef, 1)
            End If
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub sensor3_WriteEvent() Handles sensor3.WriteEvent
        If device.IsProgress = False Then
            If MessageBox.Show("Вы уверены что хотите записать коэффициенты для текущего датчика ?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                sensor3.CalculateTrendAndKoef(1)
                enable_panels(False)
                device.RUN(Global.Device.clDevice.eCMD.WriteKoef, 2)
            End If
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub sensor4_WriteEvent() Handles sensor4.WriteEvent
        If device.IsProgress = False Then
            If MessageBox.Show("Вы уверены что хотите записать коэффициенты для текущего датчика ?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                sensor4.CalculateTrendAndKoef(1)
                enable_panels(False)
                device.RUN(Global.Device.clDevice.eCMD.WriteKoef, 3)
            End If
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Runs VerifyAll under the same busy check as the other commands, disabling the panels first.
    ''' </summary>
    Private Sub tbnVerifyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbnVerifyAll.Click
        If device.IsProgress = False Then
            enable_panels(False)
            device.RUN(Global.Device.clDevice.eCMD.VerifyAll, Nothing)
        Else
            MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' One button toggles the measurement stream. With no exchange running, a click starts
    ''' ThreadValuesOnOff. While any exchange is in progress, a click clears ThreadValuesStatus
    ''' instead of queuing a command. Unlike the other commands, this handler does not disable the
    ''' panels.
    ''' </summary>
    Private Sub btnStream_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStream.Click
        If device.IsProgress = False Then

            device.RUN(Global.Device.clDevice.eCMD.ThreadValuesOnOff, Nothing)
            btnStream.Text = "Откл. измерение"
        Else
            device.ThreadValuesStatus = False
            btnStream.Text = "Включить измерение"
        End If
    End Sub

    ''' <summary>
    ''' Writes the four sensors' tables to a text file chosen in SaveFileDialog2, starting in the
    ''' folder of the last save.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Focus()
        SaveFileDialog2.InitialDirectory = rw.GCF_PATH
        ' Dots and colons from the date and time strings become dashes, because a colon is not
        ' allowed in a Windows file name.
        Dim defaultFileName As String = Now.ToShortDateString & "_" & Now.ToLongTimeString
        defaultFileName = defaultFileName.Replace(".", "-")
        defaultFileName = defaultFileName.Replace(":", "-")
        SaveFileDialog2.FileName = defaultFileName

        Dim streamW As System.IO.StreamWriter
        If (SaveFileDialog2.ShowDialog() = DialogResult.OK) Then

            Dim str As String
            ' Each block starts with its number in brackets on its own line, then a "sliv" line
            ' when rb_zalivki is not checked, then the text from ConvertToString. The blocks are
            ' joined with nothing in between. ConvertToString is called on sensor1 for all four
            ' blocks, with each sensor's Val as the argument.
            If sensor1.rb_zalivki.Checked Then
                str = "[1]" & vbNewLine & sensor1.ConvertToString(sensor1.Val)
            Else
                str = "[1]" & vbNewLine & "sliv" & vbNewLine & sensor1.ConvertToString(sensor1.Val)


            End If
            If sensor2.rb_zalivki.Checked Then
                str = str & "[2]" & vbNewLine & sensor1.ConvertToString(sensor2.Val)
            Else
                str = str & "[2]" & vbNewLine & "sliv" & vbNewLine & sensor1.ConvertToString(sensor2.Val)


            End If
            If sensor3.rb_zalivki.Checked Then
                str = str & "[3]" & vbNewLine & sensor1.ConvertToString(sensor3.Val)
            Else
                str = str & "[3]" & vbNewLine & "sliv" & vbNewLine & sensor1.ConvertToString(sensor3.Val)


            End If
            If sensor4.rb_zalivki.Checked Then
                str = str & "[4]" & vbNewLine & sensor1.ConvertToString(sensor4.Val)
            Else
                str = str & "[4]" & vbNewLine & "sliv" & vbNewLine & sensor1.ConvertToString(sensor4.Val)


            End If
            Try

                ' FileMode.Create replaces an existing file of the same name.
                ' Using closes the file also when the write fails.
                Using fS As New System.IO.FileStream(SaveFileDialog2.FileName, System.IO.FileMode.Create)
                    streamW = New System.IO.StreamWriter(fS)
                    streamW.Write(str)
                    streamW.Close()
                End Using

            Catch ex As Exception
                ' A failed write only shows the exception message, and the folder below is still
                ' saved.
                MessageBox.Show(ex.Message, "ДУТ Конфигуратор", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Keeps the folder part including the trailing backslash, so C:\Data\tab.txt gives
            ' C:\Data\. This line runs even when the write above failed.
            rw.GCF_PATH = SaveFileDialog2.FileName.Substring(0, SaveFileDialog2.FileName.LastIndexOf("\") + 1)
        End If
    End Sub

End Class
