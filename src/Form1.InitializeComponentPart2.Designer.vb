Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Text2_3.Size = New System.Drawing.Size(52, 19)
        Me.Text2_3.TabIndex = 10
        Me.Text2_3.Text = "TextBox1"
        Me.Text1_4.Location = New System.Drawing.Point(213, 319)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Size = New System.Drawing.Size(71, 19)
        Me.Text1_4.TabIndex = 9
        Me.Text1_4.Text = "TextBox1"
        Me.Text1_3.Location = New System.Drawing.Point(213, 269)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(72, 19)
        Me.Text1_3.TabIndex = 7
        Me.Text1_3.Text = "TextBox1"
        Me.Text1_2.Location = New System.Drawing.Point(214, 182)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Size = New System.Drawing.Size(71, 19)
        Me.Text1_2.TabIndex = 4
        Me.Text1_2.Text = "TextBox1"
        Me.Text2_2.Location = New System.Drawing.Point(69, 321)
        Me.Text2_2.Name = "Text2_2"
        Me.Text2_2.Size = New System.Drawing.Size(52, 19)
        Me.Text2_2.TabIndex = 8
        Me.Text2_2.Text = "TextBox1"
        Me.Text2_1.Location = New System.Drawing.Point(69, 270)
        Me.Text2_1.Name = "Text2_1"
        Me.Text2_1.Size = New System.Drawing.Size(52, 19)
        Me.Text2_1.TabIndex = 6
        Me.Text2_1.Text = "TextBox4"
        Me.Text2_0.Location = New System.Drawing.Point(69, 182)
        Me.Text2_0.Name = "Text2_0"
        Me.Text2_0.Size = New System.Drawing.Size(52, 19)
        Me.Text2_0.TabIndex = 3
        Me.Text2_0.Text = "TextBox3"
        Me.Text1_1.Location = New System.Drawing.Point(101, 33)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(33, 19)
        Me.Text1_1.TabIndex = 1
        Me.Text1_1.Text = "TextBox2"
        Me.Text1_0.Location = New System.Drawing.Point(23, 33)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(52, 19)
        Me.Text1_0.TabIndex = 0
        Me.Text1_0.Text = "TextBox1"
        Me.BASE2.BackgroundImage = CType(resources.GetObject("BASE2.BackgroundImage"), System.Drawing.Image)
        Me.BASE2.Controls.Add(Me.PictureIn_5)
        Me.BASE2.Controls.Add(Me.PictureIn_4)
        Me.BASE2.Controls.Add(Me.PictureIn_3)
        Me.BASE2.Controls.Add(Me.PictureIn_2)
        Me.BASE2.Controls.Add(Me.PictureIn_1)
        Me.BASE2.Controls.Add(Me.LabelIn_8)
        Me.BASE2.Controls.Add(Me.BtnInGAS)
        Me.BASE2.Controls.Add(Me.ComboIn1)
        Me.BASE2.Controls.Add(Me.ComboIn0)
        Me.BASE2.Controls.Add(Me.BtnReCalcIn)
        Me.BASE2.Controls.Add(Me.MSFlexGrid1)
        Me.BASE2.Controls.Add(Me.InputLabel7)
        Me.BASE2.Controls.Add(Me.InputLabel6)
        Me.BASE2.Controls.Add(Me.InputLabel5)
        Me.BASE2.Controls.Add(Me.InputLabel4)
        Me.BASE2.Controls.Add(Me.InputLabel3)
        Me.BASE2.Controls.Add(Me.InputLabel2)
        Me.BASE2.Controls.Add(Me.InputLabel1)
        Me.BASE2.Controls.Add(Me.InputLabel0)
        Me.BASE2.Controls.Add(Me.Command1)
        Me.BASE2.Controls.Add(Me.Command4)
        Me.BASE2.Controls.Add(Me.Command3)
        Me.BASE2.Controls.Add(Me.Text1_20)
        Me.BASE2.Controls.Add(Me.Text2_20)
        Me.BASE2.Controls.Add(Me.ToggleInButton8)
        Me.BASE2.Controls.Add(Me.ToggleInButton7)
        Me.BASE2.Controls.Add(Me.ToggleInButton6)
        Me.BASE2.Controls.Add(Me.ToggleButton5)
        Me.BASE2.Controls.Add(Me.ToggleButton4)
        Me.BASE2.Controls.Add(Me.ToggleButton3)
        Me.BASE2.Controls.Add(Me.ToggleButton2)
        Me.BASE2.Controls.Add(Me.ToggleButton1)
        Me.BASE2.Controls.Add(Me.Label_IN)
        Me.BASE2.Controls.Add(Me.ToggleButton0)
        Me.BASE2.Controls.Add(Me.TabOut)
        Me.BASE2.Controls.Add(Me.DTPicker1)
        Me.BASE2.Location = New System.Drawing.Point(0, 500)
        Me.BASE2.Name = "BASE2"
        Me.BASE2.Size = New System.Drawing.Size(800, 753)
        Me.BASE2.TabIndex = 23
        Me.PictureIn_5.Location = New System.Drawing.Point(714, 646)
        Me.PictureIn_5.Name = "PictureIn_5"
        Me.PictureIn_5.Size = New System.Drawing.Size(34, 34)
        Me.PictureIn_5.TabIndex = 35
        Me.PictureIn_5.TabStop = False
        Me.PictureIn_4.Location = New System.Drawing.Point(670, 646)
        Me.PictureIn_4.Name = "PictureIn_4"
        Me.PictureIn_4.Size = New System.Drawing.Size(34, 34)
        Me.PictureIn_4.TabIndex = 34
        Me.PictureIn_4.TabStop = False
        Me.PictureIn_3.Location = New System.Drawing.Point(626, 646)
        Me.PictureIn_3.Name = "PictureIn_3"
        Me.PictureIn_3.Size = New System.Drawing.Size(34, 34)
        Me.PictureIn_3.TabIndex = 33
        Me.PictureIn_3.TabStop = False
        Me.PictureIn_2.Location = New System.Drawing.Point(582, 646)
        Me.PictureIn_2.Name = "PictureIn_2"
        Me.PictureIn_2.Size = New System.Drawing.Size(34, 34)
        Me.PictureIn_2.TabIndex = 32
        Me.PictureIn_2.TabStop = False
        Me.PictureIn_1.Location = New System.Drawing.Point(538, 646)
        Me.PictureIn_1.Name = "PictureIn_1"
        Me.PictureIn_1.Size = New System.Drawing.Size(34, 34)
        Me.PictureIn_1.TabIndex = 31
        Me.PictureIn_1.TabStop = False
        Me.LabelIn_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.LabelIn_8.Location = New System.Drawing.Point(542, 707)
        Me.LabelIn_8.Name = "LabelIn_8"
        Me.LabelIn_8.Size = New System.Drawing.Size(210, 14)
        Me.LabelIn_8.TabIndex = 30
        Me.LabelIn_8.Text = "Label1"
        Me.LabelIn_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnInGAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInGAS.Image = CType(resources.GetObject("BtnInGAS.Image"), System.Drawing.Image)
        Me.BtnInGAS.Location = New System.Drawing.Point(617, 147)
        Me.BtnInGAS.Name = "BtnInGAS"
        Me.BtnInGAS.Size = New System.Drawing.Size(32, 16)
        Me.BtnInGAS.TabIndex = 29
        Me.ComboIn1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIn1.Location = New System.Drawing.Point(138, 537)
        Me.ComboIn1.Name = "ComboIn1"
        Me.ComboIn1.Size = New System.Drawing.Size(87, 20)
        Me.ComboIn1.TabIndex = 28
        Me.ComboIn0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIn0.Location = New System.Drawing.Point(31, 537)
        Me.ComboIn0.Name = "ComboIn0"
        Me.ComboIn0.Size = New System.Drawing.Size(89, 20)
        Me.ComboIn0.TabIndex = 27
        Me.BtnReCalcIn.Image = CType(resources.GetObject("BtnReCalcIn.Image"), System.Drawing.Image)
        Me.BtnReCalcIn.Location = New System.Drawing.Point(242, 535)
        Me.BtnReCalcIn.Name = "BtnReCalcIn"
        Me.BtnReCalcIn.Size = New System.Drawing.Size(83, 20)
        Me.BtnReCalcIn.TabIndex = 26
        Me.MSFlexGrid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MSFlexGrid1.CaptionVisible = False
        Me.MSFlexGrid1.DataMember = ""
        Me.MSFlexGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MSFlexGrid1.Location = New System.Drawing.Point(16, 42)
        Me.MSFlexGrid1.Name = "MSFlexGrid1"
        Me.MSFlexGrid1.ParentRowsVisible = False
        Me.MSFlexGrid1.ReadOnly = True
        Me.MSFlexGrid1.RowHeadersVisible = False
        Me.MSFlexGrid1.Size = New System.Drawing.Size(591, 434)
        Me.MSFlexGrid1.TabIndex = 25
        Me.InputLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.InputLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.InputLabel7.Location = New System.Drawing.Point(536, 586)
        Me.InputLabel7.Name = "LabelIn_7"
        Me.InputLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel7.Size = New System.Drawing.Size(215, 24)
        Me.InputLabel7.TabIndex = 24
        Me.InputLabel7.Text = "Label8"
        Me.InputLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InputLabel6.BackColor = System.Drawing.Color.Transparent
        Me.InputLabel6.ForeColor = System.Drawing.Color.White
        Me.InputLabel6.Location = New System.Drawing.Point(422, 587)
        Me.InputLabel6.Name = "LabelIn_6"
        Me.InputLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel6.Size = New System.Drawing.Size(26, 14)
        Me.InputLabel6.TabIndex = 23
        Me.InputLabel6.Text = "100"
        Me.InputLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel5.Location = New System.Drawing.Point(276, 699)
        Me.InputLabel5.Name = "LabelIn_5"
        Me.InputLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel5.Size = New System.Drawing.Size(106, 16)
        Me.InputLabel5.TabIndex = 22
        Me.InputLabel5.Text = "Label6"
        Me.InputLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel4.Location = New System.Drawing.Point(276, 684)
        Me.InputLabel4.Name = "LabelIn_4"
        Me.InputLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel4.Size = New System.Drawing.Size(106, 16)
        Me.InputLabel4.TabIndex = 21
        Me.InputLabel4.Text = "Label5"
        Me.InputLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel3.Location = New System.Drawing.Point(150, 655)
        Me.InputLabel3.Name = "LabelIn_3"
        Me.InputLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel3.Size = New System.Drawing.Size(230, 24)
        Me.InputLabel3.TabIndex = 20
        Me.InputLabel3.Text = "Label4"
        Me.InputLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel2.Location = New System.Drawing.Point(256, 618)
        Me.InputLabel2.Name = "LabelIn_2"
        Me.InputLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel2.Size = New System.Drawing.Size(126, 16)
        Me.InputLabel2.TabIndex = 19
        Me.InputLabel2.Text = "Label3"
        Me.InputLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel1.Location = New System.Drawing.Point(256, 602)
        Me.InputLabel1.Name = "LabelIn_1"
        Me.InputLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel1.Size = New System.Drawing.Size(126, 16)
        Me.InputLabel1.TabIndex = 18
        Me.InputLabel1.Text = "Label2"
        Me.InputLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InputLabel0.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.InputLabel0.Location = New System.Drawing.Point(133, 571)
        Me.InputLabel0.Name = "LabelIn_0"
        Me.InputLabel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputLabel0.Size = New System.Drawing.Size(250, 24)
        Me.InputLabel0.TabIndex = 17
        Me.InputLabel0.Text = "Label1"
        Me.InputLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(724, 464)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(50, 18)
        Me.Command1.TabIndex = 16
        Me.Command4.Image = CType(resources.GetObject("Command4.Image"), System.Drawing.Image)
        Me.Command4.Location = New System.Drawing.Point(674, 464)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(50, 18)
        Me.Command4.TabIndex = 15
        Me.Command3.Image = CType(resources.GetObject("Command3.Image"), System.Drawing.Image)
        Me.Command3.Location = New System.Drawing.Point(621, 465)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(50, 18)
        Me.Command3.TabIndex = 14
        Me.Text1_20.Location = New System.Drawing.Point(653, 424)
        Me.Text1_20.Name = "Text1_20"
        Me.Text1_20.Size = New System.Drawing.Size(119, 19)
        Me.Text1_20.TabIndex = 13
        Me.Text1_20.Text = "TextBox1"
        Me.Text2_20.Location = New System.Drawing.Point(653, 389)
        Me.Text2_20.Name = "Text2_20"
        Me.Text2_20.Size = New System.Drawing.Size(119, 19)
        Me.Text2_20.TabIndex = 12
        Me.Text2_20.Text = "TextBox1"
        Me.ToggleInButton8.Image = CType(resources.GetObject("ToggleBtnIn_8.Image"), System.Drawing.Image)
        Me.ToggleInButton8.Location = New System.Drawing.Point(652, 354)
        Me.ToggleInButton8.Name = "ToggleBtnIn_8"
        Me.ToggleInButton8.Size = New System.Drawing.Size(116, 22)
        Me.ToggleInButton8.TabIndex = 11
        Me.ToggleInButton8.TabStop = False
        Me.ToggleInButton7.Image = CType(resources.GetObject("ToggleBtnIn_7.Image"), System.Drawing.Image)
        Me.ToggleInButton7.Location = New System.Drawing.Point(653, 325)
        Me.ToggleInButton7.Name = "ToggleBtnIn_7"
        Me.ToggleInButton7.Size = New System.Drawing.Size(116, 22)
        Me.ToggleInButton7.TabIndex = 10
        Me.ToggleInButton7.TabStop = False
        Me.ToggleInButton6.Image = CType(resources.GetObject("ToggleBtnIn_6.Image"), System.Drawing.Image)
        Me.ToggleInButton6.Location = New System.Drawing.Point(653, 294)
        Me.ToggleInButton6.Name = "ToggleBtnIn_6"
        Me.ToggleInButton6.Size = New System.Drawing.Size(116, 22)
        Me.ToggleInButton6.TabIndex = 9
        Me.ToggleInButton6.TabStop = False
        Me.ToggleButton5.Image = CType(resources.GetObject("ToggleBtnIn_5.Image"), System.Drawing.Image)
        Me.ToggleButton5.Location = New System.Drawing.Point(653, 266)
        Me.ToggleButton5.Name = "ToggleBtnIn_5"
        Me.ToggleButton5.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton5.TabIndex = 8
        Me.ToggleButton5.TabStop = False
        Me.ToggleButton4.Image = CType(resources.GetObject("ToggleBtnIn_4.Image"), System.Drawing.Image)
        Me.ToggleButton4.Location = New System.Drawing.Point(653, 235)
        Me.ToggleButton4.Name = "ToggleBtnIn_4"
        Me.ToggleButton4.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton4.TabIndex = 7
        Me.ToggleButton4.TabStop = False
        Me.ToggleButton3.Image = CType(resources.GetObject("ToggleBtnIn_3.Image"), System.Drawing.Image)
        Me.ToggleButton3.Location = New System.Drawing.Point(651, 206)
        Me.ToggleButton3.Name = "ToggleBtnIn_3"
        Me.ToggleButton3.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton3.TabIndex = 6
        Me.ToggleButton3.TabStop = False
        Me.ToggleButton2.Image = CType(resources.GetObject("ToggleBtnIn_2.Image"), System.Drawing.Image)
        Me.ToggleButton2.Location = New System.Drawing.Point(652, 177)
        Me.ToggleButton2.Name = "ToggleBtnIn_2"
        Me.ToggleButton2.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton2.TabIndex = 5
        Me.ToggleButton2.TabStop = False
        Me.ToggleButton1.Image = CType(resources.GetObject("ToggleBtnIn_1.Image"), System.Drawing.Image)
        Me.ToggleButton1.Location = New System.Drawing.Point(653, 144)
        Me.ToggleButton1.Name = "ToggleBtnIn_1"
        Me.ToggleButton1.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton1.TabIndex = 4
        Me.ToggleButton1.TabStop = False
        Me.Label_IN.Location = New System.Drawing.Point(656, 88)
        Me.Label_IN.Name = "Label_IN"
        Me.Label_IN.Size = New System.Drawing.Size(105, 22)
        Me.Label_IN.TabIndex = 3
        Me.Label_IN.Text = "Label1"
        Me.Label_IN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToggleButton0.Image = CType(resources.GetObject("ToggleBtnIn_0.Image"), System.Drawing.Image)
        Me.ToggleButton0.Location = New System.Drawing.Point(653, 116)
        Me.ToggleButton0.Name = "ToggleBtnIn_0"
        Me.ToggleButton0.Size = New System.Drawing.Size(116, 22)
        Me.ToggleButton0.TabIndex = 2
        Me.ToggleButton0.TabStop = False
        Me.TabOut.Image = CType(resources.GetObject("TabOut.Image"), System.Drawing.Image)
        Me.TabOut.Location = New System.Drawing.Point(129, 13)
        Me.TabOut.Name = "TabOut"
        Me.TabOut.Size = New System.Drawing.Size(117, 23)
        Me.TabOut.TabIndex = 1
        Me.TabOut.TabStop = False
        Me.DTPicker1.Location = New System.Drawing.Point(652, 59)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(121, 19)
        Me.DTPicker1.TabIndex = 0
        Me.BASE3.BackgroundImage = CType(resources.GetObject("BASE3.BackgroundImage"), System.Drawing.Image)
        Me.BASE3.Controls.Add(Me.PictureOut_5)
        Me.BASE3.Controls.Add(Me.PictureOut_4)
        Me.BASE3.Controls.Add(Me.PictureOut_3)
        Me.BASE3.Controls.Add(Me.PictureOut_2)
        Me.BASE3.Controls.Add(Me.PictureOut_1)
        Me.BASE3.Controls.Add(Me.LabelOut_8)
        Me.BASE3.Controls.Add(Me.ComboOut1)
        Me.BASE3.Controls.Add(Me.ComboOut0)
        Me.BASE3.Controls.Add(Me.BtnReCalcOut)
        Me.BASE3.Controls.Add(Me.MSFlexGrid2)
        Me.BASE3.Controls.Add(Me.OutputLabel7)
        Me.BASE3.Controls.Add(Me.OutputLabel6)
        Me.BASE3.Controls.Add(Me.OutputLabel5)
        Me.BASE3.Controls.Add(Me.OutputLabel4)
        Me.BASE3.Controls.Add(Me.OutputLabel3)
        Me.BASE3.Controls.Add(Me.OutputLabel2)
        Me.BASE3.Controls.Add(Me.OutputLabel1)
        Me.BASE3.Controls.Add(Me.OutputLabel0)
        Me.BASE3.Controls.Add(Me.Command5)
        Me.BASE3.Controls.Add(Me.Command7)
        Me.BASE3.Controls.Add(Me.Command6)
        Me.BASE3.Controls.Add(Me.Text2_21)
        Me.BASE3.Controls.Add(Me.OutToggleButton7)
        Me.BASE3.Controls.Add(Me.OutToggleButton6)
        Me.BASE3.Controls.Add(Me.OutToggleButton5)
        Me.BASE3.Controls.Add(Me.OutToggleButton4)
        Me.BASE3.Controls.Add(Me.OutToggleButton3)
        Me.BASE3.Controls.Add(Me.OutToggleButton2)
        Me.BASE3.Controls.Add(Me.OutToggleButton1)
        Me.BASE3.Controls.Add(Me.OutToggleButton0)
        Me.BASE3.Controls.Add(Me.Label_OUT)
        Me.BASE3.Controls.Add(Me.DTPicker2)
        Me.BASE3.Controls.Add(Me.TabIn)
        Me.BASE3.Location = New System.Drawing.Point(0, 500)
        Me.BASE3.Name = "BASE3"
        Me.BASE3.Size = New System.Drawing.Size(800, 708)
        Me.BASE3.TabIndex = 24
        Me.PictureOut_5.Location = New System.Drawing.Point(713, 601)
        Me.PictureOut_5.Name = "PictureOut_5"
        Me.PictureOut_5.Size = New System.Drawing.Size(34, 34)
        Me.PictureOut_5.TabIndex = 32
        Me.PictureOut_5.TabStop = False
        Me.PictureOut_4.Location = New System.Drawing.Point(669, 601)
        Me.PictureOut_4.Name = "PictureOut_4"
        Me.PictureOut_4.Size = New System.Drawing.Size(34, 34)
        Me.PictureOut_4.TabIndex = 31
        Me.PictureOut_4.TabStop = False
        Me.PictureOut_3.Location = New System.Drawing.Point(625, 601)
        Me.PictureOut_3.Name = "PictureOut_3"
        Me.PictureOut_3.Size = New System.Drawing.Size(34, 34)
        Me.PictureOut_3.TabIndex = 30
        Me.PictureOut_3.TabStop = False
        Me.PictureOut_2.Location = New System.Drawing.Point(581, 601)
        Me.PictureOut_2.Name = "PictureOut_2"
        Me.PictureOut_2.Size = New System.Drawing.Size(34, 34)
        Me.PictureOut_2.TabIndex = 29
        Me.PictureOut_2.TabStop = False
        Me.PictureOut_1.Location = New System.Drawing.Point(537, 601)
        Me.PictureOut_1.Name = "PictureOut_1"
        Me.PictureOut_1.Size = New System.Drawing.Size(34, 34)
        Me.PictureOut_1.TabIndex = 28
        Me.PictureOut_1.TabStop = False
        Me.LabelOut_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.LabelOut_8.Location = New System.Drawing.Point(540, 659)
        Me.LabelOut_8.Name = "LabelOut_8"
        Me.LabelOut_8.Size = New System.Drawing.Size(213, 14)
        Me.LabelOut_8.TabIndex = 27
        Me.LabelOut_8.Text = "Label1"
        Me.LabelOut_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ComboOut1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOut1.Location = New System.Drawing.Point(136, 491)
        Me.ComboOut1.Name = "ComboOut1"
        Me.ComboOut1.Size = New System.Drawing.Size(91, 20)
        Me.ComboOut1.TabIndex = 26
        Me.ComboOut0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOut0.Location = New System.Drawing.Point(29, 491)
        Me.ComboOut0.Name = "ComboOut0"
        Me.ComboOut0.Size = New System.Drawing.Size(91, 20)
        Me.ComboOut0.TabIndex = 25
        Me.BtnReCalcOut.Image = CType(resources.GetObject("BtnReCalcOut.Image"), System.Drawing.Image)
        Me.BtnReCalcOut.Location = New System.Drawing.Point(241, 490)
        Me.BtnReCalcOut.Name = "BtnReCalcOut"
        Me.BtnReCalcOut.Size = New System.Drawing.Size(83, 20)
        Me.BtnReCalcOut.TabIndex = 24
        Me.MSFlexGrid2.CaptionVisible = False
        Me.MSFlexGrid2.DataMember = ""
        Me.MSFlexGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MSFlexGrid2.Location = New System.Drawing.Point(16, 42)
        Me.MSFlexGrid2.Name = "MSFlexGrid2"
        Me.MSFlexGrid2.ReadOnly = True
        Me.MSFlexGrid2.Size = New System.Drawing.Size(591, 389)
        Me.MSFlexGrid2.TabIndex = 23
        Me.OutputLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.OutputLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.OutputLabel7.Location = New System.Drawing.Point(535, 542)
        Me.OutputLabel7.Name = "LabelOut_7"
        Me.OutputLabel7.Size = New System.Drawing.Size(215, 24)
        Me.OutputLabel7.TabIndex = 22
        Me.OutputLabel7.Text = "Label1"
        Me.OutputLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OutputLabel6.BackColor = System.Drawing.Color.Transparent
        Me.OutputLabel6.ForeColor = System.Drawing.Color.White
        Me.OutputLabel6.Location = New System.Drawing.Point(423, 541)
        Me.OutputLabel6.Name = "LabelOut_6"
        Me.OutputLabel6.Size = New System.Drawing.Size(26, 16)
        Me.OutputLabel6.TabIndex = 21
        Me.OutputLabel6.Text = "100"
        Me.OutputLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel5.Location = New System.Drawing.Point(274, 654)
        Me.OutputLabel5.Name = "LabelOut_5"
        Me.OutputLabel5.Size = New System.Drawing.Size(110, 16)
        Me.OutputLabel5.TabIndex = 20
        Me.OutputLabel5.Text = "Label1"
        Me.OutputLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel4.Location = New System.Drawing.Point(274, 639)
        Me.OutputLabel4.Name = "LabelOut_4"
        Me.OutputLabel4.Size = New System.Drawing.Size(110, 16)
        Me.OutputLabel4.TabIndex = 19
        Me.OutputLabel4.Text = "Label1"
        Me.OutputLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel3.Location = New System.Drawing.Point(150, 610)
        Me.OutputLabel3.Name = "LabelOut_3"
        Me.OutputLabel3.Size = New System.Drawing.Size(230, 24)
        Me.OutputLabel3.TabIndex = 18
        Me.OutputLabel3.Text = "Label1"
        Me.OutputLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel2.Location = New System.Drawing.Point(251, 572)
        Me.OutputLabel2.Name = "LabelOut_2"
        Me.OutputLabel2.Size = New System.Drawing.Size(134, 16)
        Me.OutputLabel2.TabIndex = 17
        Me.OutputLabel2.Text = "\ 100,000,000"
        Me.OutputLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel1.Location = New System.Drawing.Point(251, 555)
        Me.OutputLabel1.Name = "LabelOut_1"
        Me.OutputLabel1.Size = New System.Drawing.Size(134, 16)
        Me.OutputLabel1.TabIndex = 16
        Me.OutputLabel1.Text = "Label1"
        Me.OutputLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputLabel0.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutputLabel0.Location = New System.Drawing.Point(113, 526)
        Me.OutputLabel0.Name = "LabelOut_0"
        Me.OutputLabel0.Size = New System.Drawing.Size(271, 24)
        Me.OutputLabel0.TabIndex = 15
        Me.OutputLabel0.Text = "Label1"
        Me.OutputLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Command5.Image = CType(resources.GetObject("Command5.Image"), System.Drawing.Image)
        Me.Command5.Location = New System.Drawing.Point(726, 411)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(50, 20)
        Me.Command5.TabIndex = 14
        Me.Command7.Image = CType(resources.GetObject("Command7.Image"), System.Drawing.Image)
        Me.Command7.Location = New System.Drawing.Point(674, 410)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(50, 20)
        Me.Command7.TabIndex = 13
        Me.Command6.Image = CType(resources.GetObject("Command6.Image"), System.Drawing.Image)
        Me.Command6.Location = New System.Drawing.Point(622, 410)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(50, 20)
        Me.Command6.TabIndex = 12
        Me.Text2_21.Location = New System.Drawing.Point(653, 368)
        Me.Text2_21.Name = "Text2_21"
        Me.Text2_21.Size = New System.Drawing.Size(119, 19)
        Me.Text2_21.TabIndex = 11
        Me.Text2_21.Text = "TextBox1"
        Me.OutToggleButton7.Image = CType(resources.GetObject("ToggleBtnOut_7.Image"), System.Drawing.Image)
        Me.OutToggleButton7.Location = New System.Drawing.Point(653, 326)
        Me.OutToggleButton7.Name = "ToggleBtnOut_7"
        Me.OutToggleButton7.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton7.TabIndex = 10
        Me.OutToggleButton7.TabStop = False
        Me.OutToggleButton6.Image = CType(resources.GetObject("ToggleBtnOut_6.Image"), System.Drawing.Image)
        Me.OutToggleButton6.Location = New System.Drawing.Point(652, 295)
        Me.OutToggleButton6.Name = "ToggleBtnOut_6"
        Me.OutToggleButton6.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton6.TabIndex = 9
        Me.OutToggleButton6.TabStop = False
        Me.OutToggleButton5.Image = CType(resources.GetObject("ToggleBtnOut_5.Image"), System.Drawing.Image)
        Me.OutToggleButton5.Location = New System.Drawing.Point(653, 266)
        Me.OutToggleButton5.Name = "ToggleBtnOut_5"
        Me.OutToggleButton5.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton5.TabIndex = 8
        Me.OutToggleButton5.TabStop = False
        Me.OutToggleButton4.Image = CType(resources.GetObject("ToggleBtnOut_4.Image"), System.Drawing.Image)
        Me.OutToggleButton4.Location = New System.Drawing.Point(652, 237)
        Me.OutToggleButton4.Name = "ToggleBtnOut_4"
        Me.OutToggleButton4.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton4.TabIndex = 7
        Me.OutToggleButton4.TabStop = False
        Me.OutToggleButton3.Image = CType(resources.GetObject("ToggleBtnOut_3.Image"), System.Drawing.Image)
        Me.OutToggleButton3.Location = New System.Drawing.Point(653, 205)
        Me.OutToggleButton3.Name = "ToggleBtnOut_3"
        Me.OutToggleButton3.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton3.TabIndex = 6
        Me.OutToggleButton3.TabStop = False
        Me.OutToggleButton2.Image = CType(resources.GetObject("ToggleBtnOut_2.Image"), System.Drawing.Image)
        Me.OutToggleButton2.Location = New System.Drawing.Point(652, 174)
        Me.OutToggleButton2.Name = "ToggleBtnOut_2"
        Me.OutToggleButton2.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton2.TabIndex = 5
        Me.OutToggleButton2.TabStop = False
        Me.OutToggleButton1.Image = CType(resources.GetObject("ToggleBtnOut_1.Image"), System.Drawing.Image)
        Me.OutToggleButton1.Location = New System.Drawing.Point(652, 146)
        Me.OutToggleButton1.Name = "ToggleBtnOut_1"
        Me.OutToggleButton1.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton1.TabIndex = 4
        Me.OutToggleButton1.TabStop = False
        Me.OutToggleButton0.Image = CType(resources.GetObject("ToggleBtnOut_0.Image"), System.Drawing.Image)
        Me.OutToggleButton0.Location = New System.Drawing.Point(652, 115)
        Me.OutToggleButton0.Name = "ToggleBtnOut_0"
        Me.OutToggleButton0.Size = New System.Drawing.Size(116, 22)
        Me.OutToggleButton0.TabIndex = 3
        Me.OutToggleButton0.TabStop = False
        Me.Label_OUT.Location = New System.Drawing.Point(656, 87)
        Me.Label_OUT.Name = "Label_OUT"
        Me.Label_OUT.Size = New System.Drawing.Size(112, 22)
        Me.Label_OUT.TabIndex = 2
        Me.Label_OUT.Text = "Label1"
        Me.Label_OUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DTPicker2.Location = New System.Drawing.Point(652, 59)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(122, 19)
        Me.DTPicker2.TabIndex = 1
        Me.TabIn.Image = CType(resources.GetObject("TabIn.Image"), System.Drawing.Image)
        Me.TabIn.Location = New System.Drawing.Point(11, 13)
        Me.TabIn.Name = "TabIn"
        Me.TabIn.Size = New System.Drawing.Size(117, 23)
        Me.TabIn.TabIndex = 0
        Me.TabIn.TabStop = False
        Me.BASE4.BackColor = System.Drawing.Color.White
        Me.BASE4.BackgroundImage = CType(resources.GetObject("BASE4.BackgroundImage"), System.Drawing.Image)
        Me.BASE4.Controls.Add(Me.Button2)
        Me.BASE4.Controls.Add(Me.Button1)
        Me.BASE4.Controls.Add(Me.ComboBox4)
        Me.BASE4.Controls.Add(Me.ComboBox3)
        Me.BASE4.Controls.Add(Me.ComboBox2)
        Me.BASE4.Controls.Add(Me.ComboBox1)
        Me.BASE4.Controls.Add(Me.Picture_hei_0)
        Me.BASE4.Controls.Add(Me.Picture_hei_1)
        Me.BASE4.Controls.Add(Me.Picture_hei_2)
        Me.BASE4.Controls.Add(Me.Picture_hei_3)
        Me.BASE4.Controls.Add(Me.Picture_hei_4)
        Me.BASE4.Controls.Add(Me.Picture_hei_5)
        Me.BASE4.Controls.Add(Me.Picture_hei_6)
        Me.BASE4.Controls.Add(Me.Picture_hei_7)
        Me.BASE4.Controls.Add(Me.Picture_hei_8)
        Me.BASE4.Controls.Add(Me.Picture_hei_9)
        Me.BASE4.Controls.Add(Me.Picture_hei_10)
        Me.BASE4.Controls.Add(Me.Picture_hei_11)
        Me.BASE4.Controls.Add(Me.Picture_hei_12)
        Me.BASE4.Controls.Add(Me.Picture_hei_13)
        Me.BASE4.Controls.Add(Me.Picture_hei_14)
        Me.BASE4.Controls.Add(Me.Picture_hei_15)
        Me.BASE4.Controls.Add(Me.Picture_hei_16)
        Me.BASE4.Controls.Add(Me.Picture_hei_17)
        Me.BASE4.Controls.Add(Me.Picture_hei_18)
        Me.BASE4.Controls.Add(Me.Picture_hei_19)
        Me.BASE4.Controls.Add(Me.Picture_sen_0)
        Me.BASE4.Controls.Add(Me.Picture_sen_1)
        Me.BASE4.Controls.Add(Me.Picture_sen_2)
        Me.BASE4.Controls.Add(Me.Picture_sen_3)
        Me.BASE4.Controls.Add(Me.Picture_sen_4)
        Me.BASE4.Controls.Add(Me.Picture_sen_5)
        Me.BASE4.Controls.Add(Me.Picture_sen_6)
        Me.BASE4.Controls.Add(Me.Picture_sen_7)
        Me.BASE4.Controls.Add(Me.Picture_sen_8)
        Me.BASE4.Controls.Add(Me.Picture_sen_9)
        Me.BASE4.Controls.Add(Me.Picture_sen_10)
        Me.BASE4.Controls.Add(Me.Picture_sen_11)
        Me.BASE4.Controls.Add(Me.Picture_sen_12)
        Me.BASE4.Controls.Add(Me.Picture_sen_13)
        Me.BASE4.Controls.Add(Me.Picture_sen_14)
        Me.BASE4.Controls.Add(Me.Picture_sen_15)
        Me.BASE4.Controls.Add(Me.Picture_sen_16)
        Me.BASE4.Controls.Add(Me.Picture_sen_17)
        Me.BASE4.Controls.Add(Me.Picture_sen_18)
        Me.BASE4.Controls.Add(Me.Picture_sen_19)
        Me.BASE4.Controls.Add(Me.Label_tou1_0)
        Me.BASE4.Controls.Add(Me.Label_tou1_1)
        Me.BASE4.Controls.Add(Me.Label_tou1_2)
        Me.BASE4.Controls.Add(Me.Label_tou1_3)
    End Sub

End Class
