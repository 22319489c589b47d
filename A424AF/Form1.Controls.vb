' Form1's button, radio-button and checkbox handlers fill the four sensor controls from a text
' table file and change device settings. A loaded file must contain sections marked [1] to [4];
' each section's text goes to that sensor's ConvertToTable, and the presence of "sliv" in a
' section picks the sensor's mode and flag. The settings handlers write 0 or 1 into
' device.DeviceProgram.KOEF at fixed STP_LINE indices. The Default button and the device-label
' dialog then send the values with device.RUN(WriteAll), after disabling the panels. The folder of
' the last opened file is kept in rw.GCF_PATH for the next open dialog.
Imports System.IO
Imports RWini

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " control "

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Me.Focus()
        ' The dialog starts in the folder saved by the last successful load.
        OpenFileDialog2.InitialDirectory = rw.GCF_PATH
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim fs As New FileStream(OpenFileDialog2.FileName, FileMode.Open, FileAccess.Read)
                Dim sr As New StreamReader(fs)
                Dim sTable As String = sr.ReadToEnd
                Dim s As String

                ' Closing the StreamReader also closes the FileStream under it, so the file is
                ' released before parsing starts.
                sr.Close()

                ' The parsing assumes the markers appear in the order [1]<[2]<[3]<[4]. If they are
                ' out of order, a count below becomes negative and the resulting
                ' ArgumentOutOfRangeException is handled by the Catch block's "damaged file"
                ' message.
                Dim k1 As Integer = sTable.IndexOf("[1]")
                Dim k2 As Integer = sTable.IndexOf("[2]")
                Dim k3 As Integer = sTable.IndexOf("[3]")
                Dim k4 As Integer = sTable.IndexOf("[4]")

                ' Any missing marker stops the load with an error naming that sensor, before any
                ' sensor is changed.
                If k1 = -1 Then MessageBox.Show("Нет данных для первого датчика!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                If k2 = -1 Then MessageBox.Show("Нет данных для второго датчика!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                If k3 = -1 Then MessageBox.Show("Нет данных для третьего датчика!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                If k4 = -1 Then MessageBox.Show("Нет данных для четвертого датчика!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

                ' "sliv" is searched only between this marker and the next. With no match, the
                ' sensor is set to rb_zalivki with flag 1 and its data starts right after the
                ' 3-character marker. For example, in "[1]abc[2]...", k1=0 and k2=6, so s =
                ' Substring(3, 3) = "abc".
                If sTable.IndexOf("sliv", k1, k2 - k1) = -1 Then
                    sensor1.rb_zalivki.Checked = True
                    sensor1.flag = 1
                    s = sTable.Substring(k1 + 3, k2 - (k1 + 3))
                    ' An empty section leaves the sensor's existing Val unchanged; only the mode
                    ' and flag are updated.
                    If s <> "" Then
                        sensor1.Val = sensor1.ConvertToTable(s)
                    End If
                Else
                    sensor1.rb_sliv.Checked = True
                    sensor1.flag = 0
                    ' With a match, k1 is moved to the "sliv" word and the data starts 4
                    ' characters after it. For example, in "[2]sliv12[3]" with [2] at 6, "sliv" is
                    ' at 9, so s starts at 13.
                    k1 = sTable.IndexOf("sliv", k1)
                    s = sTable.Substring(k1 + 4, k2 - (k1 + 4))
                    If s <> "" Then
                        sensor1.Val = sensor1.ConvertToTable(s)
                    End If
                End If

                If sTable.IndexOf("sliv", k2, k3 - k2) = -1 Then
                    sensor2.rb_zalivki.Checked = True
                    sensor2.flag = 1
                    s = sTable.Substring(k2 + 3, k3 - (k2 + 3))
                    If s <> "" Then
                        sensor2.Val = sensor2.ConvertToTable(s)
                    End If
                Else
                    sensor2.rb_sliv.Checked = True
                    sensor2.flag = 0
                    k2 = sTable.IndexOf("sliv", k2)
                    s = sTable.Substring(k2 + 4, k3 - (k2 + 4))
                    If s <> "" Then
                        sensor2.Val = sensor2.ConvertToTable(s)
                    End If
                End If

                If sTable.IndexOf("sliv", k3, k4 - k3) = -1 Then
                    sensor3.rb_zalivki.Checked = True
                    sensor3.flag = 1
                    s = sTable.Substring(k3 + 3, k4 - (k3 + 3))
                    If s <> "" Then
                        sensor3.Val = sensor3.ConvertToTable(s)
                    End If
                Else
                    sensor3.rb_sliv.Checked = True
                    sensor3.flag = 0
                    k3 = sTable.IndexOf("sliv", k3)
                    s = sTable.Substring(k3 + 4, k4 - (k3 + 4))
                    If s <> "" Then
                        sensor3.Val = sensor3.ConvertToTable(s)
                    End If
                End If

                ' The last section has no following marker, so "sliv" is searched, and the data is
                ' taken, up to the end of the file.
                If sTable.IndexOf("sliv", k4) = -1 Then
                    sensor4.rb_zalivki.Checked = True
                    sensor4.flag = 1
                    s = sTable.Substring(k4 + 3)
                    If s <> "" Then
                        sensor4.Val = sensor4.ConvertToTable(s)
                    End If
                Else
                    sensor4.rb_sliv.Checked = True
                    sensor4.flag = 0
                    k4 = sTable.IndexOf("sliv", k4)
                    s = sTable.Substring(k4 + 4)
                    If s <> "" Then
                        sensor4.Val = sensor4.ConvertToTable(s)
                    End If
                End If

                ' The folder is stored with its trailing backslash, e.g. "C:\data\t.txt" gives
                ' "C:\data\". It is saved only when every section was parsed, because an early
                ' Exit Sub or an exception skips this line.
                rw.GCF_PATH = OpenFileDialog2.FileName.Substring(0, OpenFileDialog2.FileName.LastIndexOf("\") + 1)

            Catch ex As Exception
                MessageBox.Show("Файл " & OpenFileDialog2.FileName & " возможно поврежден и не может быть открыт!", "ДУТ Кофигуратор", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        ' No reset is allowed while an exchange with the device is running. Otherwise the user
        ' must confirm twice before the reset goes ahead.
        If device.IsProgress Then MessageBox.Show("Идет обмен данных с устройством!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        If MessageBox.Show("Вы уверены что хотите перезаписать все коэффициенты!", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            If MessageBox.Show("ВНИМАНИЕ!!!! Все параметры будут приведены к заводским, а коэффиценты тарирования будут обнулены!", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                ' The panels are disabled before the write is started.
                enable_panels(False)
                ' Default fills the program values before RUN starts WriteAll.
                device.DeviceProgram.Default()
                device.RUN(Global.Device.clDevice.eCMD.WriteAll, Nothing)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Both the rbIN_A and rbIN_F radio buttons land here. STP_LINE2 is 1 for A and 0 for F, the
    ''' label switches between voltage and frequency units, and pnlInF is usable only in F mode.
    ''' Only the program copy of KOEF changes; nothing is sent to the device here.
    ''' </summary>
    Private Sub rbIN_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIN_A.Click, rbIN_F.Click
        If rbIN_A.Checked Then
            device.DeviceProgram.KOEF(Const_Device.STP_LINE2, True) = 1
            Label14.Text = "Напр., мВ"
        Else
            device.DeviceProgram.KOEF(Const_Device.STP_LINE2, True) = 0
            Label14.Text = "Частота, Гц"
        End If

        pnlInF.Enabled = rbIN_F.Checked
    End Sub

    ''' <summary>
    ''' STP_LINE5 is 1 for rbOUT_A and 0 for rbOUT_F. Each mode enables only its own settings panel.
    ''' </summary>
    Private Sub rbOUT_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOUT_F.Click, rbOUT_A.Click
        If rbOUT_A.Checked Then
            device.DeviceProgram.KOEF(Const_Device.STP_LINE5, True) = 1
        Else
            device.DeviceProgram.KOEF(Const_Device.STP_LINE5, True) = 0
        End If
        pnlOutF.Enabled = rbOUT_F.Checked
        pnl5_10V.Enabled = rbOUT_A.Checked
    End Sub

    Private Sub chPullUpR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chPullUpR.Click
        If chPullUpR.Checked Then
            ' STP_LINE6 follows the chPullUpR checkbox: 1 when checked, 0 when not.
            device.DeviceProgram.KOEF(Const_Device.STP_LINE6, True) = 1
        Else
            device.DeviceProgram.KOEF(Const_Device.STP_LINE6, True) = 0
        End If
    End Sub

    Private Sub rb5V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5V.Click, rb10V.Click
        ' The mapping is reversed compared with the other handlers: 5 V stores 0 and 10 V stores 1
        ' in STP_LINE7.
        If rb5V.Checked Then
            device.DeviceProgram.KOEF(Const_Device.STP_LINE7, True) = 0
        Else
            device.DeviceProgram.KOEF(Const_Device.STP_LINE7, True) = 1
        End If
    End Sub

    Private Sub sensor1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sensor1.Load

    End Sub

    Private Sub chPulUpR_Input_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chPulUpR_Input.CheckedChanged

    End Sub

    Private Sub chPulUpR_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chPulUpR_Input.Click
        If chPulUpR_Input.Checked Then
            ' STP_LINE8 follows chPulUpR_Input; this is the Click handler, not the empty
            ' CheckedChanged one.
            device.DeviceProgram.KOEF(Const_Device.STP_LINE8, True) = 1
        Else
            device.DeviceProgram.KOEF(Const_Device.STP_LINE8, True) = 0
        End If
    End Sub

    Private Sub lblDevice_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDevice.DoubleClick
        ' The dialog opens only for a UIN device; for any other type the double-click does
        ' nothing. The dialog starts from the value last held in the device copy.
        If device.DeviceDevice.GetTypeDevice = Global.Device.clDeviceInfo.eDevices.UIN Then
            Dim frm As New frmUin
            frm.NumericUpDown1.Value = device.DeviceDevice.KOEF(Const_Device.STP_LINE4, True)
            If frm.ShowDialog() = DialogResult.OK Then
                enable_panels(False)
                ' Written to both the program and device copies so they match when WriteAll
                ' runs.
                device.DeviceProgram.KOEF(Const_Device.STP_LINE4, True) = Convert.ToSingle(frm.NumericUpDown1.Value)
                device.DeviceDevice.KOEF(Const_Device.STP_LINE4, True) = Convert.ToSingle(frm.NumericUpDown1.Value)
                device.RUN(Global.Device.clDevice.eCMD.WriteAll, Nothing)
            End If
            ' The dialog is disposed whether the user confirmed or cancelled.
            frm.Dispose()

        End If
    End Sub

    Private Sub btnDeviceInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceInfo.Click
        ' The about form is shown modally and disposed once it closes.
        Dim frm As New frmAbout()
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub
End Class
