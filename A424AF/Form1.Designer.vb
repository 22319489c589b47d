Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnConnectGSM = New System.Windows.Forms.ToolStripButton
        Me.btnConnectUSB = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnApply = New System.Windows.Forms.ToolStripButton
        Me.tbnVerifyAll = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOptions = New System.Windows.Forms.ToolStripButton
        Me.btnDeviceInfo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        Me.btnStream = New System.Windows.Forms.ToolStripButton
        Me.btnDefault = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblPort = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblDevice = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsProtokolV = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsInterface = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblLog = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlInF = New System.Windows.Forms.Panel
        Me.chPulUpR_Input = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.NUD_Fmax_in = New System.Windows.Forms.NumericUpDown
        Me.NUD_Fmin_in = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlInRegim = New System.Windows.Forms.Panel
        Me.rbIN_F = New System.Windows.Forms.RadioButton
        Me.rbIN_A = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.F_sensor4 = New System.Windows.Forms.Label
        Me.F_sensor3 = New System.Windows.Forms.Label
        Me.lblOutCH = New System.Windows.Forms.Label
        Me.lblOutH = New System.Windows.Forms.Label
        Me.lblOutA = New System.Windows.Forms.Label
        Me.F_sensor2 = New System.Windows.Forms.Label
        Me.F_sensor1 = New System.Windows.Forms.Label
        Me.OutCH = New System.Windows.Forms.Label
        Me.OutH = New System.Windows.Forms.Label
        Me.OutA = New System.Windows.Forms.Label
        Me.C_all_sensorrs = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.C_sensor4 = New System.Windows.Forms.Label
        Me.C_sensor3 = New System.Windows.Forms.Label
        Me.C_sensor2 = New System.Windows.Forms.Label
        Me.C_sensor1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.S4_name = New System.Windows.Forms.Label
        Me.S3_name = New System.Windows.Forms.Label
        Me.S2_name = New System.Windows.Forms.Label
        Me.S1_name = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GB_USART = New System.Windows.Forms.GroupBox
        Me.CH_ThreadOnOff = New System.Windows.Forms.CheckBox
        Me.RB_ModBus_rtu = New System.Windows.Forms.RadioButton
        Me.Nud_adress = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.RB_Omnicomm = New System.Windows.Forms.RadioButton
        Me.RB_Torviria_MD = New System.Windows.Forms.RadioButton
        Me.RB_Torviria = New System.Windows.Forms.RadioButton
        Me.GB_F = New System.Windows.Forms.GroupBox
        Me.pnlOutRegim = New System.Windows.Forms.Panel
        Me.rbOUT_F = New System.Windows.Forms.RadioButton
        Me.rbOUT_A = New System.Windows.Forms.RadioButton
        Me.pnl5_10V = New System.Windows.Forms.Panel
        Me.rb10V = New System.Windows.Forms.RadioButton
        Me.rb5V = New System.Windows.Forms.RadioButton
        Me.pnlOutF = New System.Windows.Forms.Panel
        Me.chPullUpR = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.NUD_Fmax_out = New System.Windows.Forms.NumericUpDown
        Me.NUD_Fmin_out = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.NUD_Tizm = New System.Windows.Forms.NumericUpDown
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.sensor1 = New Tarirovka.UserControl1
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.sensor2 = New Tarirovka.UserControl1
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.sensor3 = New Tarirovka.UserControl1
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.sensor4 = New Tarirovka.UserControl1
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlInF.SuspendLayout()
        CType(Me.NUD_Fmax_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Fmin_in, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInRegim.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GB_USART.SuspendLayout()
        CType(Me.Nud_adress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_F.SuspendLayout()
        Me.pnlOutRegim.SuspendLayout()
        Me.pnl5_10V.SuspendLayout()
        Me.pnlOutF.SuspendLayout()
        CType(Me.NUD_Fmax_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Fmin_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Tizm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConnectGSM, Me.btnConnectUSB, Me.ToolStripSeparator1, Me.btnApply, Me.tbnVerifyAll, Me.ToolStripSeparator4, Me.btnSave, Me.btnOpen, Me.ToolStripSeparator3, Me.btnOptions, Me.btnDeviceInfo, Me.ToolStripSeparator2, Me.btnHelp, Me.btnStream, Me.btnDefault})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(853, 38)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnConnectGSM
        '
        Me.btnConnectGSM.AutoToolTip = False
        Me.btnConnectGSM.Image = CType(resources.GetObject("btnConnectGSM.Image"), System.Drawing.Image)
        Me.btnConnectGSM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConnectGSM.Name = "btnConnectGSM"
        Me.btnConnectGSM.Size = New System.Drawing.Size(81, 35)
        Me.btnConnectGSM.Text = "Подключить"
        Me.btnConnectGSM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConnectGSM.ToolTipText = "GSM соединение c устройством"
        Me.btnConnectGSM.Visible = False
        '
        'btnConnectUSB
        '
        Me.btnConnectUSB.Image = CType(resources.GetObject("btnConnectUSB.Image"), System.Drawing.Image)
        Me.btnConnectUSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConnectUSB.Name = "btnConnectUSB"
        Me.btnConnectUSB.Size = New System.Drawing.Size(81, 35)
        Me.btnConnectUSB.Text = "Подключить"
        Me.btnConnectUSB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConnectUSB.ToolTipText = "Подключение к устройству и чтение настроек, введеных ранее"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.btnApply.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(82, 35)
        Me.btnApply.Text = "Записать все"
        Me.btnApply.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnApply.ToolTipText = "Запись в устройство всех введеных в текущем сеансе работы программы настроек"
        '
        'tbnVerifyAll
        '
        Me.tbnVerifyAll.Image = CType(resources.GetObject("tbnVerifyAll.Image"), System.Drawing.Image)
        Me.tbnVerifyAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbnVerifyAll.Name = "tbnVerifyAll"
        Me.tbnVerifyAll.Size = New System.Drawing.Size(65, 35)
        Me.tbnVerifyAll.Text = "Проверка"
        Me.tbnVerifyAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tbnVerifyAll.ToolTipText = "Считывание настроек и сравнение их с настройками, измененными в текущем сеансе р" & _
            "аботы с программой"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 38)
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 35)
        Me.btnSave.Text = "Сохранить все"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Сохранение всех настроек устройства в файл"
        '
        'btnOpen
        '
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(58, 35)
        Me.btnOpen.Text = "Открыть"
        Me.btnOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOpen.ToolTipText = "Открыть файл с настройками устройства"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 38)
        '
        'btnOptions
        '
        Me.btnOptions.AutoToolTip = False
        Me.btnOptions.Image = CType(resources.GetObject("btnOptions.Image"), System.Drawing.Image)
        Me.btnOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(71, 35)
        Me.btnOptions.Text = "Настройки"
        Me.btnOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOptions.ToolTipText = "Настройки программы"
        '
        'btnDeviceInfo
        '
        Me.btnDeviceInfo.AutoToolTip = False
        Me.btnDeviceInfo.Image = CType(resources.GetObject("btnDeviceInfo.Image"), System.Drawing.Image)
        Me.btnDeviceInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDeviceInfo.Name = "btnDeviceInfo"
        Me.btnDeviceInfo.Size = New System.Drawing.Size(85, 35)
        Me.btnDeviceInfo.Text = "Информация"
        Me.btnDeviceInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDeviceInfo.ToolTipText = "Информация о программе"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 38)
        Me.ToolStripSeparator2.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.AutoToolTip = False
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(60, 35)
        Me.btnHelp.Text = "Помощь"
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHelp.ToolTipText = "Включение/Отключение всплывающих подсказок"
        '
        'btnStream
        '
        Me.btnStream.Image = CType(resources.GetObject("btnStream.Image"), System.Drawing.Image)
        Me.btnStream.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStream.Name = "btnStream"
        Me.btnStream.Size = New System.Drawing.Size(129, 35)
        Me.btnStream.Tag = ""
        Me.btnStream.Text = "Включить измерение"
        Me.btnStream.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStream.ToolTipText = "Включение режима отображения данных со всех подключенных датчиков"
        '
        'btnDefault
        '
        Me.btnDefault.Image = CType(resources.GetObject("btnDefault.Image"), System.Drawing.Image)
        Me.btnDefault.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(96, 35)
        Me.btnDefault.Text = "По умолчанию"
        Me.btnDefault.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDefault.ToolTipText = "Возврат настроек датчика к заводским установкам"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPort, Me.lblDevice, Me.lblInfo, Me.tsProtokolV, Me.tsInterface, Me.lblLog, Me.pbProgress})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(853, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblPort
        '
        Me.lblPort.AutoSize = False
        Me.lblPort.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblPort.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(60, 17)
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPort.ToolTipText = "Текущий СОМ порт"
        '
        'lblDevice
        '
        Me.lblDevice.AutoSize = False
        Me.lblDevice.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblDevice.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lblDevice.DoubleClickEnabled = True
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(180, 17)
        Me.lblDevice.Text = "Устройство не обнаружено"
        Me.lblDevice.ToolTipText = "Тип и адрес текущего устройства"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = False
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(396, 17)
        Me.lblInfo.Spring = True
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfo.ToolTipText = "Строка информационных сообщений"
        '
        'tsProtokolV
        '
        Me.tsProtokolV.AutoSize = False
        Me.tsProtokolV.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsProtokolV.Name = "tsProtokolV"
        Me.tsProtokolV.Size = New System.Drawing.Size(31, 17)
        Me.tsProtokolV.Text = "v0"
        Me.tsProtokolV.ToolTipText = "Версия протокола обмена с устройством"
        '
        'tsInterface
        '
        Me.tsInterface.AutoSize = False
        Me.tsInterface.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsInterface.Name = "tsInterface"
        Me.tsInterface.Size = New System.Drawing.Size(46, 17)
        Me.tsInterface.Text = "----"
        Me.tsInterface.ToolTipText = "Текущий интерфейс подключения устройства"
        '
        'lblLog
        '
        Me.lblLog.AutoSize = False
        Me.lblLog.BackColor = System.Drawing.Color.Khaki
        Me.lblLog.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblLog.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.lblLog.DoubleClickEnabled = True
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(23, 17)
        Me.lblLog.Text = "log"
        Me.lblLog.ToolTipText = "LOG-файл, открывается двойным ""кликом"" мыши"
        '
        'pbProgress
        '
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(100, 16)
        Me.pbProgress.ToolTipText = "Индикатор процесса"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.GB_USART)
        Me.Panel1.Controls.Add(Me.GB_F)
        Me.Panel1.Controls.Add(Me.NUD_Tizm)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(232, 623)
        Me.Panel1.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlInF)
        Me.GroupBox1.Controls.Add(Me.pnlInRegim)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 110)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Параметры  входов"
        '
        'pnlInF
        '
        Me.pnlInF.Controls.Add(Me.chPulUpR_Input)
        Me.pnlInF.Controls.Add(Me.Label3)
        Me.pnlInF.Controls.Add(Me.NUD_Fmax_in)
        Me.pnlInF.Controls.Add(Me.NUD_Fmin_in)
        Me.pnlInF.Controls.Add(Me.Label2)
        Me.pnlInF.Location = New System.Drawing.Point(4, 38)
        Me.pnlInF.Name = "pnlInF"
        Me.pnlInF.Size = New System.Drawing.Size(212, 67)
        Me.pnlInF.TabIndex = 6
        '
        'chPulUpR_Input
        '
        Me.chPulUpR_Input.AutoSize = True
        Me.chPulUpR_Input.Location = New System.Drawing.Point(4, 47)
        Me.chPulUpR_Input.Name = "chPulUpR_Input"
        Me.chPulUpR_Input.Size = New System.Drawing.Size(209, 17)
        Me.chPulUpR_Input.TabIndex = 5
        Me.chPulUpR_Input.Text = "Включить подтягивающий резистор"
        Me.chPulUpR_Input.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Частота (max), Гц"
        '
        'NUD_Fmax_in
        '
        Me.NUD_Fmax_in.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUD_Fmax_in.Location = New System.Drawing.Point(147, 24)
        Me.NUD_Fmax_in.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_Fmax_in.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUD_Fmax_in.Name = "NUD_Fmax_in"
        Me.NUD_Fmax_in.Size = New System.Drawing.Size(60, 20)
        Me.NUD_Fmax_in.TabIndex = 3
        Me.NUD_Fmax_in.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NUD_Fmin_in
        '
        Me.NUD_Fmin_in.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUD_Fmin_in.Location = New System.Drawing.Point(147, 2)
        Me.NUD_Fmin_in.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_Fmin_in.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUD_Fmin_in.Name = "NUD_Fmin_in"
        Me.NUD_Fmin_in.Size = New System.Drawing.Size(60, 20)
        Me.NUD_Fmin_in.TabIndex = 3
        Me.NUD_Fmin_in.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Частота (min), Гц"
        '
        'pnlInRegim
        '
        Me.pnlInRegim.Controls.Add(Me.rbIN_F)
        Me.pnlInRegim.Controls.Add(Me.rbIN_A)
        Me.pnlInRegim.Location = New System.Drawing.Point(6, 13)
        Me.pnlInRegim.Name = "pnlInRegim"
        Me.pnlInRegim.Size = New System.Drawing.Size(211, 24)
        Me.pnlInRegim.TabIndex = 7
        '
        'rbIN_F
        '
        Me.rbIN_F.AutoSize = True
        Me.rbIN_F.Location = New System.Drawing.Point(116, 4)
        Me.rbIN_F.Name = "rbIN_F"
        Me.rbIN_F.Size = New System.Drawing.Size(81, 17)
        Me.rbIN_F.TabIndex = 5
        Me.rbIN_F.Text = "Частотный"
        Me.rbIN_F.UseVisualStyleBackColor = True
        '
        'rbIN_A
        '
        Me.rbIN_A.AutoSize = True
        Me.rbIN_A.Checked = True
        Me.rbIN_A.Location = New System.Drawing.Point(4, 4)
        Me.rbIN_A.Name = "rbIN_A"
        Me.rbIN_A.Size = New System.Drawing.Size(87, 17)
        Me.rbIN_A.TabIndex = 4
        Me.rbIN_A.TabStop = True
        Me.rbIN_A.Text = "Аналоговый"
        Me.rbIN_A.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.F_sensor4)
        Me.GroupBox4.Controls.Add(Me.F_sensor3)
        Me.GroupBox4.Controls.Add(Me.lblOutCH)
        Me.GroupBox4.Controls.Add(Me.lblOutH)
        Me.GroupBox4.Controls.Add(Me.lblOutA)
        Me.GroupBox4.Controls.Add(Me.F_sensor2)
        Me.GroupBox4.Controls.Add(Me.F_sensor1)
        Me.GroupBox4.Controls.Add(Me.OutCH)
        Me.GroupBox4.Controls.Add(Me.OutH)
        Me.GroupBox4.Controls.Add(Me.OutA)
        Me.GroupBox4.Controls.Add(Me.C_all_sensorrs)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.C_sensor4)
        Me.GroupBox4.Controls.Add(Me.C_sensor3)
        Me.GroupBox4.Controls.Add(Me.C_sensor2)
        Me.GroupBox4.Controls.Add(Me.C_sensor1)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.S4_name)
        Me.GroupBox4.Controls.Add(Me.S3_name)
        Me.GroupBox4.Controls.Add(Me.S2_name)
        Me.GroupBox4.Controls.Add(Me.S1_name)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 455)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(222, 164)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Статус"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(71, 102)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 17)
        Me.Label24.TabIndex = 0
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_sensor4
        '
        Me.F_sensor4.BackColor = System.Drawing.Color.White
        Me.F_sensor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F_sensor4.Location = New System.Drawing.Point(71, 85)
        Me.F_sensor4.Name = "F_sensor4"
        Me.F_sensor4.Size = New System.Drawing.Size(70, 17)
        Me.F_sensor4.TabIndex = 0
        Me.F_sensor4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_sensor3
        '
        Me.F_sensor3.BackColor = System.Drawing.Color.White
        Me.F_sensor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F_sensor3.Location = New System.Drawing.Point(71, 68)
        Me.F_sensor3.Name = "F_sensor3"
        Me.F_sensor3.Size = New System.Drawing.Size(70, 17)
        Me.F_sensor3.TabIndex = 0
        Me.F_sensor3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOutCH
        '
        Me.lblOutCH.AutoSize = True
        Me.lblOutCH.Location = New System.Drawing.Point(137, 126)
        Me.lblOutCH.Name = "lblOutCH"
        Me.lblOutCH.Size = New System.Drawing.Size(68, 13)
        Me.lblOutCH.TabIndex = 0
        Me.lblOutCH.Text = "Выход Ч, Гц"
        '
        'lblOutH
        '
        Me.lblOutH.AutoSize = True
        Me.lblOutH.Location = New System.Drawing.Point(81, 126)
        Me.lblOutH.Name = "lblOutH"
        Me.lblOutH.Size = New System.Drawing.Size(50, 13)
        Me.lblOutH.TabIndex = 0
        Me.lblOutH.Text = "Выход Н"
        '
        'lblOutA
        '
        Me.lblOutA.AutoSize = True
        Me.lblOutA.Location = New System.Drawing.Point(10, 126)
        Me.lblOutA.Name = "lblOutA"
        Me.lblOutA.Size = New System.Drawing.Size(62, 13)
        Me.lblOutA.TabIndex = 0
        Me.lblOutA.Text = "Выход А, B"
        '
        'F_sensor2
        '
        Me.F_sensor2.BackColor = System.Drawing.Color.White
        Me.F_sensor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F_sensor2.Location = New System.Drawing.Point(71, 51)
        Me.F_sensor2.Name = "F_sensor2"
        Me.F_sensor2.Size = New System.Drawing.Size(70, 17)
        Me.F_sensor2.TabIndex = 0
        Me.F_sensor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_sensor1
        '
        Me.F_sensor1.BackColor = System.Drawing.Color.White
        Me.F_sensor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F_sensor1.Location = New System.Drawing.Point(71, 34)
        Me.F_sensor1.Name = "F_sensor1"
        Me.F_sensor1.Size = New System.Drawing.Size(70, 17)
        Me.F_sensor1.TabIndex = 0
        Me.F_sensor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutCH
        '
        Me.OutCH.BackColor = System.Drawing.Color.White
        Me.OutCH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OutCH.Location = New System.Drawing.Point(140, 141)
        Me.OutCH.Name = "OutCH"
        Me.OutCH.Size = New System.Drawing.Size(64, 17)
        Me.OutCH.TabIndex = 0
        Me.OutCH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutH
        '
        Me.OutH.BackColor = System.Drawing.Color.White
        Me.OutH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OutH.Location = New System.Drawing.Point(74, 141)
        Me.OutH.Name = "OutH"
        Me.OutH.Size = New System.Drawing.Size(64, 17)
        Me.OutH.TabIndex = 0
        Me.OutH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutA
        '
        Me.OutA.BackColor = System.Drawing.Color.White
        Me.OutA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OutA.Location = New System.Drawing.Point(8, 141)
        Me.OutA.Name = "OutA"
        Me.OutA.Size = New System.Drawing.Size(64, 17)
        Me.OutA.TabIndex = 0
        Me.OutA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_all_sensorrs
        '
        Me.C_all_sensorrs.BackColor = System.Drawing.Color.White
        Me.C_all_sensorrs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C_all_sensorrs.Location = New System.Drawing.Point(142, 102)
        Me.C_all_sensorrs.Name = "C_all_sensorrs"
        Me.C_all_sensorrs.Size = New System.Drawing.Size(60, 17)
        Me.C_all_sensorrs.TabIndex = 0
        Me.C_all_sensorrs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(71, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Частота, Гц"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sensor4
        '
        Me.C_sensor4.BackColor = System.Drawing.Color.White
        Me.C_sensor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C_sensor4.Location = New System.Drawing.Point(142, 85)
        Me.C_sensor4.Name = "C_sensor4"
        Me.C_sensor4.Size = New System.Drawing.Size(60, 17)
        Me.C_sensor4.TabIndex = 0
        Me.C_sensor4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sensor3
        '
        Me.C_sensor3.BackColor = System.Drawing.Color.White
        Me.C_sensor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C_sensor3.Location = New System.Drawing.Point(142, 68)
        Me.C_sensor3.Name = "C_sensor3"
        Me.C_sensor3.Size = New System.Drawing.Size(60, 17)
        Me.C_sensor3.TabIndex = 0
        Me.C_sensor3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sensor2
        '
        Me.C_sensor2.BackColor = System.Drawing.Color.White
        Me.C_sensor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C_sensor2.Location = New System.Drawing.Point(142, 51)
        Me.C_sensor2.Name = "C_sensor2"
        Me.C_sensor2.Size = New System.Drawing.Size(60, 17)
        Me.C_sensor2.TabIndex = 0
        Me.C_sensor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sensor1
        '
        Me.C_sensor1.BackColor = System.Drawing.Color.White
        Me.C_sensor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C_sensor1.Location = New System.Drawing.Point(142, 34)
        Me.C_sensor1.Name = "C_sensor1"
        Me.C_sensor1.Size = New System.Drawing.Size(60, 17)
        Me.C_sensor1.TabIndex = 0
        Me.C_sensor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(142, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Объем, л"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(10, 102)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 17)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Итого:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(10, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'S4_name
        '
        Me.S4_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.S4_name.Location = New System.Drawing.Point(10, 85)
        Me.S4_name.Name = "S4_name"
        Me.S4_name.Size = New System.Drawing.Size(60, 17)
        Me.S4_name.TabIndex = 0
        Me.S4_name.Text = "Датчик 4"
        Me.S4_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'S3_name
        '
        Me.S3_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.S3_name.Location = New System.Drawing.Point(10, 68)
        Me.S3_name.Name = "S3_name"
        Me.S3_name.Size = New System.Drawing.Size(60, 17)
        Me.S3_name.TabIndex = 0
        Me.S3_name.Text = "Датчик 3"
        Me.S3_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'S2_name
        '
        Me.S2_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.S2_name.Location = New System.Drawing.Point(10, 51)
        Me.S2_name.Name = "S2_name"
        Me.S2_name.Size = New System.Drawing.Size(60, 17)
        Me.S2_name.TabIndex = 0
        Me.S2_name.Text = "Датчик 2"
        Me.S2_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'S1_name
        '
        Me.S1_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.S1_name.Location = New System.Drawing.Point(10, 34)
        Me.S1_name.Name = "S1_name"
        Me.S1_name.Size = New System.Drawing.Size(60, 17)
        Me.S1_name.TabIndex = 0
        Me.S1_name.Text = "Датчик 1"
        Me.S1_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Время измерения, с"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 27)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Общие настройки"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GB_USART
        '
        Me.GB_USART.Controls.Add(Me.CH_ThreadOnOff)
        Me.GB_USART.Controls.Add(Me.RB_ModBus_rtu)
        Me.GB_USART.Controls.Add(Me.Nud_adress)
        Me.GB_USART.Controls.Add(Me.Label31)
        Me.GB_USART.Controls.Add(Me.RB_Omnicomm)
        Me.GB_USART.Controls.Add(Me.RB_Torviria_MD)
        Me.GB_USART.Controls.Add(Me.RB_Torviria)
        Me.GB_USART.Location = New System.Drawing.Point(4, 338)
        Me.GB_USART.Name = "GB_USART"
        Me.GB_USART.Size = New System.Drawing.Size(223, 113)
        Me.GB_USART.TabIndex = 5
        Me.GB_USART.TabStop = False
        Me.GB_USART.Text = "Параметры протокола RS232/RS485"
        '
        'CH_ThreadOnOff
        '
        Me.CH_ThreadOnOff.Location = New System.Drawing.Point(8, 89)
        Me.CH_ThreadOnOff.Name = "CH_ThreadOnOff"
        Me.CH_ThreadOnOff.Size = New System.Drawing.Size(197, 17)
        Me.CH_ThreadOnOff.TabIndex = 1
        Me.CH_ThreadOnOff.Text = "Включить поток передачи данных"
        Me.CH_ThreadOnOff.UseVisualStyleBackColor = True
        '
        'RB_ModBus_rtu
        '
        Me.RB_ModBus_rtu.AutoSize = True
        Me.RB_ModBus_rtu.Location = New System.Drawing.Point(6, 67)
        Me.RB_ModBus_rtu.Name = "RB_ModBus_rtu"
        Me.RB_ModBus_rtu.Size = New System.Drawing.Size(96, 17)
        Me.RB_ModBus_rtu.TabIndex = 0
        Me.RB_ModBus_rtu.Text = "ModBus - RTU"
        Me.RB_ModBus_rtu.UseVisualStyleBackColor = True
        '
        'Nud_adress
        '
        Me.Nud_adress.Location = New System.Drawing.Point(151, 21)
        Me.Nud_adress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Nud_adress.Name = "Nud_adress"
        Me.Nud_adress.Size = New System.Drawing.Size(60, 20)
        Me.Nud_adress.TabIndex = 3
        Me.Nud_adress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(73, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Адрес в сети"
        '
        'RB_Omnicomm
        '
        Me.RB_Omnicomm.AutoSize = True
        Me.RB_Omnicomm.Location = New System.Drawing.Point(121, 67)
        Me.RB_Omnicomm.Name = "RB_Omnicomm"
        Me.RB_Omnicomm.Size = New System.Drawing.Size(95, 17)
        Me.RB_Omnicomm.TabIndex = 0
        Me.RB_Omnicomm.Text = "Torviria - OM"
        Me.RB_Omnicomm.UseVisualStyleBackColor = True
        '
        'RB_Torviria_MD
        '
        Me.RB_Torviria_MD.AutoSize = True
        Me.RB_Torviria_MD.Location = New System.Drawing.Point(121, 45)
        Me.RB_Torviria_MD.Name = "RB_Torviria_MD"
        Me.RB_Torviria_MD.Size = New System.Drawing.Size(95, 17)
        Me.RB_Torviria_MD.TabIndex = 0
        Me.RB_Torviria_MD.Text = "Torviria - MD"
        Me.RB_Torviria_MD.UseVisualStyleBackColor = True
        '
        'RB_Torviria
        '
        Me.RB_Torviria.AutoSize = True
        Me.RB_Torviria.Checked = True
        Me.RB_Torviria.Location = New System.Drawing.Point(6, 45)
        Me.RB_Torviria.Name = "RB_Torviria"
        Me.RB_Torviria.Size = New System.Drawing.Size(105, 17)
        Me.RB_Torviria.TabIndex = 0
        Me.RB_Torviria.TabStop = True
        Me.RB_Torviria.Text = "Torviria - ASCII"
        Me.RB_Torviria.UseVisualStyleBackColor = True
        '
        'GB_F
        '
        Me.GB_F.Controls.Add(Me.pnlOutRegim)
        Me.GB_F.Controls.Add(Me.pnl5_10V)
        Me.GB_F.Controls.Add(Me.pnlOutF)
        Me.GB_F.Location = New System.Drawing.Point(4, 167)
        Me.GB_F.Name = "GB_F"
        Me.GB_F.Size = New System.Drawing.Size(224, 165)
        Me.GB_F.TabIndex = 4
        Me.GB_F.TabStop = False
        Me.GB_F.Text = "Параметры выхода"
        '
        'pnlOutRegim
        '
        Me.pnlOutRegim.Controls.Add(Me.rbOUT_F)
        Me.pnlOutRegim.Controls.Add(Me.rbOUT_A)
        Me.pnlOutRegim.Location = New System.Drawing.Point(3, 16)
        Me.pnlOutRegim.Name = "pnlOutRegim"
        Me.pnlOutRegim.Size = New System.Drawing.Size(215, 25)
        Me.pnlOutRegim.TabIndex = 11
        '
        'rbOUT_F
        '
        Me.rbOUT_F.AutoSize = True
        Me.rbOUT_F.Location = New System.Drawing.Point(123, 4)
        Me.rbOUT_F.Name = "rbOUT_F"
        Me.rbOUT_F.Size = New System.Drawing.Size(81, 17)
        Me.rbOUT_F.TabIndex = 8
        Me.rbOUT_F.Text = "Частотный"
        Me.rbOUT_F.UseVisualStyleBackColor = True
        '
        'rbOUT_A
        '
        Me.rbOUT_A.AutoSize = True
        Me.rbOUT_A.Checked = True
        Me.rbOUT_A.Location = New System.Drawing.Point(4, 4)
        Me.rbOUT_A.Name = "rbOUT_A"
        Me.rbOUT_A.Size = New System.Drawing.Size(87, 17)
        Me.rbOUT_A.TabIndex = 7
        Me.rbOUT_A.TabStop = True
        Me.rbOUT_A.Text = "Аналоговый"
        Me.rbOUT_A.UseVisualStyleBackColor = True
        '
        'pnl5_10V
        '
        Me.pnl5_10V.Controls.Add(Me.rb10V)
        Me.pnl5_10V.Controls.Add(Me.rb5V)
        Me.pnl5_10V.Location = New System.Drawing.Point(3, 116)
        Me.pnl5_10V.Name = "pnl5_10V"
        Me.pnl5_10V.Size = New System.Drawing.Size(215, 44)
        Me.pnl5_10V.TabIndex = 10
        '
        'rb10V
        '
        Me.rb10V.AutoSize = True
        Me.rb10V.Location = New System.Drawing.Point(4, 26)
        Me.rb10V.Name = "rb10V"
        Me.rb10V.Size = New System.Drawing.Size(170, 17)
        Me.rb10V.TabIndex = 6
        Me.rb10V.Text = "Аналоговый выход (2.5-10) В"
        Me.rb10V.UseVisualStyleBackColor = True
        '
        'rb5V
        '
        Me.rb5V.AutoSize = True
        Me.rb5V.Checked = True
        Me.rb5V.Location = New System.Drawing.Point(4, 4)
        Me.rb5V.Name = "rb5V"
        Me.rb5V.Size = New System.Drawing.Size(173, 17)
        Me.rb5V.TabIndex = 5
        Me.rb5V.TabStop = True
        Me.rb5V.Text = "Аналоговый выход (0.5-4.5) В"
        Me.rb5V.UseVisualStyleBackColor = True
        '
        'pnlOutF
        '
        Me.pnlOutF.Controls.Add(Me.chPullUpR)
        Me.pnlOutF.Controls.Add(Me.Label5)
        Me.pnlOutF.Controls.Add(Me.NUD_Fmax_out)
        Me.pnlOutF.Controls.Add(Me.NUD_Fmin_out)
        Me.pnlOutF.Controls.Add(Me.Label26)
        Me.pnlOutF.Location = New System.Drawing.Point(3, 44)
        Me.pnlOutF.Name = "pnlOutF"
        Me.pnlOutF.Size = New System.Drawing.Size(216, 69)
        Me.pnlOutF.TabIndex = 9
        '
        'chPullUpR
        '
        Me.chPullUpR.AutoSize = True
        Me.chPullUpR.Location = New System.Drawing.Point(5, 49)
        Me.chPullUpR.Name = "chPullUpR"
        Me.chPullUpR.Size = New System.Drawing.Size(209, 17)
        Me.chPullUpR.TabIndex = 4
        Me.chPullUpR.Text = "Включить подтягивающий резистор"
        Me.chPullUpR.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Частота (max), Гц"
        '
        'NUD_Fmax_out
        '
        Me.NUD_Fmax_out.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUD_Fmax_out.Location = New System.Drawing.Point(147, 27)
        Me.NUD_Fmax_out.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_Fmax_out.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUD_Fmax_out.Name = "NUD_Fmax_out"
        Me.NUD_Fmax_out.Size = New System.Drawing.Size(60, 20)
        Me.NUD_Fmax_out.TabIndex = 3
        Me.NUD_Fmax_out.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NUD_Fmin_out
        '
        Me.NUD_Fmin_out.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUD_Fmin_out.Location = New System.Drawing.Point(147, 4)
        Me.NUD_Fmin_out.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_Fmin_out.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUD_Fmin_out.Name = "NUD_Fmin_out"
        Me.NUD_Fmin_out.Size = New System.Drawing.Size(60, 20)
        Me.NUD_Fmin_out.TabIndex = 3
        Me.NUD_Fmin_out.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Частота (min), Гц"
        '
        'NUD_Tizm
        '
        Me.NUD_Tizm.Location = New System.Drawing.Point(140, 31)
        Me.NUD_Tizm.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NUD_Tizm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_Tizm.Name = "NUD_Tizm"
        Me.NUD_Tizm.Size = New System.Drawing.Size(60, 20)
        Me.NUD_Tizm.TabIndex = 3
        Me.NUD_Tizm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(232, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(621, 623)
        Me.Panel2.TabIndex = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(621, 623)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.sensor1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(613, 597)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Датчик 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'sensor1
        '
        Me.sensor1.Bak = "0"
        Me.sensor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sensor1.Exp = New Decimal(New Integer() {3, 0, 0, 0})
        Me.sensor1.Freq = "0"
        Me.sensor1.FullBak = "0"
        Me.sensor1.Location = New System.Drawing.Point(3, 3)
        Me.sensor1.Name = "sensor1"
        Me.sensor1.Size = New System.Drawing.Size(607, 591)
        Me.sensor1.StepBulk = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sensor1.TabIndex = 0
        Me.sensor1.Temperatura = "0"
        Me.sensor1.TxtAxisX = "Частота, Гц"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.sensor2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(613, 597)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Датчик 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'sensor2
        '
        Me.sensor2.Bak = "0"
        Me.sensor2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sensor2.Exp = New Decimal(New Integer() {3, 0, 0, 0})
        Me.sensor2.Freq = "0"
        Me.sensor2.FullBak = "0"
        Me.sensor2.Location = New System.Drawing.Point(3, 3)
        Me.sensor2.Name = "sensor2"
        Me.sensor2.Size = New System.Drawing.Size(607, 591)
        Me.sensor2.StepBulk = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sensor2.TabIndex = 0
        Me.sensor2.Temperatura = "0"
        Me.sensor2.TxtAxisX = "Частота, Гц"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.sensor3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(613, 597)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Датчик 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'sensor3
        '
        Me.sensor3.Bak = "0"
        Me.sensor3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sensor3.Exp = New Decimal(New Integer() {3, 0, 0, 0})
        Me.sensor3.Freq = "0"
        Me.sensor3.FullBak = "0"
        Me.sensor3.Location = New System.Drawing.Point(3, 3)
        Me.sensor3.Name = "sensor3"
        Me.sensor3.Size = New System.Drawing.Size(607, 591)
        Me.sensor3.StepBulk = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sensor3.TabIndex = 0
        Me.sensor3.Temperatura = "0"
        Me.sensor3.TxtAxisX = "Частота, Гц"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.sensor4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(613, 597)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Датчик 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'sensor4
        '
        Me.sensor4.Bak = "0"
        Me.sensor4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sensor4.Exp = New Decimal(New Integer() {3, 0, 0, 0})
        Me.sensor4.Freq = "0"
        Me.sensor4.FullBak = "0"
        Me.sensor4.Location = New System.Drawing.Point(3, 3)
        Me.sensor4.Name = "sensor4"
        Me.sensor4.Size = New System.Drawing.Size(607, 591)
        Me.sensor4.StepBulk = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sensor4.TabIndex = 0
        Me.sensor4.Temperatura = "0"
        Me.sensor4.TxtAxisX = "Частота, Гц"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "*.dtt"
        Me.OpenFileDialog2.Filter = "Файл данных (*.dtt)|*.dtt"
        Me.OpenFileDialog2.RestoreDirectory = True
        Me.OpenFileDialog2.Title = "Открыть сохраненные данные "
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "*.dtt"
        Me.SaveFileDialog2.Filter = "Файл данных (*.dtt)|*.dtt"
        Me.SaveFileDialog2.RestoreDirectory = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(853, 683)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Конфигуратор сумматоров серии  ""А"""
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlInF.ResumeLayout(False)
        Me.pnlInF.PerformLayout()
        CType(Me.NUD_Fmax_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Fmin_in, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInRegim.ResumeLayout(False)
        Me.pnlInRegim.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GB_USART.ResumeLayout(False)
        Me.GB_USART.PerformLayout()
        CType(Me.Nud_adress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_F.ResumeLayout(False)
        Me.pnlOutRegim.ResumeLayout(False)
        Me.pnlOutRegim.PerformLayout()
        Me.pnl5_10V.ResumeLayout(False)
        Me.pnl5_10V.PerformLayout()
        Me.pnlOutF.ResumeLayout(False)
        Me.pnlOutF.PerformLayout()
        CType(Me.NUD_Fmax_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Fmin_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Tizm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
