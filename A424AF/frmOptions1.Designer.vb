<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions1
    Inherits System.Windows.Forms.Form

    'Форма (Form) переопределяет метод Dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Port = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BaudRate = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataBits = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Parity = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.StopBits = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Handshake = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.chkStartDevice = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblBaza = New System.Windows.Forms.Label
        Me.btnBaza = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DataBits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Порт"
        '
        'Port
        '
        Me.Port.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Port.Location = New System.Drawing.Point(140, 12)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(200, 21)
        Me.Port.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Скорость, бод"
        '
        'BaudRate
        '
        Me.BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BaudRate.Location = New System.Drawing.Point(140, 39)
        Me.BaudRate.Name = "BaudRate"
        Me.BaudRate.Size = New System.Drawing.Size(200, 21)
        Me.BaudRate.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Биты данных"
        '
        'DataBits
        '
        Me.DataBits.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.DataBits.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.DataBits.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.DataBits.Location = New System.Drawing.Point(140, 66)
        Me.DataBits.Name = "DataBits"
        Me.DataBits.Size = New System.Drawing.Size(200, 21)
        Me.DataBits.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Четность"
        '
        'Parity
        '
        Me.Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Parity.Location = New System.Drawing.Point(140, 93)
        Me.Parity.Name = "Parity"
        Me.Parity.Size = New System.Drawing.Size(200, 21)
        Me.Parity.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Стоповые биты"
        '
        'StopBits
        '
        Me.StopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StopBits.Location = New System.Drawing.Point(140, 120)
        Me.StopBits.Name = "StopBits"
        Me.StopBits.Size = New System.Drawing.Size(200, 21)
        Me.StopBits.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Управление потоком"
        '
        'Handshake
        '
        Me.Handshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Handshake.Location = New System.Drawing.Point(140, 147)
        Me.Handshake.Name = "Handshake"
        Me.Handshake.Size = New System.Drawing.Size(200, 21)
        Me.Handshake.TabIndex = 5
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 174)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Искать устройство на всех портах"
        '
        'chkStartDevice
        '
        Me.chkStartDevice.AutoSize = True
        Me.chkStartDevice.Location = New System.Drawing.Point(12, 198)
        Me.chkStartDevice.Name = "chkStartDevice"
        Me.chkStartDevice.TabIndex = 7
        Me.chkStartDevice.Text = "Подключаться к устройству при запуске"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 227)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Файл базы"
        '
        'lblBaza
        '
        Me.lblBaza.AutoEllipsis = True
        Me.lblBaza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaza.Location = New System.Drawing.Point(140, 224)
        Me.lblBaza.Name = "lblBaza"
        Me.lblBaza.Size = New System.Drawing.Size(166, 21)
        '
        'btnBaza
        '
        Me.btnBaza.Location = New System.Drawing.Point(310, 223)
        Me.btnBaza.Name = "btnBaza"
        Me.btnBaza.Size = New System.Drawing.Size(30, 23)
        Me.btnBaza.TabIndex = 8
        Me.btnBaza.Text = "..."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(180, 258)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(78, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(262, 258)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Отмена"
        '
        'frmOptions1
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(352, 293)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BaudRate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DataBits)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Parity)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.StopBits)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Handshake)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.chkStartDevice)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblBaza)
        Me.Controls.Add(Me.btnBaza)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Настройки"
        CType(Me.DataBits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Port As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataBits As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Parity As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Handshake As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartDevice As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblBaza As System.Windows.Forms.Label
    Friend WithEvents btnBaza As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
