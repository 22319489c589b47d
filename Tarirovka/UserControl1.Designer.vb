<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Temp = New System.Windows.Forms.Label
        Me.HEADER_Level = New System.Windows.Forms.Label
        Me.btnRem1 = New System.Windows.Forms.Button
        Me.btnAdd1 = New System.Windows.Forms.Button
        Me.btnCalculate1 = New System.Windows.Forms.Button
        Me.btnKoef1 = New System.Windows.Forms.Button
        Me.lblBak1 = New System.Windows.Forms.Label
        Me.nudExp1 = New System.Windows.Forms.NumericUpDown
        Me.nudStep1 = New System.Windows.Forms.NumericUpDown
        Me.lblF1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblTemp = New System.Windows.Forms.Label
        Me.CGraph1 = New cGraph
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FreqDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BulkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.СохранитьДанныеПроливокToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ОткрытьДанныеПроливокИзФайлаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TblDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New Tarirovka.DataSet1
        Me.lblMessage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnWrite = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblFullBack = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblItogo = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rb_sliv = New System.Windows.Forms.RadioButton
        Me.rb_zalivki = New System.Windows.Forms.RadioButton
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudExp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStep1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.TblDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.Temp, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.HEADER_Level, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnRem1, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdd1, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCalculate1, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnKoef1, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBak1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.nudExp1, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.nudStep1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblF1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTemp, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CGraph1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridView1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMessage, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnWrite, 5, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFullBack, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblItogo, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOpen, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(602, 437)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Temp
        '
        Me.Temp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Temp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Temp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Temp.Location = New System.Drawing.Point(103, 30)
        Me.Temp.Name = "Temp"
        Me.Temp.Size = New System.Drawing.Size(94, 30)
        Me.Temp.TabIndex = 38
        Me.Temp.Text = "0"
        Me.Temp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Temp, "Текущая температура топлива, считанная с устройства")
        '
        'HEADER_Level
        '
        Me.HEADER_Level.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HEADER_Level.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HEADER_Level.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HEADER_Level.Location = New System.Drawing.Point(3, 0)
        Me.HEADER_Level.Name = "HEADER_Level"
        Me.HEADER_Level.Size = New System.Drawing.Size(94, 30)
        Me.HEADER_Level.TabIndex = 37
        Me.HEADER_Level.Text = "Уровень топлива"
        Me.HEADER_Level.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRem1
        '
        Me.btnRem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRem1.Location = New System.Drawing.Point(3, 410)
        Me.btnRem1.Name = "btnRem1"
        Me.btnRem1.Size = New System.Drawing.Size(94, 24)
        Me.btnRem1.TabIndex = 32
        Me.btnRem1.Text = "Удалить точку"
        Me.ToolTip1.SetToolTip(Me.btnRem1, "Удалить последнюю строку из таблицы тарирования")
        Me.btnRem1.UseVisualStyleBackColor = True
        '
        'btnAdd1
        '
        Me.btnAdd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdd1.Location = New System.Drawing.Point(103, 410)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(94, 24)
        Me.btnAdd1.TabIndex = 31
        Me.btnAdd1.Text = "Доб. точку"
        Me.ToolTip1.SetToolTip(Me.btnAdd1, "Добавить новую строку в таблицу тарирования")
        Me.btnAdd1.UseVisualStyleBackColor = True
        '
        'btnCalculate1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnCalculate1, 2)
        Me.btnCalculate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCalculate1.Enabled = False
        Me.btnCalculate1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalculate1.Location = New System.Drawing.Point(203, 410)
        Me.btnCalculate1.Name = "btnCalculate1"
        Me.btnCalculate1.Size = New System.Drawing.Size(194, 24)
        Me.btnCalculate1.TabIndex = 30
        Me.btnCalculate1.Text = "Рассчитать коэффициенты"
        Me.ToolTip1.SetToolTip(Me.btnCalculate1, "Аппроксимация данных тарирования, и расчет коэффициентов кривой (линия тренда) дл" & _
                "я выбранного датчика. ")
        Me.btnCalculate1.UseVisualStyleBackColor = True
        '
        'btnKoef1
        '
        Me.btnKoef1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnKoef1.Location = New System.Drawing.Point(403, 410)
        Me.btnKoef1.Name = "btnKoef1"
        Me.btnKoef1.Size = New System.Drawing.Size(94, 24)
        Me.btnKoef1.TabIndex = 29
        Me.btnKoef1.Text = "Коэффициенты"
        Me.ToolTip1.SetToolTip(Me.btnKoef1, "Просмотр рассчитанных для выбранного датчика коэффициентов")
        Me.btnKoef1.UseVisualStyleBackColor = True
        '
        'lblBak1
        '
        Me.lblBak1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBak1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBak1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBak1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblBak1.Location = New System.Drawing.Point(203, 30)
        Me.lblBak1.Name = "lblBak1"
        Me.lblBak1.Size = New System.Drawing.Size(94, 30)
        Me.lblBak1.TabIndex = 22
        Me.lblBak1.Text = "0"
        Me.lblBak1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblBak1, "Текущий объем топлива, считанный с устройства")
        '
        'nudExp1
        '
        Me.nudExp1.BackColor = System.Drawing.Color.LightGreen
        Me.nudExp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudExp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.nudExp1.Location = New System.Drawing.Point(403, 30)
        Me.nudExp1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.nudExp1.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudExp1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudExp1.Name = "nudExp1"
        Me.nudExp1.Size = New System.Drawing.Size(94, 29)
        Me.nudExp1.TabIndex = 21
        Me.nudExp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nudExp1, "Степень для расчета линии тренда")
        Me.nudExp1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nudStep1
        '
        Me.nudStep1.BackColor = System.Drawing.Color.LightGreen
        Me.nudStep1.DecimalPlaces = 2
        Me.nudStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudStep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.nudStep1.Location = New System.Drawing.Point(303, 30)
        Me.nudStep1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.nudStep1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudStep1.Name = "nudStep1"
        Me.nudStep1.Size = New System.Drawing.Size(94, 29)
        Me.nudStep1.TabIndex = 20
        Me.nudStep1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nudStep1, "Объем одной проливки, л")
        Me.nudStep1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblF1
        '
        Me.lblF1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblF1.Location = New System.Drawing.Point(3, 30)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(94, 30)
        Me.lblF1.TabIndex = 19
        Me.lblF1.Text = "0"
        Me.lblF1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblF1, "Текущий уровень топлива, считанный с устройства")
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Location = New System.Drawing.Point(203, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 30)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Объем топлива, л"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Location = New System.Drawing.Point(403, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 30)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Степень"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Location = New System.Drawing.Point(303, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 30)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Заливки/Сливы, л"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTemp
        '
        Me.lblTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTemp.Location = New System.Drawing.Point(103, 0)
        Me.lblTemp.Name = "lblTemp"
        Me.lblTemp.Size = New System.Drawing.Size(94, 30)
        Me.lblTemp.TabIndex = 14
        Me.lblTemp.Text = "Температура, С"
        Me.lblTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CGraph1
        '
        Me.CGraph1.AxisBot = 30.0!
        Me.CGraph1.AxisLeft = 50.0!
        Me.CGraph1.AxisRight = 40.0!
        Me.CGraph1.AxisTop = 40.0!
        Me.CGraph1.BackColor = System.Drawing.Color.White
        Me.CGraph1.BackgroundImage = CType(resources.GetObject("CGraph1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.SetColumnSpan(Me.CGraph1, 4)
        Me.CGraph1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CGraph1.FontAxis = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CGraph1.FontPoint = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CGraph1.FontTitle = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CGraph1.Location = New System.Drawing.Point(203, 63)
        Me.CGraph1.Name = "CGraph1"
        Me.CGraph1.PointHight = 6.0!
        Me.CGraph1.PointSize = 1.0!
        Me.TableLayoutPanel1.SetRowSpan(Me.CGraph1, 5)
        Me.CGraph1.Size = New System.Drawing.Size(396, 311)
        Me.CGraph1.StepX = 512.0!
        Me.CGraph1.StepY = 10.0!
        Me.CGraph1.TabIndex = 35
        Me.CGraph1.TextAxisX = "Уровень"
        Me.CGraph1.TextAxisXoffset = 0.0!
        Me.CGraph1.TextAxisY = "Литры"
        Me.CGraph1.TextAxisYoffset = 0.0!
        Me.CGraph1.TextTitleOffset = 0.0!
        Me.CGraph1.TitleText = "График тарирования"
        Me.CGraph1.Xmax = 4096.0!
        Me.CGraph1.Xmin = 0.0!
        Me.CGraph1.Ymax = 100.0!
        Me.CGraph1.Ymin = 0.0!
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.FreqDataGridViewTextBoxColumn, Me.BulkDataGridViewTextBoxColumn})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DataGridView1, 2)
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.DataSource = Me.TblDataBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 113)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(194, 216)
        Me.DataGridView1.TabIndex = 36
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "N"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Width = 48
        '
        'FreqDataGridViewTextBoxColumn
        '
        Me.FreqDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FreqDataGridViewTextBoxColumn.DataPropertyName = "Freq"
        Me.FreqDataGridViewTextBoxColumn.HeaderText = "Уровень"
        Me.FreqDataGridViewTextBoxColumn.Name = "FreqDataGridViewTextBoxColumn"
        '
        'BulkDataGridViewTextBoxColumn
        '
        Me.BulkDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BulkDataGridViewTextBoxColumn.DataPropertyName = "Bulk"
        Me.BulkDataGridViewTextBoxColumn.HeaderText = "Заливки"
        Me.BulkDataGridViewTextBoxColumn.Name = "BulkDataGridViewTextBoxColumn"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.СохранитьДанныеПроливокToolStripMenuItem, Me.ОткрытьДанныеПроливокИзФайлаToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(276, 48)
        '
        'СохранитьДанныеПроливокToolStripMenuItem
        '
        Me.СохранитьДанныеПроливокToolStripMenuItem.Name = "СохранитьДанныеПроливокToolStripMenuItem"
        Me.СохранитьДанныеПроливокToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.СохранитьДанныеПроливокToolStripMenuItem.Text = "Сохранить данные проливок"
        '
        'ОткрытьДанныеПроливокИзФайлаToolStripMenuItem
        '
        Me.ОткрытьДанныеПроливокИзФайлаToolStripMenuItem.Name = "ОткрытьДанныеПроливокИзФайлаToolStripMenuItem"
        Me.ОткрытьДанныеПроливокИзФайлаToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.ОткрытьДанныеПроливокИзФайлаToolStripMenuItem.Text = "Открыть данные проливок из файла"
        '
        'TblDataBindingSource
        '
        Me.TblDataBindingSource.DataMember = "tblData"
        Me.TblDataBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblMessage
        '
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblMessage, 6)
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(3, 377)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(596, 30)
        Me.lblMessage.TabIndex = 39
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Таблица тарирования"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnWrite
        '
        Me.btnWrite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWrite.Image = CType(resources.GetObject("btnWrite.Image"), System.Drawing.Image)
        Me.btnWrite.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnWrite.Location = New System.Drawing.Point(503, 410)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(96, 24)
        Me.btnWrite.TabIndex = 41
        Me.btnWrite.Text = "Запись"
        Me.ToolTip1.SetToolTip(Me.btnWrite, " Расчет коэффициентов кривой (линия тренда), и запись в устройство рассчитанных д" & _
                "ля выбранного датчика коэффициентов")
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(503, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 30)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Полный бак, л"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFullBack
        '
        Me.lblFullBack.AutoSize = True
        Me.lblFullBack.BackColor = System.Drawing.Color.LightGreen
        Me.lblFullBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFullBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFullBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFullBack.Location = New System.Drawing.Point(503, 30)
        Me.lblFullBack.Name = "lblFullBack"
        Me.lblFullBack.Size = New System.Drawing.Size(96, 30)
        Me.lblFullBack.TabIndex = 43
        Me.lblFullBack.Text = "0"
        Me.lblFullBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFullBack, "Полный объем бака введеный при тарировке")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 15)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "ИТОГО:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItogo
        '
        Me.lblItogo.AutoSize = True
        Me.lblItogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblItogo.Location = New System.Drawing.Point(103, 332)
        Me.lblItogo.Name = "lblItogo"
        Me.lblItogo.Size = New System.Drawing.Size(94, 15)
        Me.lblItogo.TabIndex = 45
        Me.lblItogo.Text = "0"
        Me.lblItogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblItogo, "Итоговый объем бака после тарирования")
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(103, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 24)
        Me.btnSave.TabIndex = 46
        Me.btnSave.Text = "     Сохранить"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Сохранить в файл данные тарирования, выбранного датчика")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Location = New System.Drawing.Point(3, 350)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(94, 24)
        Me.btnOpen.TabIndex = 47
        Me.btnOpen.Text = "      Открыть"
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Открыть файл с данными тарирования выбранного датчика")
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.rb_sliv)
        Me.Panel1.Controls.Add(Me.rb_zalivki)
        Me.Panel1.Location = New System.Drawing.Point(3, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(194, 24)
        Me.Panel1.TabIndex = 48
        '
        'rb_sliv
        '
        Me.rb_sliv.AutoSize = True
        Me.rb_sliv.Location = New System.Drawing.Point(117, 3)
        Me.rb_sliv.Name = "rb_sliv"
        Me.rb_sliv.Size = New System.Drawing.Size(58, 17)
        Me.rb_sliv.TabIndex = 0
        Me.rb_sliv.Text = "Сливы"
        Me.rb_sliv.UseVisualStyleBackColor = True
        '
        'rb_zalivki
        '
        Me.rb_zalivki.AutoSize = True
        Me.rb_zalivki.Checked = True
        Me.rb_zalivki.Location = New System.Drawing.Point(14, 3)
        Me.rb_zalivki.Name = "rb_zalivki"
        Me.rb_zalivki.Size = New System.Drawing.Size(68, 17)
        Me.rb_zalivki.TabIndex = 0
        Me.rb_zalivki.TabStop = True
        Me.rb_zalivki.Text = "Заливки"
        Me.rb_zalivki.UseVisualStyleBackColor = True
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "*.dt1"
        Me.SaveFileDialog2.Filter = "Файл данных (*.dt1)|*.dt1"
        Me.SaveFileDialog2.RestoreDirectory = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "*.dt1"
        Me.OpenFileDialog2.Filter = "Файл данных (*.dt1)|*.dt1"
        Me.OpenFileDialog2.RestoreDirectory = True
        Me.OpenFileDialog2.Title = "Открыть сохраненные данные "
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(602, 437)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.nudExp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStep1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.TblDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRem1 As System.Windows.Forms.Button
    Friend WithEvents btnAdd1 As System.Windows.Forms.Button
    Friend WithEvents btnCalculate1 As System.Windows.Forms.Button
    Friend WithEvents btnKoef1 As System.Windows.Forms.Button
    Friend WithEvents lblBak1 As System.Windows.Forms.Label
    Friend WithEvents nudExp1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStep1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblF1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents lblTemp As System.Windows.Forms.Label
    Public WithEvents CGraph1 As cGraph
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TblDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As Tarirovka.DataSet1
    Public WithEvents Temp As System.Windows.Forms.Label
    Public WithEvents HEADER_Level As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents СохранитьДанныеПроливокToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ОткрытьДанныеПроливокИзФайлаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFullBack As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblItogo As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FreqDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BulkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents rb_sliv As System.Windows.Forms.RadioButton
    Public WithEvents rb_zalivki As System.Windows.Forms.RadioButton
End Class
