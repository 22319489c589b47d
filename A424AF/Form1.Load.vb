' Prepares the main form. On load, it configures the four sensor panels to show frequency, creates
' the settings reader and the device object tied to this form, and fills the UI. It then either
' starts device detection or calls the detection-finished handler with Cancel. Closing is refused
' while the device reports an exchange in progress.
Imports IOSerial.clSerialPort
Imports RWini
Imports Tarirovka.clDataAll
Imports Device
Imports Tarirovka.Form_Message

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Form1_Load with this form and the settings object; FormClosing queries it.
    ''' </summary>
    Private WithEvents device As clDevice
#Region " Form "

  
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Setting e.Cancel keeps the form open during an exchange, and the message tells the user
        ' why.
        If device.IsProgress Then
            MessageBox.Show(Me, "Идет обмен информации с устройством!" & vbNewLine & "Программа не может быть закрыта!", "ДУТ Конфигуратор", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The four panels get identical setup: headers become frequency, the graph runs to 3000 in
        ' 500-step divisions (six steps), old series are cleared, and temperature controls are
        ' disabled.
        With sensor1
            .HEADER_Level.Text = "Частота, Гц"
            .CGraph1.Xmax = 3000
            .CGraph1.StepX = 500
            .CGraph1.ClearSeries()
            .lblTemp.Enabled = False
            .Temp.Enabled = False
            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
        End With
        With sensor2
            .HEADER_Level.Text = "Частота, Гц"
            .CGraph1.Xmax = 3000
            .CGraph1.StepX = 500
            .CGraph1.ClearSeries()
            .lblTemp.Enabled = False
            .Temp.Enabled = False
            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
        End With
        With sensor3
            .HEADER_Level.Text = "Частота, Гц"
            .CGraph1.Xmax = 3000
            .CGraph1.StepX = 500
            .CGraph1.ClearSeries()
            .lblTemp.Enabled = False
            .Temp.Enabled = False
            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
        End With
        With sensor4
            .HEADER_Level.Text = "Частота, Гц"
            .CGraph1.Xmax = 3000
            .CGraph1.StepX = 500
            .CGraph1.ClearSeries()
            .lblTemp.Enabled = False
            .Temp.Enabled = False
            .DataGridView1.Columns(1).HeaderText = "Частота, Гц"
        End With

        rw = New clRWini

        device = New clDevice(Me, rw)

        FillUI()

        ' When auto-connect is off, the finish handler is invoked directly, as if a detection had
        ' been cancelled.
        If CBool(rw.CONNECT_TO_START) Then
            device.RUN(Global.Device.clDevice.eCMD.DetectDevice, Nothing)
            lblDevice.Text = "Поиск...."
        Else
            device_EventFinish(Global.Device.clDevice.eCMD.DetectDevice, DialogResult.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' Turns the toolbar and both panels on or off together.
    ''' </summary>
    Private Sub enable_panels(ByVal value As Boolean)

        ToolStrip1.Enabled = value
        Panel1.Enabled = value
        Panel2.Enabled = value

    End Sub

#End Region

End Class
