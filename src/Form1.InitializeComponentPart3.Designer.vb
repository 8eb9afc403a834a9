Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.BASE4.Controls.Add(Me.Label_tou1_4)
        Me.BASE4.Controls.Add(Me.Label_tou1_5)
        Me.BASE4.Controls.Add(Me.Label_tou1_6)
        Me.BASE4.Controls.Add(Me.Label_tou1_7)
        Me.BASE4.Controls.Add(Me.Label_tou1_8)
        Me.BASE4.Controls.Add(Me.Label_tou1_9)
        Me.BASE4.Controls.Add(Me.Label_tou1_10)
        Me.BASE4.Controls.Add(Me.Label_tou1_11)
        Me.BASE4.Controls.Add(Me.Label_tou1_12)
        Me.BASE4.Controls.Add(Me.Label_tou1_13)
        Me.BASE4.Controls.Add(Me.Label_tou1_14)
        Me.BASE4.Controls.Add(Me.Label_tou1_15)
        Me.BASE4.Controls.Add(Me.Label_tou1_16)
        Me.BASE4.Controls.Add(Me.Label_tou2_0)
        Me.BASE4.Controls.Add(Me.Label_tou2_1)
        Me.BASE4.Controls.Add(Me.Label_tou2_2)
        Me.BASE4.Controls.Add(Me.Label_tou2_3)
        Me.BASE4.Controls.Add(Me.Label_tou2_4)
        Me.BASE4.Controls.Add(Me.Label_tou2_5)
        Me.BASE4.Controls.Add(Me.Label_tou2_17)
        Me.BASE4.Controls.Add(Me.Label_tou2_18)
        Me.BASE4.Controls.Add(Me.Label_tou2_19)
        Me.BASE4.Controls.Add(Me.Label_sen0_0)
        Me.BASE4.Controls.Add(Me.Label_sen0_1)
        Me.BASE4.Controls.Add(Me.Label_sen0_2)
        Me.BASE4.Controls.Add(Me.Label_sen0_3)
        Me.BASE4.Controls.Add(Me.Label_sen0_4)
        Me.BASE4.Controls.Add(Me.Label_sen0_5)
        Me.BASE4.Controls.Add(Me.Label_sen0_6)
        Me.BASE4.Controls.Add(Me.Label_sen0_7)
        Me.BASE4.Controls.Add(Me.Label_sen0_8)
        Me.BASE4.Controls.Add(Me.Label_sen0_9)
        Me.BASE4.Controls.Add(Me.Label_sen0_10)
        Me.BASE4.Controls.Add(Me.Label_sen0_11)
        Me.BASE4.Controls.Add(Me.Label_sen0_12)
        Me.BASE4.Controls.Add(Me.Label_sen0_13)
        Me.BASE4.Controls.Add(Me.Label_sen0_14)
        Me.BASE4.Controls.Add(Me.Label_sen0_15)
        Me.BASE4.Controls.Add(Me.Label_sen0_16)
        Me.BASE4.Controls.Add(Me.Label_sen1_0)
        Me.BASE4.Controls.Add(Me.Label_sen1_1)
        Me.BASE4.Controls.Add(Me.Label_sen1_2)
        Me.BASE4.Controls.Add(Me.Label_sen1_3)
        Me.BASE4.Controls.Add(Me.Label_sen1_4)
        Me.BASE4.Controls.Add(Me.Label_sen1_5)
        Me.BASE4.Controls.Add(Me.Label_sen1_17)
        Me.BASE4.Controls.Add(Me.Label_sen1_18)
        Me.BASE4.Controls.Add(Me.Label_sen1_19)
        Me.BASE4.Controls.Add(Me.Label_rui0_0)
        Me.BASE4.Controls.Add(Me.Label_rui0_1)
        Me.BASE4.Controls.Add(Me.Label_rui0_2)
        Me.BASE4.Controls.Add(Me.Label_rui0_3)
        Me.BASE4.Controls.Add(Me.Label_rui0_4)
        Me.BASE4.Controls.Add(Me.Label_rui0_5)
        Me.BASE4.Controls.Add(Me.Label_rui0_6)
        Me.BASE4.Controls.Add(Me.Label_rui0_7)
        Me.BASE4.Controls.Add(Me.Label_rui0_8)
        Me.BASE4.Controls.Add(Me.Label_rui0_9)
        Me.BASE4.Controls.Add(Me.Label_rui0_10)
        Me.BASE4.Controls.Add(Me.Label_rui0_11)
        Me.BASE4.Controls.Add(Me.Label_rui0_12)
        Me.BASE4.Controls.Add(Me.Label_rui0_13)
        Me.BASE4.Controls.Add(Me.Label_rui0_14)
        Me.BASE4.Controls.Add(Me.Label_rui0_15)
        Me.BASE4.Controls.Add(Me.Label_rui0_16)
        Me.BASE4.Controls.Add(Me.Label_rui1_0)
        Me.BASE4.Controls.Add(Me.Label_rui1_1)
        Me.BASE4.Controls.Add(Me.Label_rui1_2)
        Me.BASE4.Controls.Add(Me.Label_rui1_3)
        Me.BASE4.Controls.Add(Me.Label_rui1_4)
        Me.BASE4.Controls.Add(Me.Label_rui1_5)
        Me.BASE4.Controls.Add(Me.Label_rui1_17)
        Me.BASE4.Controls.Add(Me.Label_rui1_18)
        Me.BASE4.Controls.Add(Me.Label_rui1_19)
        Me.BASE4.Controls.Add(Me.PictureBox1)
        Me.BASE4.Controls.Add(Me.PictureBox2)
        Me.BASE4.Controls.Add(Me.PictureBox3)
        Me.BASE4.Controls.Add(Me.PictureBox4)
        Me.BASE4.Controls.Add(Me.PictureBox5)
        Me.BASE4.Controls.Add(Me.PictureBox6)
        Me.BASE4.Controls.Add(Me.PictureBox7)
        Me.BASE4.Location = New System.Drawing.Point(0, 500)
        Me.BASE4.Name = "BASE4"
        Me.BASE4.Size = New System.Drawing.Size(800, 810)
        Me.BASE4.TabIndex = 25
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(552, 83)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(46, 20)
        Me.Button2.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(231, 63)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(46, 20)
        Me.Button1.TabIndex = 2
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(463, 84)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox4.TabIndex = 4
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(447, 62)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox3.TabIndex = 3
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(136, 64)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox2.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(30, 64)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox1.TabIndex = 0
        '
        'Picture_hei_0
        '
        Me.Picture_hei_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_0.Location = New System.Drawing.Point(373, 146)
        Me.Picture_hei_0.Name = "Picture_hei_0"
        Me.Picture_hei_0.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_0.TabIndex = 1
        Me.Picture_hei_0.TabStop = False
        '
        'Picture_hei_1
        '
        Me.Picture_hei_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_1.Location = New System.Drawing.Point(373, 176)
        Me.Picture_hei_1.Name = "Picture_hei_1"
        Me.Picture_hei_1.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_1.TabIndex = 1
        Me.Picture_hei_1.TabStop = False
        '
        'Picture_hei_2
        '
        Me.Picture_hei_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_2.Location = New System.Drawing.Point(373, 206)
        Me.Picture_hei_2.Name = "Picture_hei_2"
        Me.Picture_hei_2.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_2.TabIndex = 1
        Me.Picture_hei_2.TabStop = False
        '
        'Picture_hei_3
        '
        Me.Picture_hei_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_3.Location = New System.Drawing.Point(373, 237)
        Me.Picture_hei_3.Name = "Picture_hei_3"
        Me.Picture_hei_3.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_3.TabIndex = 1
        Me.Picture_hei_3.TabStop = False
        '
        'Picture_hei_4
        '
        Me.Picture_hei_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_4.Location = New System.Drawing.Point(373, 267)
        Me.Picture_hei_4.Name = "Picture_hei_4"
        Me.Picture_hei_4.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_4.TabIndex = 1
        Me.Picture_hei_4.TabStop = False
        '
        'Picture_hei_5
        '
        Me.Picture_hei_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_5.Location = New System.Drawing.Point(373, 296)
        Me.Picture_hei_5.Name = "Picture_hei_5"
        Me.Picture_hei_5.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_5.TabIndex = 1
        Me.Picture_hei_5.TabStop = False
        '
        'Picture_hei_6
        '
        Me.Picture_hei_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_6.Location = New System.Drawing.Point(373, 326)
        Me.Picture_hei_6.Name = "Picture_hei_6"
        Me.Picture_hei_6.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_6.TabIndex = 1
        Me.Picture_hei_6.TabStop = False
        '
        'Picture_hei_7
        '
        Me.Picture_hei_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_7.Location = New System.Drawing.Point(373, 357)
        Me.Picture_hei_7.Name = "Picture_hei_7"
        Me.Picture_hei_7.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_7.TabIndex = 1
        Me.Picture_hei_7.TabStop = False
        '
        'Picture_hei_8
        '
        Me.Picture_hei_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_8.Location = New System.Drawing.Point(373, 386)
        Me.Picture_hei_8.Name = "Picture_hei_8"
        Me.Picture_hei_8.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_8.TabIndex = 1
        Me.Picture_hei_8.TabStop = False
        '
        'Picture_hei_9
        '
        Me.Picture_hei_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_9.Location = New System.Drawing.Point(373, 416)
        Me.Picture_hei_9.Name = "Picture_hei_9"
        Me.Picture_hei_9.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_9.TabIndex = 1
        Me.Picture_hei_9.TabStop = False
        '
        'Picture_hei_10
        '
        Me.Picture_hei_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_10.Location = New System.Drawing.Point(373, 446)
        Me.Picture_hei_10.Name = "Picture_hei_10"
        Me.Picture_hei_10.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_10.TabIndex = 1
        Me.Picture_hei_10.TabStop = False
        '
        'Picture_hei_11
        '
        Me.Picture_hei_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_11.Location = New System.Drawing.Point(373, 476)
        Me.Picture_hei_11.Name = "Picture_hei_11"
        Me.Picture_hei_11.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_11.TabIndex = 1
        Me.Picture_hei_11.TabStop = False
        '
        'Picture_hei_12
        '
        Me.Picture_hei_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_12.Location = New System.Drawing.Point(373, 507)
        Me.Picture_hei_12.Name = "Picture_hei_12"
        Me.Picture_hei_12.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_12.TabIndex = 1
        Me.Picture_hei_12.TabStop = False
        '
        'Picture_hei_13
        '
        Me.Picture_hei_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_13.Location = New System.Drawing.Point(373, 537)
        Me.Picture_hei_13.Name = "Picture_hei_13"
        Me.Picture_hei_13.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_13.TabIndex = 1
        Me.Picture_hei_13.TabStop = False
        '
        'Picture_hei_14
        '
        Me.Picture_hei_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_14.Location = New System.Drawing.Point(373, 566)
        Me.Picture_hei_14.Name = "Picture_hei_14"
        Me.Picture_hei_14.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_14.TabIndex = 1
        Me.Picture_hei_14.TabStop = False
        '
        'Picture_hei_15
        '
        Me.Picture_hei_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_15.Location = New System.Drawing.Point(373, 596)
        Me.Picture_hei_15.Name = "Picture_hei_15"
        Me.Picture_hei_15.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_15.TabIndex = 1
        Me.Picture_hei_15.TabStop = False
        '
        'Picture_hei_16
        '
        Me.Picture_hei_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_16.Location = New System.Drawing.Point(373, 626)
        Me.Picture_hei_16.Name = "Picture_hei_16"
        Me.Picture_hei_16.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_16.TabIndex = 1
        Me.Picture_hei_16.TabStop = False
        '
        'Picture_hei_17
        '
        Me.Picture_hei_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_17.Location = New System.Drawing.Point(373, 675)
        Me.Picture_hei_17.Name = "Picture_hei_17"
        Me.Picture_hei_17.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_17.TabIndex = 1
        Me.Picture_hei_17.TabStop = False
        '
        'Picture_hei_18
        '
        Me.Picture_hei_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_18.Location = New System.Drawing.Point(373, 709)
        Me.Picture_hei_18.Name = "Picture_hei_18"
        Me.Picture_hei_18.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_18.TabIndex = 1
        Me.Picture_hei_18.TabStop = False
        '
        'Picture_hei_19
        '
        Me.Picture_hei_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_hei_19.Location = New System.Drawing.Point(373, 739)
        Me.Picture_hei_19.Name = "Picture_hei_19"
        Me.Picture_hei_19.Size = New System.Drawing.Size(24, 24)
        Me.Picture_hei_19.TabIndex = 1
        Me.Picture_hei_19.TabStop = False
        '
        'Picture_sen_0
        '
        Me.Picture_sen_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_0.Location = New System.Drawing.Point(320, 146)
        Me.Picture_sen_0.Name = "Picture_sen_0"
        Me.Picture_sen_0.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_0.TabIndex = 1
        Me.Picture_sen_0.TabStop = False
        '
        'Picture_sen_1
        '
        Me.Picture_sen_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_1.Location = New System.Drawing.Point(320, 176)
        Me.Picture_sen_1.Name = "Picture_sen_1"
        Me.Picture_sen_1.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_1.TabIndex = 1
        Me.Picture_sen_1.TabStop = False
        '
        'Picture_sen_2
        '
        Me.Picture_sen_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_2.Location = New System.Drawing.Point(320, 206)
        Me.Picture_sen_2.Name = "Picture_sen_2"
        Me.Picture_sen_2.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_2.TabIndex = 1
        Me.Picture_sen_2.TabStop = False
        '
        'Picture_sen_3
        '
        Me.Picture_sen_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_3.Location = New System.Drawing.Point(320, 237)
        Me.Picture_sen_3.Name = "Picture_sen_3"
        Me.Picture_sen_3.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_3.TabIndex = 1
        Me.Picture_sen_3.TabStop = False
        '
        'Picture_sen_4
        '
        Me.Picture_sen_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_4.Location = New System.Drawing.Point(320, 267)
        Me.Picture_sen_4.Name = "Picture_sen_4"
        Me.Picture_sen_4.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_4.TabIndex = 1
        Me.Picture_sen_4.TabStop = False
        '
        'Picture_sen_5
        '
        Me.Picture_sen_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_5.Location = New System.Drawing.Point(320, 296)
        Me.Picture_sen_5.Name = "Picture_sen_5"
        Me.Picture_sen_5.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_5.TabIndex = 1
        Me.Picture_sen_5.TabStop = False
        '
        'Picture_sen_6
        '
        Me.Picture_sen_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_6.Location = New System.Drawing.Point(320, 326)
        Me.Picture_sen_6.Name = "Picture_sen_6"
        Me.Picture_sen_6.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_6.TabIndex = 1
        Me.Picture_sen_6.TabStop = False
        '
        'Picture_sen_7
        '
        Me.Picture_sen_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_7.Location = New System.Drawing.Point(320, 357)
        Me.Picture_sen_7.Name = "Picture_sen_7"
        Me.Picture_sen_7.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_7.TabIndex = 1
        Me.Picture_sen_7.TabStop = False
        '
        'Picture_sen_8
        '
        Me.Picture_sen_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_8.Location = New System.Drawing.Point(320, 386)
        Me.Picture_sen_8.Name = "Picture_sen_8"
        Me.Picture_sen_8.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_8.TabIndex = 1
        Me.Picture_sen_8.TabStop = False
        '
        'Picture_sen_9
        '
        Me.Picture_sen_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_9.Location = New System.Drawing.Point(320, 416)
        Me.Picture_sen_9.Name = "Picture_sen_9"
        Me.Picture_sen_9.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_9.TabIndex = 1
        Me.Picture_sen_9.TabStop = False
        '
        'Picture_sen_10
        '
        Me.Picture_sen_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_10.Location = New System.Drawing.Point(320, 446)
        Me.Picture_sen_10.Name = "Picture_sen_10"
        Me.Picture_sen_10.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_10.TabIndex = 1
        Me.Picture_sen_10.TabStop = False
        '
        'Picture_sen_11
        '
        Me.Picture_sen_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_11.Location = New System.Drawing.Point(320, 476)
        Me.Picture_sen_11.Name = "Picture_sen_11"
        Me.Picture_sen_11.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_11.TabIndex = 1
        Me.Picture_sen_11.TabStop = False
        '
        'Picture_sen_12
        '
        Me.Picture_sen_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_12.Location = New System.Drawing.Point(320, 507)
        Me.Picture_sen_12.Name = "Picture_sen_12"
        Me.Picture_sen_12.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_12.TabIndex = 1
        Me.Picture_sen_12.TabStop = False
        '
        'Picture_sen_13
        '
        Me.Picture_sen_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_13.Location = New System.Drawing.Point(320, 537)
        Me.Picture_sen_13.Name = "Picture_sen_13"
        Me.Picture_sen_13.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_13.TabIndex = 1
        Me.Picture_sen_13.TabStop = False
        '
        'Picture_sen_14
        '
        Me.Picture_sen_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_14.Location = New System.Drawing.Point(320, 566)
        Me.Picture_sen_14.Name = "Picture_sen_14"
        Me.Picture_sen_14.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_14.TabIndex = 1
        Me.Picture_sen_14.TabStop = False
        '
        'Picture_sen_15
        '
        Me.Picture_sen_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_15.Location = New System.Drawing.Point(320, 596)
        Me.Picture_sen_15.Name = "Picture_sen_15"
        Me.Picture_sen_15.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_15.TabIndex = 1
        Me.Picture_sen_15.TabStop = False
        '
        'Picture_sen_16
        '
        Me.Picture_sen_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_16.Location = New System.Drawing.Point(320, 626)
        Me.Picture_sen_16.Name = "Picture_sen_16"
        Me.Picture_sen_16.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_16.TabIndex = 1
        Me.Picture_sen_16.TabStop = False
        '
        'Picture_sen_17
        '
        Me.Picture_sen_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_17.Location = New System.Drawing.Point(320, 675)
        Me.Picture_sen_17.Name = "Picture_sen_17"
        Me.Picture_sen_17.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_17.TabIndex = 1
        Me.Picture_sen_17.TabStop = False
        '
        'Picture_sen_18
        '
        Me.Picture_sen_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_18.Location = New System.Drawing.Point(320, 709)
        Me.Picture_sen_18.Name = "Picture_sen_18"
        Me.Picture_sen_18.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_18.TabIndex = 1
        Me.Picture_sen_18.TabStop = False
        '
        'Picture_sen_19
        '
        Me.Picture_sen_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Picture_sen_19.Location = New System.Drawing.Point(320, 739)
        Me.Picture_sen_19.Name = "Picture_sen_19"
        Me.Picture_sen_19.Size = New System.Drawing.Size(24, 24)
        Me.Picture_sen_19.TabIndex = 1
        Me.Picture_sen_19.TabStop = False
        '
        'Label_tou1_0
        '
        Me.Label_tou1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou1_0.Location = New System.Drawing.Point(150, 151)
        Me.Label_tou1_0.Name = "Label_tou1_0"
        Me.Label_tou1_0.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_0.TabIndex = 0
        Me.Label_tou1_0.Text = "Label1"
        Me.Label_tou1_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_1
        '
        Me.Label_tou1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou1_1.Location = New System.Drawing.Point(150, 182)
        Me.Label_tou1_1.Name = "Label_tou1_1"
        Me.Label_tou1_1.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_1.TabIndex = 0
        Me.Label_tou1_1.Text = "Label1"
        Me.Label_tou1_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_2
        '
        Me.Label_tou1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou1_2.Location = New System.Drawing.Point(150, 212)
        Me.Label_tou1_2.Name = "Label_tou1_2"
        Me.Label_tou1_2.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_2.TabIndex = 0
        Me.Label_tou1_2.Text = "Label1"
        Me.Label_tou1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_3
        '
        Me.Label_tou1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou1_3.Location = New System.Drawing.Point(150, 241)
        Me.Label_tou1_3.Name = "Label_tou1_3"
        Me.Label_tou1_3.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_3.TabIndex = 0
        Me.Label_tou1_3.Text = "Label1"
        Me.Label_tou1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_4
        '
        Me.Label_tou1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou1_4.Location = New System.Drawing.Point(150, 271)
        Me.Label_tou1_4.Name = "Label_tou1_4"
        Me.Label_tou1_4.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_4.TabIndex = 0
        Me.Label_tou1_4.Text = "Label1"
        Me.Label_tou1_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_5
        '
        Me.Label_tou1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_5.Location = New System.Drawing.Point(150, 301)
        Me.Label_tou1_5.Name = "Label_tou1_5"
        Me.Label_tou1_5.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_5.TabIndex = 0
        Me.Label_tou1_5.Text = "Label1"
        Me.Label_tou1_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_6
        '
        Me.Label_tou1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_6.Location = New System.Drawing.Point(150, 332)
        Me.Label_tou1_6.Name = "Label_tou1_6"
        Me.Label_tou1_6.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_6.TabIndex = 0
        Me.Label_tou1_6.Text = "Label1"
        Me.Label_tou1_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_7
        '
        Me.Label_tou1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_7.Location = New System.Drawing.Point(150, 362)
        Me.Label_tou1_7.Name = "Label_tou1_7"
        Me.Label_tou1_7.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_7.TabIndex = 0
        Me.Label_tou1_7.Text = "Label1"
        Me.Label_tou1_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_8
        '
        Me.Label_tou1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_8.Location = New System.Drawing.Point(150, 391)
        Me.Label_tou1_8.Name = "Label_tou1_8"
        Me.Label_tou1_8.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_8.TabIndex = 0
        Me.Label_tou1_8.Text = "Label1"
        Me.Label_tou1_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_9
        '
        Me.Label_tou1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_9.Location = New System.Drawing.Point(150, 421)
        Me.Label_tou1_9.Name = "Label_tou1_9"
        Me.Label_tou1_9.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_9.TabIndex = 0
        Me.Label_tou1_9.Text = "Label1"
        Me.Label_tou1_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_10
        '
        Me.Label_tou1_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_10.Location = New System.Drawing.Point(150, 449)
        Me.Label_tou1_10.Name = "Label_tou1_10"
        Me.Label_tou1_10.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_10.TabIndex = 0
        Me.Label_tou1_10.Text = "Label1"
        Me.Label_tou1_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_11
        '
        Me.Label_tou1_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_11.Location = New System.Drawing.Point(150, 480)
        Me.Label_tou1_11.Name = "Label_tou1_11"
        Me.Label_tou1_11.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_11.TabIndex = 0
        Me.Label_tou1_11.Text = "Label1"
        Me.Label_tou1_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_12
        '
        Me.Label_tou1_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_12.Location = New System.Drawing.Point(150, 510)
        Me.Label_tou1_12.Name = "Label_tou1_12"
        Me.Label_tou1_12.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_12.TabIndex = 0
        Me.Label_tou1_12.Text = "Label1"
        Me.Label_tou1_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_13
        '
        Me.Label_tou1_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_13.Location = New System.Drawing.Point(150, 539)
        Me.Label_tou1_13.Name = "Label_tou1_13"
        Me.Label_tou1_13.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_13.TabIndex = 0
        Me.Label_tou1_13.Text = "Label1"
        Me.Label_tou1_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_14
        '
        Me.Label_tou1_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_14.Location = New System.Drawing.Point(150, 570)
        Me.Label_tou1_14.Name = "Label_tou1_14"
        Me.Label_tou1_14.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_14.TabIndex = 0
        Me.Label_tou1_14.Text = "Label1"
        Me.Label_tou1_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_15
        '
        Me.Label_tou1_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_15.Location = New System.Drawing.Point(150, 599)
        Me.Label_tou1_15.Name = "Label_tou1_15"
        Me.Label_tou1_15.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_15.TabIndex = 0
        Me.Label_tou1_15.Text = "Label1"
        Me.Label_tou1_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou1_16
        '
        Me.Label_tou1_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou1_16.Location = New System.Drawing.Point(150, 629)
        Me.Label_tou1_16.Name = "Label_tou1_16"
        Me.Label_tou1_16.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou1_16.TabIndex = 0
        Me.Label_tou1_16.Text = "Label1"
        Me.Label_tou1_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_0
        '
        Me.Label_tou2_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_0.Location = New System.Drawing.Point(252, 151)
        Me.Label_tou2_0.Name = "Label_tou2_0"
        Me.Label_tou2_0.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_0.TabIndex = 0
        Me.Label_tou2_0.Text = "Label1"
        Me.Label_tou2_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_1
        '
        Me.Label_tou2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_1.Location = New System.Drawing.Point(252, 182)
        Me.Label_tou2_1.Name = "Label_tou2_1"
        Me.Label_tou2_1.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_1.TabIndex = 0
        Me.Label_tou2_1.Text = "Label1"
        Me.Label_tou2_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_2
        '
        Me.Label_tou2_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_2.Location = New System.Drawing.Point(252, 212)
        Me.Label_tou2_2.Name = "Label_tou2_2"
        Me.Label_tou2_2.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_2.TabIndex = 0
        Me.Label_tou2_2.Text = "Label1"
        Me.Label_tou2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_3
        '
        Me.Label_tou2_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_3.Location = New System.Drawing.Point(252, 241)
        Me.Label_tou2_3.Name = "Label_tou2_3"
        Me.Label_tou2_3.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_3.TabIndex = 0
        Me.Label_tou2_3.Text = "Label1"
        Me.Label_tou2_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_4
        '
        Me.Label_tou2_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_4.Location = New System.Drawing.Point(252, 271)
        Me.Label_tou2_4.Name = "Label_tou2_4"
        Me.Label_tou2_4.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_4.TabIndex = 0
        Me.Label_tou2_4.Text = "Label1"
        Me.Label_tou2_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_5
        '
        Me.Label_tou2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label_tou2_5.Location = New System.Drawing.Point(252, 301)
        Me.Label_tou2_5.Name = "Label_tou2_5"
        Me.Label_tou2_5.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_5.TabIndex = 0
        Me.Label_tou2_5.Text = "Label1"
        Me.Label_tou2_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_17
        '
        Me.Label_tou2_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_17.Location = New System.Drawing.Point(252, 678)
        Me.Label_tou2_17.Name = "Label_tou2_17"
        Me.Label_tou2_17.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_17.TabIndex = 0
        Me.Label_tou2_17.Text = "Label1"
        Me.Label_tou2_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_18
        '
        Me.Label_tou2_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_18.Location = New System.Drawing.Point(252, 714)
        Me.Label_tou2_18.Name = "Label_tou2_18"
        Me.Label_tou2_18.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_18.TabIndex = 0
        Me.Label_tou2_18.Text = "Label1"
        Me.Label_tou2_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_tou2_19
        '
        Me.Label_tou2_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label_tou2_19.Location = New System.Drawing.Point(252, 743)
        Me.Label_tou2_19.Name = "Label_tou2_19"
        Me.Label_tou2_19.Size = New System.Drawing.Size(50, 18)
        Me.Label_tou2_19.TabIndex = 0
        Me.Label_tou2_19.Text = "Label1"
        Me.Label_tou2_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_0
        '
        Me.Label_sen0_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_0.Location = New System.Drawing.Point(445, 151)
        Me.Label_sen0_0.Name = "Label_sen0_0"
        Me.Label_sen0_0.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_0.TabIndex = 0
        Me.Label_sen0_0.Text = "Label1"
        Me.Label_sen0_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_1
        '
        Me.Label_sen0_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_1.Location = New System.Drawing.Point(445, 182)
        Me.Label_sen0_1.Name = "Label_sen0_1"
        Me.Label_sen0_1.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_1.TabIndex = 0
        Me.Label_sen0_1.Text = "Label1"
        Me.Label_sen0_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_2
        '
        Me.Label_sen0_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_2.Location = New System.Drawing.Point(445, 212)
        Me.Label_sen0_2.Name = "Label_sen0_2"
        Me.Label_sen0_2.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_2.TabIndex = 0
        Me.Label_sen0_2.Text = "Label1"
        Me.Label_sen0_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_3
        '
        Me.Label_sen0_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_3.Location = New System.Drawing.Point(445, 241)
        Me.Label_sen0_3.Name = "Label_sen0_3"
        Me.Label_sen0_3.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_3.TabIndex = 0
        Me.Label_sen0_3.Text = "Label1"
        Me.Label_sen0_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_4
        '
        Me.Label_sen0_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_4.Location = New System.Drawing.Point(445, 271)
        Me.Label_sen0_4.Name = "Label_sen0_4"
        Me.Label_sen0_4.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_4.TabIndex = 0
        Me.Label_sen0_4.Text = "Label1"
        Me.Label_sen0_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_5
        '
        Me.Label_sen0_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_5.Location = New System.Drawing.Point(445, 301)
        Me.Label_sen0_5.Name = "Label_sen0_5"
        Me.Label_sen0_5.Size = New System.Drawing.Size(50, 18)
        Me.Label_sen0_5.TabIndex = 0
        Me.Label_sen0_5.Text = "Label1"
        Me.Label_sen0_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_sen0_6
        '
        Me.Label_sen0_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label_sen0_6.Location = New System.Drawing.Point(445, 332)
        Me.Label_sen0_6.Name = "Label_sen0_6"
    End Sub

End Class
