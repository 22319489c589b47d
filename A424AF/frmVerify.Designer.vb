<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerify
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.k28_ = New System.Windows.Forms.Label()
        Me._k28 = New System.Windows.Forms.Label()
        Me.r28 = New System.Windows.Forms.Label()
        Me.k29_ = New System.Windows.Forms.Label()
        Me._k29 = New System.Windows.Forms.Label()
        Me.r29 = New System.Windows.Forms.Label()
        Me._k30 = New System.Windows.Forms.Label()
        Me.r30 = New System.Windows.Forms.Label()
        Me.k31_ = New System.Windows.Forms.Label()
        Me._k31 = New System.Windows.Forms.Label()
        Me.r31 = New System.Windows.Forms.Label()
        Me.k32_ = New System.Windows.Forms.Label()
        Me._k32 = New System.Windows.Forms.Label()
        Me.r32 = New System.Windows.Forms.Label()
        Me.k35_ = New System.Windows.Forms.Label()
        Me._k35 = New System.Windows.Forms.Label()
        Me.r35 = New System.Windows.Forms.Label()
        Me.k33_ = New System.Windows.Forms.Label()
        Me._k33 = New System.Windows.Forms.Label()
        Me.r33 = New System.Windows.Forms.Label()
        Me.k34_ = New System.Windows.Forms.Label()
        Me._k34 = New System.Windows.Forms.Label()
        Me.r34 = New System.Windows.Forms.Label()
        Me.k5_ = New System.Windows.Forms.Label()
        Me._k5 = New System.Windows.Forms.Label()
        Me.r5 = New System.Windows.Forms.Label()
        Me.k4_ = New System.Windows.Forms.Label()
        Me._k4 = New System.Windows.Forms.Label()
        Me.r4 = New System.Windows.Forms.Label()
        Me.k3_ = New System.Windows.Forms.Label()
        Me._k3 = New System.Windows.Forms.Label()
        Me.r3 = New System.Windows.Forms.Label()
        Me.k2_ = New System.Windows.Forms.Label()
        Me._k2 = New System.Windows.Forms.Label()
        Me.r2 = New System.Windows.Forms.Label()
        Me.k1_ = New System.Windows.Forms.Label()
        Me._k1 = New System.Windows.Forms.Label()
        Me.r1 = New System.Windows.Forms.Label()
        Me.k0_ = New System.Windows.Forms.Label()
        Me._k0 = New System.Windows.Forms.Label()
        Me.r0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.k11_ = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.k10_ = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.k9_ = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.k8_ = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.k7_ = New System.Windows.Forms.Label()
        Me._k11 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.k6_ = New System.Windows.Forms.Label()
        Me._k10 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me._k9 = New System.Windows.Forms.Label()
        Me._k8 = New System.Windows.Forms.Label()
        Me._k7 = New System.Windows.Forms.Label()
        Me._k6 = New System.Windows.Forms.Label()
        Me.r11 = New System.Windows.Forms.Label()
        Me.r10 = New System.Windows.Forms.Label()
        Me.r9 = New System.Windows.Forms.Label()
        Me.r8 = New System.Windows.Forms.Label()
        Me.r7 = New System.Windows.Forms.Label()
        Me.r6 = New System.Windows.Forms.Label()
        Me.k17_ = New System.Windows.Forms.Label()
        Me.k23_ = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.k16_ = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.k22_ = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.k15_ = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.k21_ = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.k14_ = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.k20_ = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.k13_ = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me._k17 = New System.Windows.Forms.Label()
        Me.k19_ = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me._k23 = New System.Windows.Forms.Label()
        Me.k12_ = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me._k16 = New System.Windows.Forms.Label()
        Me.k18_ = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me._k22 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me._k15 = New System.Windows.Forms.Label()
        Me._k21 = New System.Windows.Forms.Label()
        Me._k14 = New System.Windows.Forms.Label()
        Me._k20 = New System.Windows.Forms.Label()
        Me._k13 = New System.Windows.Forms.Label()
        Me._k19 = New System.Windows.Forms.Label()
        Me._k12 = New System.Windows.Forms.Label()
        Me._k18 = New System.Windows.Forms.Label()
        Me.r17 = New System.Windows.Forms.Label()
        Me.r23 = New System.Windows.Forms.Label()
        Me.r16 = New System.Windows.Forms.Label()
        Me.r22 = New System.Windows.Forms.Label()
        Me.r15 = New System.Windows.Forms.Label()
        Me.r21 = New System.Windows.Forms.Label()
        Me.r14 = New System.Windows.Forms.Label()
        Me.r20 = New System.Windows.Forms.Label()
        Me.r13 = New System.Windows.Forms.Label()
        Me.r19 = New System.Windows.Forms.Label()
        Me.r12 = New System.Windows.Forms.Label()
        Me.r18 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.k27_ = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me._k27 = New System.Windows.Forms.Label()
        Me.r27 = New System.Windows.Forms.Label()
        Me.k26_ = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me._k26 = New System.Windows.Forms.Label()
        Me.r26 = New System.Windows.Forms.Label()
        Me.k25_ = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me._k25 = New System.Windows.Forms.Label()
        Me.r25 = New System.Windows.Forms.Label()
        Me.k24_ = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me._k24 = New System.Windows.Forms.Label()
        Me.r24 = New System.Windows.Forms.Label()
        Me.k30_ = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(361, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "В программе"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(461, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "В устройстве"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(561, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 19)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Результат"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k28_
        '
        Me.k28_.BackColor = System.Drawing.Color.White
        Me.k28_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k28_.Location = New System.Drawing.Point(361, 28)
        Me.k28_.Name = "k28_"
        Me.k28_.Size = New System.Drawing.Size(100, 19)
        Me.k28_.TabIndex = 1
        Me.k28_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k28
        '
        Me._k28.BackColor = System.Drawing.Color.White
        Me._k28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k28.Location = New System.Drawing.Point(461, 28)
        Me._k28.Name = "_k28"
        Me._k28.Size = New System.Drawing.Size(100, 19)
        Me._k28.TabIndex = 1
        Me._k28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r28
        '
        Me.r28.BackColor = System.Drawing.Color.White
        Me.r28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r28.Location = New System.Drawing.Point(561, 28)
        Me.r28.Name = "r28"
        Me.r28.Size = New System.Drawing.Size(100, 19)
        Me.r28.TabIndex = 1
        Me.r28.Text = "ОК"
        Me.r28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k29_
        '
        Me.k29_.BackColor = System.Drawing.Color.White
        Me.k29_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k29_.Location = New System.Drawing.Point(361, 47)
        Me.k29_.Name = "k29_"
        Me.k29_.Size = New System.Drawing.Size(100, 19)
        Me.k29_.TabIndex = 1
        Me.k29_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k29
        '
        Me._k29.BackColor = System.Drawing.Color.White
        Me._k29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k29.Location = New System.Drawing.Point(461, 47)
        Me._k29.Name = "_k29"
        Me._k29.Size = New System.Drawing.Size(100, 19)
        Me._k29.TabIndex = 1
        Me._k29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r29
        '
        Me.r29.BackColor = System.Drawing.Color.White
        Me.r29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r29.Location = New System.Drawing.Point(561, 47)
        Me.r29.Name = "r29"
        Me.r29.Size = New System.Drawing.Size(100, 19)
        Me.r29.TabIndex = 1
        Me.r29.Text = "ОК"
        Me.r29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k30
        '
        Me._k30.BackColor = System.Drawing.Color.White
        Me._k30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k30.Location = New System.Drawing.Point(461, 66)
        Me._k30.Name = "_k30"
        Me._k30.Size = New System.Drawing.Size(100, 19)
        Me._k30.TabIndex = 1
        Me._k30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r30
        '
        Me.r30.BackColor = System.Drawing.Color.White
        Me.r30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r30.Location = New System.Drawing.Point(561, 66)
        Me.r30.Name = "r30"
        Me.r30.Size = New System.Drawing.Size(100, 19)
        Me.r30.TabIndex = 1
        Me.r30.Text = "ОК"
        Me.r30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k31_
        '
        Me.k31_.BackColor = System.Drawing.Color.White
        Me.k31_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k31_.Location = New System.Drawing.Point(361, 85)
        Me.k31_.Name = "k31_"
        Me.k31_.Size = New System.Drawing.Size(100, 19)
        Me.k31_.TabIndex = 1
        Me.k31_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k31
        '
        Me._k31.BackColor = System.Drawing.Color.White
        Me._k31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k31.Location = New System.Drawing.Point(461, 85)
        Me._k31.Name = "_k31"
        Me._k31.Size = New System.Drawing.Size(100, 19)
        Me._k31.TabIndex = 1
        Me._k31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r31
        '
        Me.r31.BackColor = System.Drawing.Color.White
        Me.r31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r31.Location = New System.Drawing.Point(561, 85)
        Me.r31.Name = "r31"
        Me.r31.Size = New System.Drawing.Size(100, 19)
        Me.r31.TabIndex = 1
        Me.r31.Text = "ОК"
        Me.r31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k32_
        '
        Me.k32_.BackColor = System.Drawing.Color.White
        Me.k32_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k32_.Location = New System.Drawing.Point(361, 104)
        Me.k32_.Name = "k32_"
        Me.k32_.Size = New System.Drawing.Size(100, 19)
        Me.k32_.TabIndex = 1
        Me.k32_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k32
        '
        Me._k32.BackColor = System.Drawing.Color.White
        Me._k32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k32.Location = New System.Drawing.Point(461, 104)
        Me._k32.Name = "_k32"
        Me._k32.Size = New System.Drawing.Size(100, 19)
        Me._k32.TabIndex = 1
        Me._k32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r32
        '
        Me.r32.BackColor = System.Drawing.Color.White
        Me.r32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r32.Location = New System.Drawing.Point(561, 104)
        Me.r32.Name = "r32"
        Me.r32.Size = New System.Drawing.Size(100, 19)
        Me.r32.TabIndex = 1
        Me.r32.Text = "ОК"
        Me.r32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k35_
        '
        Me.k35_.BackColor = System.Drawing.Color.White
        Me.k35_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k35_.Location = New System.Drawing.Point(361, 123)
        Me.k35_.Name = "k35_"
        Me.k35_.Size = New System.Drawing.Size(100, 19)
        Me.k35_.TabIndex = 1
        Me.k35_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k35
        '
        Me._k35.BackColor = System.Drawing.Color.White
        Me._k35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k35.Location = New System.Drawing.Point(461, 123)
        Me._k35.Name = "_k35"
        Me._k35.Size = New System.Drawing.Size(100, 19)
        Me._k35.TabIndex = 1
        Me._k35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r35
        '
        Me.r35.BackColor = System.Drawing.Color.White
        Me.r35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r35.Location = New System.Drawing.Point(561, 123)
        Me.r35.Name = "r35"
        Me.r35.Size = New System.Drawing.Size(100, 19)
        Me.r35.TabIndex = 1
        Me.r35.Text = "ОК"
        Me.r35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k33_
        '
        Me.k33_.BackColor = System.Drawing.Color.White
        Me.k33_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k33_.Location = New System.Drawing.Point(361, 142)
        Me.k33_.Name = "k33_"
        Me.k33_.Size = New System.Drawing.Size(100, 19)
        Me.k33_.TabIndex = 1
        Me.k33_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k33
        '
        Me._k33.BackColor = System.Drawing.Color.White
        Me._k33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k33.Location = New System.Drawing.Point(461, 142)
        Me._k33.Name = "_k33"
        Me._k33.Size = New System.Drawing.Size(100, 19)
        Me._k33.TabIndex = 1
        Me._k33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r33
        '
        Me.r33.BackColor = System.Drawing.Color.White
        Me.r33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r33.Location = New System.Drawing.Point(561, 142)
        Me.r33.Name = "r33"
        Me.r33.Size = New System.Drawing.Size(100, 19)
        Me.r33.TabIndex = 1
        Me.r33.Text = "ОК"
        Me.r33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k34_
        '
        Me.k34_.BackColor = System.Drawing.Color.White
        Me.k34_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k34_.Location = New System.Drawing.Point(361, 161)
        Me.k34_.Name = "k34_"
        Me.k34_.Size = New System.Drawing.Size(100, 19)
        Me.k34_.TabIndex = 1
        Me.k34_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k34
        '
        Me._k34.BackColor = System.Drawing.Color.White
        Me._k34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k34.Location = New System.Drawing.Point(461, 161)
        Me._k34.Name = "_k34"
        Me._k34.Size = New System.Drawing.Size(100, 19)
        Me._k34.TabIndex = 1
        Me._k34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r34
        '
        Me.r34.BackColor = System.Drawing.Color.White
        Me.r34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r34.Location = New System.Drawing.Point(561, 161)
        Me.r34.Name = "r34"
        Me.r34.Size = New System.Drawing.Size(100, 19)
        Me.r34.TabIndex = 1
        Me.r34.Text = "ОК"
        Me.r34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k5_
        '
        Me.k5_.BackColor = System.Drawing.Color.White
        Me.k5_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k5_.Location = New System.Drawing.Point(361, 180)
        Me.k5_.Name = "k5_"
        Me.k5_.Size = New System.Drawing.Size(100, 19)
        Me.k5_.TabIndex = 1
        Me.k5_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k5
        '
        Me._k5.BackColor = System.Drawing.Color.White
        Me._k5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k5.Location = New System.Drawing.Point(461, 180)
        Me._k5.Name = "_k5"
        Me._k5.Size = New System.Drawing.Size(100, 19)
        Me._k5.TabIndex = 1
        Me._k5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r5
        '
        Me.r5.BackColor = System.Drawing.Color.White
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r5.Location = New System.Drawing.Point(561, 180)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(100, 19)
        Me.r5.TabIndex = 1
        Me.r5.Text = "ОК"
        Me.r5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k4_
        '
        Me.k4_.BackColor = System.Drawing.Color.White
        Me.k4_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k4_.Location = New System.Drawing.Point(361, 199)
        Me.k4_.Name = "k4_"
        Me.k4_.Size = New System.Drawing.Size(100, 19)
        Me.k4_.TabIndex = 1
        Me.k4_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k4
        '
        Me._k4.BackColor = System.Drawing.Color.White
        Me._k4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k4.Location = New System.Drawing.Point(461, 199)
        Me._k4.Name = "_k4"
        Me._k4.Size = New System.Drawing.Size(100, 19)
        Me._k4.TabIndex = 1
        Me._k4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r4
        '
        Me.r4.BackColor = System.Drawing.Color.White
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r4.Location = New System.Drawing.Point(561, 199)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(100, 19)
        Me.r4.TabIndex = 1
        Me.r4.Text = "ОК"
        Me.r4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k3_
        '
        Me.k3_.BackColor = System.Drawing.Color.White
        Me.k3_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k3_.Location = New System.Drawing.Point(361, 218)
        Me.k3_.Name = "k3_"
        Me.k3_.Size = New System.Drawing.Size(100, 19)
        Me.k3_.TabIndex = 1
        Me.k3_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k3
        '
        Me._k3.BackColor = System.Drawing.Color.White
        Me._k3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k3.Location = New System.Drawing.Point(461, 218)
        Me._k3.Name = "_k3"
        Me._k3.Size = New System.Drawing.Size(100, 19)
        Me._k3.TabIndex = 1
        Me._k3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r3
        '
        Me.r3.BackColor = System.Drawing.Color.White
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r3.Location = New System.Drawing.Point(561, 218)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(100, 19)
        Me.r3.TabIndex = 1
        Me.r3.Text = "ОК"
        Me.r3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k2_
        '
        Me.k2_.BackColor = System.Drawing.Color.White
        Me.k2_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k2_.Location = New System.Drawing.Point(361, 237)
        Me.k2_.Name = "k2_"
        Me.k2_.Size = New System.Drawing.Size(100, 19)
        Me.k2_.TabIndex = 1
        Me.k2_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k2
        '
        Me._k2.BackColor = System.Drawing.Color.White
        Me._k2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k2.Location = New System.Drawing.Point(461, 237)
        Me._k2.Name = "_k2"
        Me._k2.Size = New System.Drawing.Size(100, 19)
        Me._k2.TabIndex = 1
        Me._k2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r2
        '
        Me.r2.BackColor = System.Drawing.Color.White
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r2.Location = New System.Drawing.Point(561, 237)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(100, 19)
        Me.r2.TabIndex = 1
        Me.r2.Text = "ОК"
        Me.r2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k1_
        '
        Me.k1_.BackColor = System.Drawing.Color.White
        Me.k1_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k1_.Location = New System.Drawing.Point(361, 256)
        Me.k1_.Name = "k1_"
        Me.k1_.Size = New System.Drawing.Size(100, 19)
        Me.k1_.TabIndex = 1
        Me.k1_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k1
        '
        Me._k1.BackColor = System.Drawing.Color.White
        Me._k1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k1.Location = New System.Drawing.Point(461, 256)
        Me._k1.Name = "_k1"
        Me._k1.Size = New System.Drawing.Size(100, 19)
        Me._k1.TabIndex = 1
        Me._k1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r1
        '
        Me.r1.BackColor = System.Drawing.Color.White
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r1.Location = New System.Drawing.Point(561, 256)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(100, 19)
        Me.r1.TabIndex = 1
        Me.r1.Text = "ОК"
        Me.r1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k0_
        '
        Me.k0_.BackColor = System.Drawing.Color.White
        Me.k0_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k0_.Location = New System.Drawing.Point(361, 275)
        Me.k0_.Name = "k0_"
        Me.k0_.Size = New System.Drawing.Size(100, 19)
        Me.k0_.TabIndex = 1
        Me.k0_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k0
        '
        Me._k0.BackColor = System.Drawing.Color.White
        Me._k0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k0.Location = New System.Drawing.Point(461, 275)
        Me._k0.Name = "_k0"
        Me._k0.Size = New System.Drawing.Size(100, 19)
        Me._k0.TabIndex = 1
        Me._k0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r0
        '
        Me.r0.BackColor = System.Drawing.Color.White
        Me.r0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r0.Location = New System.Drawing.Point(561, 275)
        Me.r0.Name = "r0"
        Me.r0.Size = New System.Drawing.Size(100, 19)
        Me.r0.TabIndex = 1
        Me.r0.Text = "ОК"
        Me.r0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(188, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Параметр"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.White
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Location = New System.Drawing.Point(188, 28)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(173, 19)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Время измерения, с"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.White
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Location = New System.Drawing.Point(188, 47)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(173, 19)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Частота (мин), Гц"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.White
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label73.Location = New System.Drawing.Point(188, 66)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(173, 19)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Частота(max), Гц"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.White
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label74.Location = New System.Drawing.Point(188, 85)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(173, 19)
        Me.Label74.TabIndex = 1
        Me.Label74.Text = "Частота (мин), Гц"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.White
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label75.Location = New System.Drawing.Point(188, 104)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(173, 19)
        Me.Label75.TabIndex = 1
        Me.Label75.Text = "Частота(max), Гц"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.White
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label76.Location = New System.Drawing.Point(188, 123)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(173, 19)
        Me.Label76.TabIndex = 1
        Me.Label76.Text = "Адрес в сети"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.White
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.Location = New System.Drawing.Point(188, 142)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(173, 19)
        Me.Label77.TabIndex = 1
        Me.Label77.Text = "Тип протокола"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.White
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label78.Location = New System.Drawing.Point(188, 161)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(173, 19)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "Поток передачи"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.White
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label79.Location = New System.Drawing.Point(188, 180)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(173, 19)
        Me.Label79.TabIndex = 1
        Me.Label79.Text = "Коэффициент 1"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.White
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label80.Location = New System.Drawing.Point(188, 199)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(173, 19)
        Me.Label80.TabIndex = 1
        Me.Label80.Text = "Коэффициент 2"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.White
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label81.Location = New System.Drawing.Point(188, 218)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(173, 19)
        Me.Label81.TabIndex = 1
        Me.Label81.Text = "Коэффициент 3"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.White
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label82.Location = New System.Drawing.Point(188, 237)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(173, 19)
        Me.Label82.TabIndex = 1
        Me.Label82.Text = "Коэффициент 4"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.White
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label83.Location = New System.Drawing.Point(188, 256)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(173, 19)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Коэффициент 5"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.White
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label84.Location = New System.Drawing.Point(188, 275)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(173, 19)
        Me.Label84.TabIndex = 1
        Me.Label84.Text = "Коэффициент 6"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k11_
        '
        Me.k11_.BackColor = System.Drawing.Color.White
        Me.k11_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k11_.Location = New System.Drawing.Point(361, 313)
        Me.k11_.Name = "k11_"
        Me.k11_.Size = New System.Drawing.Size(100, 19)
        Me.k11_.TabIndex = 1
        Me.k11_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.White
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Location = New System.Drawing.Point(188, 313)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(173, 19)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Коэффициент 1"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k10_
        '
        Me.k10_.BackColor = System.Drawing.Color.White
        Me.k10_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k10_.Location = New System.Drawing.Point(361, 332)
        Me.k10_.Name = "k10_"
        Me.k10_.Size = New System.Drawing.Size(100, 19)
        Me.k10_.TabIndex = 1
        Me.k10_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.White
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label50.Location = New System.Drawing.Point(188, 332)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(173, 19)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "Коэффициент 2"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k9_
        '
        Me.k9_.BackColor = System.Drawing.Color.White
        Me.k9_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k9_.Location = New System.Drawing.Point(361, 351)
        Me.k9_.Name = "k9_"
        Me.k9_.Size = New System.Drawing.Size(100, 19)
        Me.k9_.TabIndex = 1
        Me.k9_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label52.Location = New System.Drawing.Point(188, 351)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(173, 19)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "Коэффициент 3"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k8_
        '
        Me.k8_.BackColor = System.Drawing.Color.White
        Me.k8_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k8_.Location = New System.Drawing.Point(361, 370)
        Me.k8_.Name = "k8_"
        Me.k8_.Size = New System.Drawing.Size(100, 19)
        Me.k8_.TabIndex = 1
        Me.k8_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label54.Location = New System.Drawing.Point(188, 370)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(173, 19)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Коэффициент 4"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k7_
        '
        Me.k7_.BackColor = System.Drawing.Color.White
        Me.k7_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k7_.Location = New System.Drawing.Point(361, 389)
        Me.k7_.Name = "k7_"
        Me.k7_.Size = New System.Drawing.Size(100, 19)
        Me.k7_.TabIndex = 1
        Me.k7_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k11
        '
        Me._k11.BackColor = System.Drawing.Color.White
        Me._k11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k11.Location = New System.Drawing.Point(461, 313)
        Me._k11.Name = "_k11"
        Me._k11.Size = New System.Drawing.Size(100, 19)
        Me._k11.TabIndex = 1
        Me._k11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Location = New System.Drawing.Point(188, 389)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(173, 19)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "Коэффициент 5"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k6_
        '
        Me.k6_.BackColor = System.Drawing.Color.White
        Me.k6_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k6_.Location = New System.Drawing.Point(361, 408)
        Me.k6_.Name = "k6_"
        Me.k6_.Size = New System.Drawing.Size(100, 19)
        Me.k6_.TabIndex = 1
        Me.k6_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k10
        '
        Me._k10.BackColor = System.Drawing.Color.White
        Me._k10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k10.Location = New System.Drawing.Point(461, 332)
        Me._k10.Name = "_k10"
        Me._k10.Size = New System.Drawing.Size(100, 19)
        Me._k10.TabIndex = 1
        Me._k10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Location = New System.Drawing.Point(188, 408)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(173, 19)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "Коэффициент 6"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k9
        '
        Me._k9.BackColor = System.Drawing.Color.White
        Me._k9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k9.Location = New System.Drawing.Point(461, 351)
        Me._k9.Name = "_k9"
        Me._k9.Size = New System.Drawing.Size(100, 19)
        Me._k9.TabIndex = 1
        Me._k9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k8
        '
        Me._k8.BackColor = System.Drawing.Color.White
        Me._k8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k8.Location = New System.Drawing.Point(461, 370)
        Me._k8.Name = "_k8"
        Me._k8.Size = New System.Drawing.Size(100, 19)
        Me._k8.TabIndex = 1
        Me._k8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k7
        '
        Me._k7.BackColor = System.Drawing.Color.White
        Me._k7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k7.Location = New System.Drawing.Point(461, 389)
        Me._k7.Name = "_k7"
        Me._k7.Size = New System.Drawing.Size(100, 19)
        Me._k7.TabIndex = 1
        Me._k7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k6
        '
        Me._k6.BackColor = System.Drawing.Color.White
        Me._k6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k6.Location = New System.Drawing.Point(461, 408)
        Me._k6.Name = "_k6"
        Me._k6.Size = New System.Drawing.Size(100, 19)
        Me._k6.TabIndex = 1
        Me._k6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r11
        '
        Me.r11.BackColor = System.Drawing.Color.White
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r11.Location = New System.Drawing.Point(561, 313)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(100, 19)
        Me.r11.TabIndex = 1
        Me.r11.Text = "ОК"
        Me.r11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r10
        '
        Me.r10.BackColor = System.Drawing.Color.White
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r10.Location = New System.Drawing.Point(561, 332)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(100, 19)
        Me.r10.TabIndex = 1
        Me.r10.Text = "ОК"
        Me.r10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r9
        '
        Me.r9.BackColor = System.Drawing.Color.White
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r9.Location = New System.Drawing.Point(561, 351)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(100, 19)
        Me.r9.TabIndex = 1
        Me.r9.Text = "ОК"
        Me.r9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r8
        '
        Me.r8.BackColor = System.Drawing.Color.White
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r8.Location = New System.Drawing.Point(561, 370)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(100, 19)
        Me.r8.TabIndex = 1
        Me.r8.Text = "ОК"
        Me.r8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r7
        '
        Me.r7.BackColor = System.Drawing.Color.White
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r7.Location = New System.Drawing.Point(561, 389)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(100, 19)
        Me.r7.TabIndex = 1
        Me.r7.Text = "ОК"
        Me.r7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r6
        '
        Me.r6.BackColor = System.Drawing.Color.White
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r6.Location = New System.Drawing.Point(561, 408)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(100, 19)
        Me.r6.TabIndex = 1
        Me.r6.Text = "ОК"
        Me.r6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k17_
        '
        Me.k17_.BackColor = System.Drawing.Color.White
        Me.k17_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k17_.Location = New System.Drawing.Point(361, 446)
        Me.k17_.Name = "k17_"
        Me.k17_.Size = New System.Drawing.Size(100, 19)
        Me.k17_.TabIndex = 1
        Me.k17_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k23_
        '
        Me.k23_.BackColor = System.Drawing.Color.White
        Me.k23_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k23_.Location = New System.Drawing.Point(361, 579)
        Me.k23_.Name = "k23_"
        Me.k23_.Size = New System.Drawing.Size(100, 19)
        Me.k23_.TabIndex = 1
        Me.k23_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.White
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label87.Location = New System.Drawing.Point(188, 446)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(173, 19)
        Me.Label87.TabIndex = 1
        Me.Label87.Text = "Коэффициент 1"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k16_
        '
        Me.k16_.BackColor = System.Drawing.Color.White
        Me.k16_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k16_.Location = New System.Drawing.Point(361, 465)
        Me.k16_.Name = "k16_"
        Me.k16_.Size = New System.Drawing.Size(100, 19)
        Me.k16_.TabIndex = 1
        Me.k16_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.White
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label89.Location = New System.Drawing.Point(188, 579)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(173, 19)
        Me.Label89.TabIndex = 1
        Me.Label89.Text = "Коэффициент 1"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k22_
        '
        Me.k22_.BackColor = System.Drawing.Color.White
        Me.k22_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k22_.Location = New System.Drawing.Point(361, 598)
        Me.k22_.Name = "k22_"
        Me.k22_.Size = New System.Drawing.Size(100, 19)
        Me.k22_.TabIndex = 1
        Me.k22_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.White
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label91.Location = New System.Drawing.Point(188, 465)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(173, 19)
        Me.Label91.TabIndex = 1
        Me.Label91.Text = "Коэффициент 2"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k15_
        '
        Me.k15_.BackColor = System.Drawing.Color.White
        Me.k15_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k15_.Location = New System.Drawing.Point(361, 484)
        Me.k15_.Name = "k15_"
        Me.k15_.Size = New System.Drawing.Size(100, 19)
        Me.k15_.TabIndex = 1
        Me.k15_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.White
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label93.Location = New System.Drawing.Point(188, 598)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(173, 19)
        Me.Label93.TabIndex = 1
        Me.Label93.Text = "Коэффициент 2"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k21_
        '
        Me.k21_.BackColor = System.Drawing.Color.White
        Me.k21_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k21_.Location = New System.Drawing.Point(361, 617)
        Me.k21_.Name = "k21_"
        Me.k21_.Size = New System.Drawing.Size(100, 19)
        Me.k21_.TabIndex = 1
        Me.k21_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.White
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label95.Location = New System.Drawing.Point(188, 484)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(173, 19)
        Me.Label95.TabIndex = 1
        Me.Label95.Text = "Коэффициент 3"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k14_
        '
        Me.k14_.BackColor = System.Drawing.Color.White
        Me.k14_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k14_.Location = New System.Drawing.Point(361, 503)
        Me.k14_.Name = "k14_"
        Me.k14_.Size = New System.Drawing.Size(100, 19)
        Me.k14_.TabIndex = 1
        Me.k14_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.White
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label97.Location = New System.Drawing.Point(188, 617)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(173, 19)
        Me.Label97.TabIndex = 1
        Me.Label97.Text = "Коэффициент 3"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k20_
        '
        Me.k20_.BackColor = System.Drawing.Color.White
        Me.k20_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k20_.Location = New System.Drawing.Point(361, 636)
        Me.k20_.Name = "k20_"
        Me.k20_.Size = New System.Drawing.Size(100, 19)
        Me.k20_.TabIndex = 1
        Me.k20_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.White
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label99.Location = New System.Drawing.Point(188, 503)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(173, 19)
        Me.Label99.TabIndex = 1
        Me.Label99.Text = "Коэффициент 4"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'k13_
        '
        Me.k13_.BackColor = System.Drawing.Color.White
        Me.k13_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k13_.Location = New System.Drawing.Point(361, 522)
        Me.k13_.Name = "k13_"
        Me.k13_.Size = New System.Drawing.Size(100, 19)
        Me.k13_.TabIndex = 1
        Me.k13_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.White
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label101.Location = New System.Drawing.Point(188, 636)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(173, 19)
        Me.Label101.TabIndex = 1
        Me.Label101.Text = "Коэффициент 4"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k17
        '
        Me._k17.BackColor = System.Drawing.Color.White
        Me._k17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k17.Location = New System.Drawing.Point(461, 446)
        Me._k17.Name = "_k17"
        Me._k17.Size = New System.Drawing.Size(100, 19)
        Me._k17.TabIndex = 1
        Me._k17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k19_
        '
        Me.k19_.BackColor = System.Drawing.Color.White
        Me.k19_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k19_.Location = New System.Drawing.Point(361, 655)
        Me.k19_.Name = "k19_"
        Me.k19_.Size = New System.Drawing.Size(100, 19)
        Me.k19_.TabIndex = 1
        Me.k19_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.White
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label104.Location = New System.Drawing.Point(188, 522)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(173, 19)
        Me.Label104.TabIndex = 1
        Me.Label104.Text = "Коэффициент 5"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k23
        '
        Me._k23.BackColor = System.Drawing.Color.White
        Me._k23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k23.Location = New System.Drawing.Point(461, 579)
        Me._k23.Name = "_k23"
        Me._k23.Size = New System.Drawing.Size(100, 19)
        Me._k23.TabIndex = 1
        Me._k23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k12_
        '
        Me.k12_.BackColor = System.Drawing.Color.White
        Me.k12_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k12_.Location = New System.Drawing.Point(361, 541)
        Me.k12_.Name = "k12_"
        Me.k12_.Size = New System.Drawing.Size(100, 19)
        Me.k12_.TabIndex = 1
        Me.k12_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.White
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label107.Location = New System.Drawing.Point(188, 655)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(173, 19)
        Me.Label107.TabIndex = 1
        Me.Label107.Text = "Коэффициент 5"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k16
        '
        Me._k16.BackColor = System.Drawing.Color.White
        Me._k16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k16.Location = New System.Drawing.Point(461, 465)
        Me._k16.Name = "_k16"
        Me._k16.Size = New System.Drawing.Size(100, 19)
        Me._k16.TabIndex = 1
        Me._k16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k18_
        '
        Me.k18_.BackColor = System.Drawing.Color.White
        Me.k18_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k18_.Location = New System.Drawing.Point(361, 674)
        Me.k18_.Name = "k18_"
        Me.k18_.Size = New System.Drawing.Size(100, 19)
        Me.k18_.TabIndex = 1
        Me.k18_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.White
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label110.Location = New System.Drawing.Point(188, 541)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(173, 19)
        Me.Label110.TabIndex = 1
        Me.Label110.Text = "Коэффициент 6"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k22
        '
        Me._k22.BackColor = System.Drawing.Color.White
        Me._k22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k22.Location = New System.Drawing.Point(461, 598)
        Me._k22.Name = "_k22"
        Me._k22.Size = New System.Drawing.Size(100, 19)
        Me._k22.TabIndex = 1
        Me._k22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.White
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label112.Location = New System.Drawing.Point(188, 674)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(173, 19)
        Me.Label112.TabIndex = 1
        Me.Label112.Text = "Коэффициент 6"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k15
        '
        Me._k15.BackColor = System.Drawing.Color.White
        Me._k15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k15.Location = New System.Drawing.Point(461, 484)
        Me._k15.Name = "_k15"
        Me._k15.Size = New System.Drawing.Size(100, 19)
        Me._k15.TabIndex = 1
        Me._k15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k21
        '
        Me._k21.BackColor = System.Drawing.Color.White
        Me._k21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k21.Location = New System.Drawing.Point(461, 617)
        Me._k21.Name = "_k21"
        Me._k21.Size = New System.Drawing.Size(100, 19)
        Me._k21.TabIndex = 1
        Me._k21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k14
        '
        Me._k14.BackColor = System.Drawing.Color.White
        Me._k14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k14.Location = New System.Drawing.Point(461, 503)
        Me._k14.Name = "_k14"
        Me._k14.Size = New System.Drawing.Size(100, 19)
        Me._k14.TabIndex = 1
        Me._k14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k20
        '
        Me._k20.BackColor = System.Drawing.Color.White
        Me._k20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k20.Location = New System.Drawing.Point(461, 636)
        Me._k20.Name = "_k20"
        Me._k20.Size = New System.Drawing.Size(100, 19)
        Me._k20.TabIndex = 1
        Me._k20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k13
        '
        Me._k13.BackColor = System.Drawing.Color.White
        Me._k13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k13.Location = New System.Drawing.Point(461, 522)
        Me._k13.Name = "_k13"
        Me._k13.Size = New System.Drawing.Size(100, 19)
        Me._k13.TabIndex = 1
        Me._k13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k19
        '
        Me._k19.BackColor = System.Drawing.Color.White
        Me._k19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k19.Location = New System.Drawing.Point(461, 655)
        Me._k19.Name = "_k19"
        Me._k19.Size = New System.Drawing.Size(100, 19)
        Me._k19.TabIndex = 1
        Me._k19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k12
        '
        Me._k12.BackColor = System.Drawing.Color.White
        Me._k12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k12.Location = New System.Drawing.Point(461, 541)
        Me._k12.Name = "_k12"
        Me._k12.Size = New System.Drawing.Size(100, 19)
        Me._k12.TabIndex = 1
        Me._k12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_k18
        '
        Me._k18.BackColor = System.Drawing.Color.White
        Me._k18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k18.Location = New System.Drawing.Point(461, 674)
        Me._k18.Name = "_k18"
        Me._k18.Size = New System.Drawing.Size(100, 19)
        Me._k18.TabIndex = 1
        Me._k18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r17
        '
        Me.r17.BackColor = System.Drawing.Color.White
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r17.Location = New System.Drawing.Point(561, 446)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(100, 19)
        Me.r17.TabIndex = 1
        Me.r17.Text = "ОК"
        Me.r17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r23
        '
        Me.r23.BackColor = System.Drawing.Color.White
        Me.r23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r23.Location = New System.Drawing.Point(561, 579)
        Me.r23.Name = "r23"
        Me.r23.Size = New System.Drawing.Size(100, 19)
        Me.r23.TabIndex = 1
        Me.r23.Text = "ОК"
        Me.r23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r16
        '
        Me.r16.BackColor = System.Drawing.Color.White
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r16.Location = New System.Drawing.Point(561, 465)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(100, 19)
        Me.r16.TabIndex = 1
        Me.r16.Text = "ОК"
        Me.r16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r22
        '
        Me.r22.BackColor = System.Drawing.Color.White
        Me.r22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r22.Location = New System.Drawing.Point(561, 598)
        Me.r22.Name = "r22"
        Me.r22.Size = New System.Drawing.Size(100, 19)
        Me.r22.TabIndex = 1
        Me.r22.Text = "ОК"
        Me.r22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r15
        '
        Me.r15.BackColor = System.Drawing.Color.White
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r15.Location = New System.Drawing.Point(561, 484)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(100, 19)
        Me.r15.TabIndex = 1
        Me.r15.Text = "ОК"
        Me.r15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r21
        '
        Me.r21.BackColor = System.Drawing.Color.White
        Me.r21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r21.Location = New System.Drawing.Point(561, 617)
        Me.r21.Name = "r21"
        Me.r21.Size = New System.Drawing.Size(100, 19)
        Me.r21.TabIndex = 1
        Me.r21.Text = "ОК"
        Me.r21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r14
        '
        Me.r14.BackColor = System.Drawing.Color.White
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r14.Location = New System.Drawing.Point(561, 503)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(100, 19)
        Me.r14.TabIndex = 1
        Me.r14.Text = "ОК"
        Me.r14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r20
        '
        Me.r20.BackColor = System.Drawing.Color.White
        Me.r20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r20.Location = New System.Drawing.Point(561, 636)
        Me.r20.Name = "r20"
        Me.r20.Size = New System.Drawing.Size(100, 19)
        Me.r20.TabIndex = 1
        Me.r20.Text = "ОК"
        Me.r20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r13
        '
        Me.r13.BackColor = System.Drawing.Color.White
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r13.Location = New System.Drawing.Point(561, 522)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(100, 19)
        Me.r13.TabIndex = 1
        Me.r13.Text = "ОК"
        Me.r13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r19
        '
        Me.r19.BackColor = System.Drawing.Color.White
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r19.Location = New System.Drawing.Point(561, 655)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(100, 19)
        Me.r19.TabIndex = 1
        Me.r19.Text = "ОК"
        Me.r19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r12
        '
        Me.r12.BackColor = System.Drawing.Color.White
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r12.Location = New System.Drawing.Point(561, 541)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(100, 19)
        Me.r12.TabIndex = 1
        Me.r12.Text = "ОК"
        Me.r12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r18
        '
        Me.r18.BackColor = System.Drawing.Color.White
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r18.Location = New System.Drawing.Point(561, 674)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(100, 19)
        Me.r18.TabIndex = 1
        Me.r18.Text = "ОК"
        Me.r18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.SystemColors.Control
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label133.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label133.Location = New System.Drawing.Point(15, 28)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(173, 19)
        Me.Label133.TabIndex = 1
        Me.Label133.Text = "Общие параметры"
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.SystemColors.Control
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label134.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label134.Location = New System.Drawing.Point(15, 47)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(173, 38)
        Me.Label134.TabIndex = 1
        Me.Label134.Text = "Параметры частотых входов"
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.SystemColors.Control
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label135.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label135.Location = New System.Drawing.Point(15, 85)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(173, 38)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Параметры частотного выхода"
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.SystemColors.Control
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label136.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label136.Location = New System.Drawing.Point(15, 123)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(173, 57)
        Me.Label136.TabIndex = 1
        Me.Label136.Text = "Параметры протокола RS232/RS485"
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.SystemColors.Control
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label137.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label137.Location = New System.Drawing.Point(15, 180)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(173, 133)
        Me.Label137.TabIndex = 1
        Me.Label137.Text = "Датчик 1"
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.SystemColors.Control
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label138.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label138.Location = New System.Drawing.Point(15, 313)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(173, 133)
        Me.Label138.TabIndex = 1
        Me.Label138.Text = "Датчик 2"
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.SystemColors.Control
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label139.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label139.Location = New System.Drawing.Point(15, 446)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(173, 133)
        Me.Label139.TabIndex = 1
        Me.Label139.Text = "Датчик 3"
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.SystemColors.Control
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label140.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label140.Location = New System.Drawing.Point(15, 579)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(173, 133)
        Me.Label140.TabIndex = 1
        Me.Label140.Text = "Датчик 4"
        '
        'k27_
        '
        Me.k27_.BackColor = System.Drawing.Color.White
        Me.k27_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k27_.Location = New System.Drawing.Point(361, 693)
        Me.k27_.Name = "k27_"
        Me.k27_.Size = New System.Drawing.Size(100, 19)
        Me.k27_.TabIndex = 1
        Me.k27_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Location = New System.Drawing.Point(188, 693)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(173, 19)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Полный бак, л"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k27
        '
        Me._k27.BackColor = System.Drawing.Color.White
        Me._k27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k27.Location = New System.Drawing.Point(461, 693)
        Me._k27.Name = "_k27"
        Me._k27.Size = New System.Drawing.Size(100, 19)
        Me._k27.TabIndex = 1
        Me._k27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r27
        '
        Me.r27.BackColor = System.Drawing.Color.White
        Me.r27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r27.Location = New System.Drawing.Point(561, 693)
        Me.r27.Name = "r27"
        Me.r27.Size = New System.Drawing.Size(100, 19)
        Me.r27.TabIndex = 1
        Me.r27.Text = "ОК"
        Me.r27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k26_
        '
        Me.k26_.BackColor = System.Drawing.Color.White
        Me.k26_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k26_.Location = New System.Drawing.Point(361, 560)
        Me.k26_.Name = "k26_"
        Me.k26_.Size = New System.Drawing.Size(100, 19)
        Me.k26_.TabIndex = 1
        Me.k26_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Location = New System.Drawing.Point(188, 560)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(173, 19)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Полный бак, л"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k26
        '
        Me._k26.BackColor = System.Drawing.Color.White
        Me._k26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k26.Location = New System.Drawing.Point(461, 560)
        Me._k26.Name = "_k26"
        Me._k26.Size = New System.Drawing.Size(100, 19)
        Me._k26.TabIndex = 1
        Me._k26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r26
        '
        Me.r26.BackColor = System.Drawing.Color.White
        Me.r26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r26.Location = New System.Drawing.Point(561, 560)
        Me.r26.Name = "r26"
        Me.r26.Size = New System.Drawing.Size(100, 19)
        Me.r26.TabIndex = 1
        Me.r26.Text = "ОК"
        Me.r26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k25_
        '
        Me.k25_.BackColor = System.Drawing.Color.White
        Me.k25_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k25_.Location = New System.Drawing.Point(361, 427)
        Me.k25_.Name = "k25_"
        Me.k25_.Size = New System.Drawing.Size(100, 19)
        Me.k25_.TabIndex = 1
        Me.k25_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Location = New System.Drawing.Point(188, 427)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(173, 19)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Полный бак, л"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k25
        '
        Me._k25.BackColor = System.Drawing.Color.White
        Me._k25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k25.Location = New System.Drawing.Point(461, 427)
        Me._k25.Name = "_k25"
        Me._k25.Size = New System.Drawing.Size(100, 19)
        Me._k25.TabIndex = 1
        Me._k25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r25
        '
        Me.r25.BackColor = System.Drawing.Color.White
        Me.r25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r25.Location = New System.Drawing.Point(561, 427)
        Me.r25.Name = "r25"
        Me.r25.Size = New System.Drawing.Size(100, 19)
        Me.r25.TabIndex = 1
        Me.r25.Text = "ОК"
        Me.r25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k24_
        '
        Me.k24_.BackColor = System.Drawing.Color.White
        Me.k24_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k24_.Location = New System.Drawing.Point(361, 294)
        Me.k24_.Name = "k24_"
        Me.k24_.Size = New System.Drawing.Size(100, 19)
        Me.k24_.TabIndex = 1
        Me.k24_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.White
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.Location = New System.Drawing.Point(188, 294)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(173, 19)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Полный бак, л"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_k24
        '
        Me._k24.BackColor = System.Drawing.Color.White
        Me._k24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._k24.Location = New System.Drawing.Point(461, 294)
        Me._k24.Name = "_k24"
        Me._k24.Size = New System.Drawing.Size(100, 19)
        Me._k24.TabIndex = 1
        Me._k24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r24
        '
        Me.r24.BackColor = System.Drawing.Color.White
        Me.r24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r24.Location = New System.Drawing.Point(561, 294)
        Me.r24.Name = "r24"
        Me.r24.Size = New System.Drawing.Size(100, 19)
        Me.r24.TabIndex = 1
        Me.r24.Text = "ОК"
        Me.r24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k30_
        '
        Me.k30_.BackColor = System.Drawing.Color.White
        Me.k30_.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k30_.Location = New System.Drawing.Point(361, 66)
        Me.k30_.Name = "k30_"
        Me.k30_.Size = New System.Drawing.Size(100, 19)
        Me.k30_.TabIndex = 1
        Me.k30_.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmVerify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(673, 732)
        Me.Controls.Add(Me.r24)
        Me.Controls.Add(Me.r25)
        Me.Controls.Add(Me.r26)
        Me.Controls.Add(Me.r27)
        Me.Controls.Add(Me.r18)
        Me.Controls.Add(Me.r6)
        Me.Controls.Add(Me.r12)
        Me.Controls.Add(Me.r0)
        Me.Controls.Add(Me.r19)
        Me.Controls.Add(Me.r7)
        Me.Controls.Add(Me.r13)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.r20)
        Me.Controls.Add(Me.r8)
        Me.Controls.Add(Me.r14)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r21)
        Me.Controls.Add(Me.r9)
        Me.Controls.Add(Me.r15)
        Me.Controls.Add(Me.r3)
        Me.Controls.Add(Me.r22)
        Me.Controls.Add(Me.r10)
        Me.Controls.Add(Me.r16)
        Me.Controls.Add(Me.r4)
        Me.Controls.Add(Me.r23)
        Me.Controls.Add(Me.r11)
        Me.Controls.Add(Me.r17)
        Me.Controls.Add(Me.r5)
        Me.Controls.Add(Me.r34)
        Me.Controls.Add(Me.r33)
        Me.Controls.Add(Me.r35)
        Me.Controls.Add(Me.r32)
        Me.Controls.Add(Me.r31)
        Me.Controls.Add(Me._k24)
        Me.Controls.Add(Me._k25)
        Me.Controls.Add(Me._k26)
        Me.Controls.Add(Me._k27)
        Me.Controls.Add(Me.r30)
        Me.Controls.Add(Me._k18)
        Me.Controls.Add(Me._k6)
        Me.Controls.Add(Me._k12)
        Me.Controls.Add(Me._k0)
        Me.Controls.Add(Me._k19)
        Me.Controls.Add(Me._k7)
        Me.Controls.Add(Me._k13)
        Me.Controls.Add(Me._k1)
        Me.Controls.Add(Me._k20)
        Me.Controls.Add(Me._k8)
        Me.Controls.Add(Me._k14)
        Me.Controls.Add(Me._k2)
        Me.Controls.Add(Me._k21)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me._k9)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me._k15)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me._k3)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me._k22)
        Me.Controls.Add(Me.k24_)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.k25_)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.k26_)
        Me.Controls.Add(Me.k27_)
        Me.Controls.Add(Me._k10)
        Me.Controls.Add(Me.k18_)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me._k16)
        Me.Controls.Add(Me.k6_)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me._k4)
        Me.Controls.Add(Me.k12_)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me._k23)
        Me.Controls.Add(Me.k0_)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me._k11)
        Me.Controls.Add(Me.k19_)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me._k17)
        Me.Controls.Add(Me.k7_)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me._k5)
        Me.Controls.Add(Me.k13_)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.k1_)
        Me.Controls.Add(Me.k20_)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.k8_)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me._k34)
        Me.Controls.Add(Me.k14_)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.k2_)
        Me.Controls.Add(Me.k21_)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.k9_)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me._k33)
        Me.Controls.Add(Me.k15_)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.k3_)
        Me.Controls.Add(Me.k22_)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.k10_)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me._k35)
        Me.Controls.Add(Me.k16_)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.k4_)
        Me.Controls.Add(Me.k23_)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.k11_)
        Me.Controls.Add(Me.k17_)
        Me.Controls.Add(Me._k32)
        Me.Controls.Add(Me.k5_)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me._k31)
        Me.Controls.Add(Me.k34_)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.k30_)
        Me.Controls.Add(Me._k30)
        Me.Controls.Add(Me.k33_)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.r29)
        Me.Controls.Add(Me.k35_)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me._k29)
        Me.Controls.Add(Me.k32_)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.r28)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me._k28)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.k31_)
        Me.Controls.Add(Me.k29_)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.Label137)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.k28_)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmVerify"
        Me.Text = "Проверка"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents k28_ As System.Windows.Forms.Label
    Friend WithEvents _k28 As System.Windows.Forms.Label
    Friend WithEvents r28 As System.Windows.Forms.Label
    Friend WithEvents k29_ As System.Windows.Forms.Label
    Friend WithEvents _k29 As System.Windows.Forms.Label
    Friend WithEvents r29 As System.Windows.Forms.Label
    Friend WithEvents _k30 As System.Windows.Forms.Label
    Friend WithEvents r30 As System.Windows.Forms.Label
    Friend WithEvents k31_ As System.Windows.Forms.Label
    Friend WithEvents _k31 As System.Windows.Forms.Label
    Friend WithEvents r31 As System.Windows.Forms.Label
    Friend WithEvents k32_ As System.Windows.Forms.Label
    Friend WithEvents _k32 As System.Windows.Forms.Label
    Friend WithEvents r32 As System.Windows.Forms.Label
    Friend WithEvents k35_ As System.Windows.Forms.Label
    Friend WithEvents _k35 As System.Windows.Forms.Label
    Friend WithEvents r35 As System.Windows.Forms.Label
    Friend WithEvents k33_ As System.Windows.Forms.Label
    Friend WithEvents _k33 As System.Windows.Forms.Label
    Friend WithEvents r33 As System.Windows.Forms.Label
    Friend WithEvents k34_ As System.Windows.Forms.Label
    Friend WithEvents _k34 As System.Windows.Forms.Label
    Friend WithEvents r34 As System.Windows.Forms.Label
    Friend WithEvents k5_ As System.Windows.Forms.Label
    Friend WithEvents _k5 As System.Windows.Forms.Label
    Friend WithEvents r5 As System.Windows.Forms.Label
    Friend WithEvents k4_ As System.Windows.Forms.Label
    Friend WithEvents _k4 As System.Windows.Forms.Label
    Friend WithEvents r4 As System.Windows.Forms.Label
    Friend WithEvents k3_ As System.Windows.Forms.Label
    Friend WithEvents _k3 As System.Windows.Forms.Label
    Friend WithEvents r3 As System.Windows.Forms.Label
    Friend WithEvents k2_ As System.Windows.Forms.Label
    Friend WithEvents _k2 As System.Windows.Forms.Label
    Friend WithEvents r2 As System.Windows.Forms.Label
    Friend WithEvents k1_ As System.Windows.Forms.Label
    Friend WithEvents _k1 As System.Windows.Forms.Label
    Friend WithEvents r1 As System.Windows.Forms.Label
    Friend WithEvents k0_ As System.Windows.Forms.Label
    Friend WithEvents _k0 As System.Windows.Forms.Label
    Friend WithEvents r0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents k11_ As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents k10_ As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents k9_ As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents k8_ As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents k7_ As System.Windows.Forms.Label
    Friend WithEvents _k11 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents k6_ As System.Windows.Forms.Label
    Friend WithEvents _k10 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents _k9 As System.Windows.Forms.Label
    Friend WithEvents _k8 As System.Windows.Forms.Label
    Friend WithEvents _k7 As System.Windows.Forms.Label
    Friend WithEvents _k6 As System.Windows.Forms.Label
    Friend WithEvents r11 As System.Windows.Forms.Label
    Friend WithEvents r10 As System.Windows.Forms.Label
    Friend WithEvents r9 As System.Windows.Forms.Label
    Friend WithEvents r8 As System.Windows.Forms.Label
    Friend WithEvents r7 As System.Windows.Forms.Label
    Friend WithEvents r6 As System.Windows.Forms.Label
    Friend WithEvents k17_ As System.Windows.Forms.Label
    Friend WithEvents k23_ As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents k16_ As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents k22_ As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents k15_ As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents k21_ As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents k14_ As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents k20_ As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents k13_ As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents _k17 As System.Windows.Forms.Label
    Friend WithEvents k19_ As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents _k23 As System.Windows.Forms.Label
    Friend WithEvents k12_ As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents _k16 As System.Windows.Forms.Label
    Friend WithEvents k18_ As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents _k22 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents _k15 As System.Windows.Forms.Label
    Friend WithEvents _k21 As System.Windows.Forms.Label
    Friend WithEvents _k14 As System.Windows.Forms.Label
    Friend WithEvents _k20 As System.Windows.Forms.Label
    Friend WithEvents _k13 As System.Windows.Forms.Label
    Friend WithEvents _k19 As System.Windows.Forms.Label
    Friend WithEvents _k12 As System.Windows.Forms.Label
    Friend WithEvents _k18 As System.Windows.Forms.Label
    Friend WithEvents r17 As System.Windows.Forms.Label
    Friend WithEvents r23 As System.Windows.Forms.Label
    Friend WithEvents r16 As System.Windows.Forms.Label
    Friend WithEvents r22 As System.Windows.Forms.Label
    Friend WithEvents r15 As System.Windows.Forms.Label
    Friend WithEvents r21 As System.Windows.Forms.Label
    Friend WithEvents r14 As System.Windows.Forms.Label
    Friend WithEvents r20 As System.Windows.Forms.Label
    Friend WithEvents r13 As System.Windows.Forms.Label
    Friend WithEvents r19 As System.Windows.Forms.Label
    Friend WithEvents r12 As System.Windows.Forms.Label
    Friend WithEvents r18 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents k27_ As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents _k27 As System.Windows.Forms.Label
    Friend WithEvents r27 As System.Windows.Forms.Label
    Friend WithEvents k26_ As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents _k26 As System.Windows.Forms.Label
    Friend WithEvents r26 As System.Windows.Forms.Label
    Friend WithEvents k25_ As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents _k25 As System.Windows.Forms.Label
    Friend WithEvents r25 As System.Windows.Forms.Label
    Friend WithEvents k24_ As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents _k24 As System.Windows.Forms.Label
    Friend WithEvents r24 As System.Windows.Forms.Label
    Friend WithEvents k30_ As System.Windows.Forms.Label
End Class
