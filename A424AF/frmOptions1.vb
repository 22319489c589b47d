Imports System.IO.Ports

''' <summary>
''' Port settings dialog. It shows the stored settings; btnOptions_Click stores what the controls
''' hold when the dialog closes with OK.
''' </summary>
Public Class frmOptions1

    Public Sub New(ByVal rw As RWini.clRWini)
        InitializeComponent()
        ' Parity, stop bits and handshake are listed by their enum names, which clDevice.RUN
        ' parses back. StopBits.None is left out because SerialPort refuses it.
        Fill(Port, SerialPort.GetPortNames(), rw.PORT)
        Fill(BaudRate, New String() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"}, rw.BAUDRATE)
        Fill(Parity, System.Enum.GetNames(GetType(System.IO.Ports.Parity)), rw.PARITY)
        Fill(StopBits, New String() {"One", "Two", "OnePointFive"}, rw.STOPBITS)
        Fill(Handshake, System.Enum.GetNames(GetType(System.IO.Ports.Handshake)), rw.HANDSHAKE)
        DataBits.Value = CDec(rw.DATABITS)
        CheckBox1.Checked = CBool(rw.AUTO_USB)
        chkStartDevice.Checked = CBool(rw.CONNECT_TO_START)
        OpenFileDialog1.FileName = rw.BAZA_PATH
        lblBaza.Text = rw.BAZA_PATH
    End Sub

    ''' <summary>
    ''' The current value stays selectable even when it is not among the offered ones, such as a
    ''' port that is not present now.
    ''' </summary>
    Private Sub Fill(ByVal box As ComboBox, ByVal items() As String, ByVal current As String)
        box.Items.AddRange(items)
        If Not box.Items.Contains(current) Then box.Items.Add(current)
        box.SelectedItem = current
    End Sub

    Private Sub btnBaza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaza.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            lblBaza.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
