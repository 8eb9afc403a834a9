Option Strict Off
Option Explicit On
Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.TopBtn1 = New System.Windows.Forms.PictureBox
		Me.TopBtn2 = New System.Windows.Forms.PictureBox
		Me.TopBtn3 = New System.Windows.Forms.PictureBox
		Me.TopBtn4 = New System.Windows.Forms.PictureBox
		Me.BASE0 = New System.Windows.Forms.PictureBox
		Me.PrintBtn = New System.Windows.Forms.Button
		Me.TopBtn0 = New System.Windows.Forms.PictureBox
		Me.BASE1 = New System.Windows.Forms.Panel
		Me.Picture_CO2_HOME5 = New System.Windows.Forms.PictureBox
		Me.Picture_CO2_HOME4 = New System.Windows.Forms.PictureBox
		Me.Picture_CO2_HOME3 = New System.Windows.Forms.PictureBox
		Me.Picture_CO2_HOME2 = New System.Windows.Forms.PictureBox
		Me.Picture_CO2_HOME1 = New System.Windows.Forms.PictureBox
		Me.Label_CO2_HOME = New System.Windows.Forms.Label
		Me.Button_search = New System.Windows.Forms.Button
		Me.Button_GAS = New System.Windows.Forms.Button
		Me.Combo3 = New System.Windows.Forms.ComboBox
		Me.Combo2 = New System.Windows.Forms.ComboBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.Label_per = New System.Windows.Forms.Label
		Me.Label_kobetsu = New System.Windows.Forms.Label
		Me.Label_total = New System.Windows.Forms.Label
		Me.Command_kantan_ok = New System.Windows.Forms.Button
		Me.Label_sakugen_yen = New System.Windows.Forms.Label
		Me.Label_Sakugen_per = New System.Windows.Forms.Label
		Me.Label_1_tsubo_kg = New System.Windows.Forms.Label
		Me.Label_1_man_kg = New System.Windows.Forms.Label
		Me.Label_total_co2 = New System.Windows.Forms.Label
		Me.Label_1_tsubo_yen = New System.Windows.Forms.Label
		Me.Label_1_man_yen = New System.Windows.Forms.Label
		Me.Label_total_yen = New System.Windows.Forms.Label
		Me.TargetLabel = New System.Windows.Forms.Label
		Me.Text2_16 = New System.Windows.Forms.TextBox
		Me.Text2_15 = New System.Windows.Forms.TextBox
		Me.Text2_14 = New System.Windows.Forms.TextBox
		Me.Text2_13 = New System.Windows.Forms.TextBox
		Me.Text2_12 = New System.Windows.Forms.TextBox
		Me.Text2_11 = New System.Windows.Forms.TextBox
		Me.Text2_10 = New System.Windows.Forms.TextBox
		Me.Text2_9 = New System.Windows.Forms.TextBox
		Me.Text2_17 = New System.Windows.Forms.TextBox
		Me.Text1_13 = New System.Windows.Forms.TextBox
		Me.Text1_12 = New System.Windows.Forms.TextBox
		Me.Text1_11 = New System.Windows.Forms.TextBox
		Me.Text1_10 = New System.Windows.Forms.TextBox
		Me.Text1_9 = New System.Windows.Forms.TextBox
		Me.Text1_8 = New System.Windows.Forms.TextBox
		Me.Text1_7 = New System.Windows.Forms.TextBox
		Me.Text1_6 = New System.Windows.Forms.TextBox
		Me.Text1_5 = New System.Windows.Forms.TextBox
		Me.Text2_8 = New System.Windows.Forms.TextBox
		Me.Text2_7 = New System.Windows.Forms.TextBox
		Me.Text2_6 = New System.Windows.Forms.TextBox
		Me.Text2_5 = New System.Windows.Forms.TextBox
		Me.Text2_4 = New System.Windows.Forms.TextBox
		Me.Text2_3 = New System.Windows.Forms.TextBox
		Me.Text1_4 = New System.Windows.Forms.TextBox
		Me.Text1_3 = New System.Windows.Forms.TextBox
		Me.Text1_2 = New System.Windows.Forms.TextBox
		Me.Text2_2 = New System.Windows.Forms.TextBox
		Me.Text2_1 = New System.Windows.Forms.TextBox
		Me.Text2_0 = New System.Windows.Forms.TextBox
		Me.Text1_1 = New System.Windows.Forms.TextBox
		Me.Text1_0 = New System.Windows.Forms.TextBox
		Me.BASE2 = New System.Windows.Forms.Panel
		Me.PictureIn_5 = New System.Windows.Forms.PictureBox
		Me.PictureIn_4 = New System.Windows.Forms.PictureBox
		Me.PictureIn_3 = New System.Windows.Forms.PictureBox
		Me.PictureIn_2 = New System.Windows.Forms.PictureBox
		Me.PictureIn_1 = New System.Windows.Forms.PictureBox
		Me.LabelIn_8 = New System.Windows.Forms.Label
		Me.BtnInGAS = New System.Windows.Forms.Button
		Me.ComboIn1 = New System.Windows.Forms.ComboBox
		Me.ComboIn0 = New System.Windows.Forms.ComboBox
		Me.BtnReCalcIn = New System.Windows.Forms.Button
		Me.MSFlexGrid1 = New System.Windows.Forms.DataGrid
		Me.InputLabel7 = New System.Windows.Forms.Label
		Me.InputLabel6 = New System.Windows.Forms.Label
		Me.InputLabel5 = New System.Windows.Forms.Label
		Me.InputLabel4 = New System.Windows.Forms.Label
		Me.InputLabel3 = New System.Windows.Forms.Label
		Me.InputLabel2 = New System.Windows.Forms.Label
		Me.InputLabel1 = New System.Windows.Forms.Label
		Me.InputLabel0 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command4 = New System.Windows.Forms.Button
		Me.Command3 = New System.Windows.Forms.Button
		Me.Text1_20 = New System.Windows.Forms.TextBox
		Me.Text2_20 = New System.Windows.Forms.TextBox
		Me.ToggleInButton8 = New System.Windows.Forms.PictureBox
		Me.ToggleInButton7 = New System.Windows.Forms.PictureBox
		Me.ToggleInButton6 = New System.Windows.Forms.PictureBox
		Me.ToggleButton5 = New System.Windows.Forms.PictureBox
		Me.ToggleButton4 = New System.Windows.Forms.PictureBox
		Me.ToggleButton3 = New System.Windows.Forms.PictureBox
		Me.ToggleButton2 = New System.Windows.Forms.PictureBox
		Me.ToggleButton1 = New System.Windows.Forms.PictureBox
		Me.Label_IN = New System.Windows.Forms.Label
		Me.ToggleButton0 = New System.Windows.Forms.PictureBox
		Me.TabOut = New System.Windows.Forms.PictureBox
		Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
		Me.BASE3 = New System.Windows.Forms.Panel
		Me.PictureOut_5 = New System.Windows.Forms.PictureBox
		Me.PictureOut_4 = New System.Windows.Forms.PictureBox
		Me.PictureOut_3 = New System.Windows.Forms.PictureBox
		Me.PictureOut_2 = New System.Windows.Forms.PictureBox
		Me.PictureOut_1 = New System.Windows.Forms.PictureBox
		Me.LabelOut_8 = New System.Windows.Forms.Label
		Me.ComboOut1 = New System.Windows.Forms.ComboBox
		Me.ComboOut0 = New System.Windows.Forms.ComboBox
		Me.BtnReCalcOut = New System.Windows.Forms.Button
		Me.MSFlexGrid2 = New System.Windows.Forms.DataGrid
		Me.OutputLabel7 = New System.Windows.Forms.Label
		Me.OutputLabel6 = New System.Windows.Forms.Label
		Me.OutputLabel5 = New System.Windows.Forms.Label
		Me.OutputLabel4 = New System.Windows.Forms.Label
		Me.OutputLabel3 = New System.Windows.Forms.Label
		Me.OutputLabel2 = New System.Windows.Forms.Label
		Me.OutputLabel1 = New System.Windows.Forms.Label
		Me.OutputLabel0 = New System.Windows.Forms.Label
		Me.Command5 = New System.Windows.Forms.Button
		Me.Command7 = New System.Windows.Forms.Button
		Me.Command6 = New System.Windows.Forms.Button
		Me.Text2_21 = New System.Windows.Forms.TextBox
		Me.OutToggleButton7 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton6 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton5 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton4 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton3 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton2 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton1 = New System.Windows.Forms.PictureBox
		Me.OutToggleButton0 = New System.Windows.Forms.PictureBox
		Me.Label_OUT = New System.Windows.Forms.Label
		Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
		Me.TabIn = New System.Windows.Forms.PictureBox
		Me.BASE4 = New System.Windows.Forms.Panel
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.ComboBox4 = New System.Windows.Forms.ComboBox
		Me.ComboBox3 = New System.Windows.Forms.ComboBox
		Me.ComboBox2 = New System.Windows.Forms.ComboBox
		Me.ComboBox1 = New System.Windows.Forms.ComboBox
		Me.Picture_hei_0 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_1 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_2 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_3 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_4 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_5 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_6 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_7 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_8 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_9 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_10 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_11 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_12 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_13 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_14 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_15 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_16 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_17 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_18 = New System.Windows.Forms.PictureBox
		Me.Picture_hei_19 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_0 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_1 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_2 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_3 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_4 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_5 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_6 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_7 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_8 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_9 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_10 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_11 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_12 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_13 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_14 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_15 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_16 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_17 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_18 = New System.Windows.Forms.PictureBox
		Me.Picture_sen_19 = New System.Windows.Forms.PictureBox
		Me.Label_tou1_0 = New System.Windows.Forms.Label
		Me.Label_tou1_1 = New System.Windows.Forms.Label
		Me.Label_tou1_2 = New System.Windows.Forms.Label
		Me.Label_tou1_3 = New System.Windows.Forms.Label
		Me.Label_tou1_4 = New System.Windows.Forms.Label
		Me.Label_tou1_5 = New System.Windows.Forms.Label
		Me.Label_tou1_6 = New System.Windows.Forms.Label
		Me.Label_tou1_7 = New System.Windows.Forms.Label
		Me.Label_tou1_8 = New System.Windows.Forms.Label
		Me.Label_tou1_9 = New System.Windows.Forms.Label
		Me.Label_tou1_10 = New System.Windows.Forms.Label
		Me.Label_tou1_11 = New System.Windows.Forms.Label
		Me.Label_tou1_12 = New System.Windows.Forms.Label
		Me.Label_tou1_13 = New System.Windows.Forms.Label
		Me.Label_tou1_14 = New System.Windows.Forms.Label
		Me.Label_tou1_15 = New System.Windows.Forms.Label
		Me.Label_tou1_16 = New System.Windows.Forms.Label
		Me.Label_tou2_0 = New System.Windows.Forms.Label
		Me.Label_tou2_1 = New System.Windows.Forms.Label
		Me.Label_tou2_2 = New System.Windows.Forms.Label
		Me.Label_tou2_3 = New System.Windows.Forms.Label
		Me.Label_tou2_4 = New System.Windows.Forms.Label
		Me.Label_tou2_5 = New System.Windows.Forms.Label
		Me.Label_tou2_17 = New System.Windows.Forms.Label
		Me.Label_tou2_18 = New System.Windows.Forms.Label
		Me.Label_tou2_19 = New System.Windows.Forms.Label
		Me.Label_sen0_0 = New System.Windows.Forms.Label
		Me.Label_sen0_1 = New System.Windows.Forms.Label
		Me.Label_sen0_2 = New System.Windows.Forms.Label
		Me.Label_sen0_3 = New System.Windows.Forms.Label
		Me.Label_sen0_4 = New System.Windows.Forms.Label
		Me.Label_sen0_5 = New System.Windows.Forms.Label
		Me.Label_sen0_6 = New System.Windows.Forms.Label
		Me.Label_sen0_7 = New System.Windows.Forms.Label
		Me.Label_sen0_8 = New System.Windows.Forms.Label
		Me.Label_sen0_9 = New System.Windows.Forms.Label
		Me.Label_sen0_10 = New System.Windows.Forms.Label
		Me.Label_sen0_11 = New System.Windows.Forms.Label
		Me.Label_sen0_12 = New System.Windows.Forms.Label
		Me.Label_sen0_13 = New System.Windows.Forms.Label
		Me.Label_sen0_14 = New System.Windows.Forms.Label
		Me.Label_sen0_15 = New System.Windows.Forms.Label
		Me.Label_sen0_16 = New System.Windows.Forms.Label
		Me.Label_sen1_0 = New System.Windows.Forms.Label
		Me.Label_sen1_1 = New System.Windows.Forms.Label
		Me.Label_sen1_2 = New System.Windows.Forms.Label
		Me.Label_sen1_3 = New System.Windows.Forms.Label
		Me.Label_sen1_4 = New System.Windows.Forms.Label
		Me.Label_sen1_5 = New System.Windows.Forms.Label
		Me.Label_sen1_17 = New System.Windows.Forms.Label
		Me.Label_sen1_18 = New System.Windows.Forms.Label
		Me.Label_sen1_19 = New System.Windows.Forms.Label
		Me.Label_rui0_0 = New System.Windows.Forms.Label
		Me.Label_rui0_1 = New System.Windows.Forms.Label
		Me.Label_rui0_2 = New System.Windows.Forms.Label
		Me.Label_rui0_3 = New System.Windows.Forms.Label
		Me.Label_rui0_4 = New System.Windows.Forms.Label
		Me.Label_rui0_5 = New System.Windows.Forms.Label
		Me.Label_rui0_6 = New System.Windows.Forms.Label
		Me.Label_rui0_7 = New System.Windows.Forms.Label
		Me.Label_rui0_8 = New System.Windows.Forms.Label
		Me.Label_rui0_9 = New System.Windows.Forms.Label
		Me.Label_rui0_10 = New System.Windows.Forms.Label
		Me.Label_rui0_11 = New System.Windows.Forms.Label
		Me.Label_rui0_12 = New System.Windows.Forms.Label
		Me.Label_rui0_13 = New System.Windows.Forms.Label
		Me.Label_rui0_14 = New System.Windows.Forms.Label
		Me.Label_rui0_15 = New System.Windows.Forms.Label
		Me.Label_rui0_16 = New System.Windows.Forms.Label
		Me.Label_rui1_0 = New System.Windows.Forms.Label
		Me.Label_rui1_1 = New System.Windows.Forms.Label
		Me.Label_rui1_2 = New System.Windows.Forms.Label
		Me.Label_rui1_3 = New System.Windows.Forms.Label
		Me.Label_rui1_4 = New System.Windows.Forms.Label
		Me.Label_rui1_5 = New System.Windows.Forms.Label
		Me.Label_rui1_17 = New System.Windows.Forms.Label
		Me.Label_rui1_18 = New System.Windows.Forms.Label
		Me.Label_rui1_19 = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.PictureBox3 = New System.Windows.Forms.PictureBox
		Me.PictureBox4 = New System.Windows.Forms.PictureBox
		Me.PictureBox5 = New System.Windows.Forms.PictureBox
		Me.PictureBox6 = New System.Windows.Forms.PictureBox
		Me.PictureBox7 = New System.Windows.Forms.PictureBox
		Me.BASE5 = New System.Windows.Forms.Panel
		Me.MSChart1 = New AxMSChart20Lib.AxMSChart
		Me.Combo5_1 = New System.Windows.Forms.ComboBox
		Me.Combo5_0 = New System.Windows.Forms.ComboBox
		Me.Check1_17 = New System.Windows.Forms.CheckBox
		Me.Check1_16 = New System.Windows.Forms.CheckBox
		Me.Check1_15 = New System.Windows.Forms.CheckBox
		Me.Check1_14 = New System.Windows.Forms.CheckBox
		Me.Check1_13 = New System.Windows.Forms.CheckBox
		Me.Check1_12 = New System.Windows.Forms.CheckBox
		Me.Check1_11 = New System.Windows.Forms.CheckBox
		Me.Check1_10 = New System.Windows.Forms.CheckBox
		Me.Check1_9 = New System.Windows.Forms.CheckBox
		Me.Check1_8 = New System.Windows.Forms.CheckBox
		Me.Check1_7 = New System.Windows.Forms.CheckBox
		Me.Check1_6 = New System.Windows.Forms.CheckBox
		Me.Check1_5 = New System.Windows.Forms.CheckBox
		Me.Check1_4 = New System.Windows.Forms.CheckBox
		Me.Check1_3 = New System.Windows.Forms.CheckBox
		Me.Check1_2 = New System.Windows.Forms.CheckBox
		Me.Check1_1 = New System.Windows.Forms.CheckBox
		Me.Check1_0 = New System.Windows.Forms.CheckBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Option1_2 = New System.Windows.Forms.RadioButton
		Me.Option1_1 = New System.Windows.Forms.RadioButton
		Me.Option1_0 = New System.Windows.Forms.RadioButton
		Me.Command8 = New System.Windows.Forms.Button
		Me.PanelBase = New System.Windows.Forms.Panel
		Me.PanelHead = New System.Windows.Forms.Panel
		Me.ScrPrtBtn = New System.Windows.Forms.Button
		Me.FileBtn = New System.Windows.Forms.Button
		Me.InfoBtn = New System.Windows.Forms.Button
		Me.CVSBtn = New System.Windows.Forms.Button
		Me.Label_Jigyosyo = New System.Windows.Forms.Label
		Me.Label_Kigyo = New System.Windows.Forms.Label
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.BASE1.SuspendLayout()
		Me.BASE2.SuspendLayout()
		CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.BASE3.SuspendLayout()
		CType(Me.MSFlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.BASE4.SuspendLayout()
		Me.BASE5.SuspendLayout()
		CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		Me.PanelBase.SuspendLayout()
		Me.PanelHead.SuspendLayout()
		Me.SuspendLayout()
		'
		'TopBtn1
		'
		Me.TopBtn1.BackColor = System.Drawing.Color.White
		Me.TopBtn1.Image = CType(resources.GetObject("TopBtn1.Image"), System.Drawing.Image)
		Me.TopBtn1.Location = New System.Drawing.Point(319, 55)
		Me.TopBtn1.Name = "TopBtn1"
		Me.TopBtn1.Size = New System.Drawing.Size(109, 26)
		Me.TopBtn1.TabIndex = 1
		Me.TopBtn1.TabStop = False
		'
		'TopBtn2
		'
		Me.TopBtn2.BackColor = System.Drawing.Color.White
		Me.TopBtn2.Image = CType(resources.GetObject("TopBtn2.Image"), System.Drawing.Image)
		Me.TopBtn2.Location = New System.Drawing.Point(429, 55)
		Me.TopBtn2.Name = "TopBtn2"
		Me.TopBtn2.Size = New System.Drawing.Size(109, 26)
		Me.TopBtn2.TabIndex = 2
		Me.TopBtn2.TabStop = False
		'
		'TopBtn3
		'
		Me.TopBtn3.Image = CType(resources.GetObject("TopBtn3.Image"), System.Drawing.Image)
		Me.TopBtn3.Location = New System.Drawing.Point(539, 55)
		Me.TopBtn3.Name = "TopBtn3"
		Me.TopBtn3.Size = New System.Drawing.Size(109, 26)
		Me.TopBtn3.TabIndex = 3
		Me.TopBtn3.TabStop = False
		'
		'TopBtn4
		'
		Me.TopBtn4.BackColor = System.Drawing.Color.White
		Me.TopBtn4.Image = CType(resources.GetObject("TopBtn4.Image"), System.Drawing.Image)
		Me.TopBtn4.Location = New System.Drawing.Point(649, 55)
		Me.TopBtn4.Name = "TopBtn4"
		Me.TopBtn4.Size = New System.Drawing.Size(109, 26)
		Me.TopBtn4.TabIndex = 4
		Me.TopBtn4.TabStop = False
		'
		'BASE0
		'
		Me.BASE0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.BASE0.BackgroundImage = CType(resources.GetObject("BASE0.BackgroundImage"), System.Drawing.Image)
		Me.BASE0.Location = New System.Drawing.Point(15, 500)
		Me.BASE0.Name = "BASE0"
		Me.BASE0.Size = New System.Drawing.Size(800, 5000)
		Me.BASE0.TabIndex = 6
		Me.BASE0.TabStop = False
		'
		'PrintBtn
		'
		Me.PrintBtn.Image = CType(resources.GetObject("PrintBtn.Image"), System.Drawing.Image)
		Me.PrintBtn.Location = New System.Drawing.Point(378, 29)
		Me.PrintBtn.Name = "PrintBtn"
		Me.PrintBtn.Size = New System.Drawing.Size(83, 20)
		Me.PrintBtn.TabIndex = 7
		Me.PrintBtn.TabStop = False
		'
		'TopBtn0
		'
		Me.TopBtn0.Image = CType(resources.GetObject("TopBtn0.Image"), System.Drawing.Image)
		Me.TopBtn0.Location = New System.Drawing.Point(209, 55)
		Me.TopBtn0.Name = "TopBtn0"
		Me.TopBtn0.Size = New System.Drawing.Size(109, 26)
		Me.TopBtn0.TabIndex = 13
		Me.TopBtn0.TabStop = False
		'
		'BASE1
		'
		Me.BASE1.BackgroundImage = CType(resources.GetObject("BASE1.BackgroundImage"), System.Drawing.Image)
		Me.BASE1.Controls.Add(Me.Picture_CO2_HOME5)
		Me.BASE1.Controls.Add(Me.Picture_CO2_HOME4)
		Me.BASE1.Controls.Add(Me.Picture_CO2_HOME3)
		Me.BASE1.Controls.Add(Me.Picture_CO2_HOME2)
		Me.BASE1.Controls.Add(Me.Picture_CO2_HOME1)
		Me.BASE1.Controls.Add(Me.Label_CO2_HOME)
		Me.BASE1.Controls.Add(Me.Button_search)
		Me.BASE1.Controls.Add(Me.Button_GAS)
		Me.BASE1.Controls.Add(Me.Combo3)
		Me.BASE1.Controls.Add(Me.Combo2)
		Me.BASE1.Controls.Add(Me.Combo1)
		Me.BASE1.Controls.Add(Me.Picture1)
		Me.BASE1.Controls.Add(Me.Label_per)
		Me.BASE1.Controls.Add(Me.Label_kobetsu)
		Me.BASE1.Controls.Add(Me.Label_total)
		Me.BASE1.Controls.Add(Me.Command_kantan_ok)
		Me.BASE1.Controls.Add(Me.Label_sakugen_yen)
		Me.BASE1.Controls.Add(Me.Label_Sakugen_per)
		Me.BASE1.Controls.Add(Me.Label_1_tsubo_kg)
		Me.BASE1.Controls.Add(Me.Label_1_man_kg)
		Me.BASE1.Controls.Add(Me.Label_total_co2)
		Me.BASE1.Controls.Add(Me.Label_1_tsubo_yen)
		Me.BASE1.Controls.Add(Me.Label_1_man_yen)
		Me.BASE1.Controls.Add(Me.Label_total_yen)
		Me.BASE1.Controls.Add(Me.TargetLabel)
		Me.BASE1.Controls.Add(Me.Text2_16)
		Me.BASE1.Controls.Add(Me.Text2_15)
		Me.BASE1.Controls.Add(Me.Text2_14)
		Me.BASE1.Controls.Add(Me.Text2_13)
		Me.BASE1.Controls.Add(Me.Text2_12)
		Me.BASE1.Controls.Add(Me.Text2_11)
		Me.BASE1.Controls.Add(Me.Text2_10)
		Me.BASE1.Controls.Add(Me.Text2_9)
		Me.BASE1.Controls.Add(Me.Text2_17)
		Me.BASE1.Controls.Add(Me.Text1_13)
		Me.BASE1.Controls.Add(Me.Text1_12)
		Me.BASE1.Controls.Add(Me.Text1_11)
		Me.BASE1.Controls.Add(Me.Text1_10)
		Me.BASE1.Controls.Add(Me.Text1_9)
		Me.BASE1.Controls.Add(Me.Text1_8)
		Me.BASE1.Controls.Add(Me.Text1_7)
		Me.BASE1.Controls.Add(Me.Text1_6)
		Me.BASE1.Controls.Add(Me.Text1_5)
		Me.BASE1.Controls.Add(Me.Text2_8)
		Me.BASE1.Controls.Add(Me.Text2_7)
		Me.BASE1.Controls.Add(Me.Text2_6)
		Me.BASE1.Controls.Add(Me.Text2_5)
		Me.BASE1.Controls.Add(Me.Text2_4)
		Me.BASE1.Controls.Add(Me.Text2_3)
		Me.BASE1.Controls.Add(Me.Text1_4)
		Me.BASE1.Controls.Add(Me.Text1_3)
		Me.BASE1.Controls.Add(Me.Text1_2)
		Me.BASE1.Controls.Add(Me.Text2_2)
		Me.BASE1.Controls.Add(Me.Text2_1)
		Me.BASE1.Controls.Add(Me.Text2_0)
		Me.BASE1.Controls.Add(Me.Text1_1)
		Me.BASE1.Controls.Add(Me.Text1_0)
		Me.BASE1.Location = New System.Drawing.Point(0, 0)
		Me.BASE1.Name = "BASE1"
		Me.BASE1.Size = New System.Drawing.Size(800, 1036)
		Me.BASE1.TabIndex = 22
		'
		'Picture_CO2_HOME5
		'
		Me.Picture_CO2_HOME5.Location = New System.Drawing.Point(719, 922)
		Me.Picture_CO2_HOME5.Name = "Picture_CO2_HOME5"
		Me.Picture_CO2_HOME5.Size = New System.Drawing.Size(34, 34)
		Me.Picture_CO2_HOME5.TabIndex = 73
		Me.Picture_CO2_HOME5.TabStop = False
		'
		'Picture_CO2_HOME4
		'
		Me.Picture_CO2_HOME4.Location = New System.Drawing.Point(675, 922)
		Me.Picture_CO2_HOME4.Name = "Picture_CO2_HOME4"
		Me.Picture_CO2_HOME4.Size = New System.Drawing.Size(34, 34)
		Me.Picture_CO2_HOME4.TabIndex = 72
		Me.Picture_CO2_HOME4.TabStop = False
		'
		'Picture_CO2_HOME3
		'
		Me.Picture_CO2_HOME3.Location = New System.Drawing.Point(631, 922)
		Me.Picture_CO2_HOME3.Name = "Picture_CO2_HOME3"
		Me.Picture_CO2_HOME3.Size = New System.Drawing.Size(34, 34)
		Me.Picture_CO2_HOME3.TabIndex = 71
		Me.Picture_CO2_HOME3.TabStop = False
		'
		'Picture_CO2_HOME2
		'
		Me.Picture_CO2_HOME2.Location = New System.Drawing.Point(587, 922)
		Me.Picture_CO2_HOME2.Name = "Picture_CO2_HOME2"
		Me.Picture_CO2_HOME2.Size = New System.Drawing.Size(34, 34)
		Me.Picture_CO2_HOME2.TabIndex = 70
		Me.Picture_CO2_HOME2.TabStop = False
		'
		'Picture_CO2_HOME1
		'
		Me.Picture_CO2_HOME1.Location = New System.Drawing.Point(543, 922)
		Me.Picture_CO2_HOME1.Name = "Picture_CO2_HOME1"
		Me.Picture_CO2_HOME1.Size = New System.Drawing.Size(34, 34)
		Me.Picture_CO2_HOME1.TabIndex = 69
		Me.Picture_CO2_HOME1.TabStop = False
		'
		'Label_CO2_HOME
		'
		Me.Label_CO2_HOME.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_CO2_HOME.Location = New System.Drawing.Point(558, 984)
		Me.Label_CO2_HOME.Name = "Label_CO2_HOME"
		Me.Label_CO2_HOME.Size = New System.Drawing.Size(200, 14)
		Me.Label_CO2_HOME.TabIndex = 68
		Me.Label_CO2_HOME.Text = "Label1"
		Me.Label_CO2_HOME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Button_search
		'
		Me.Button_search.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button_search.Image = CType(resources.GetObject("Button_search.Image"), System.Drawing.Image)
		Me.Button_search.Location = New System.Drawing.Point(204, 32)
		Me.Button_search.Name = "Button_search"
		Me.Button_search.Size = New System.Drawing.Size(79, 19)
		Me.Button_search.TabIndex = 2
		'
		'Button_GAS
		'
		Me.Button_GAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button_GAS.Image = CType(resources.GetObject("Button_GAS.Image"), System.Drawing.Image)
		Me.Button_GAS.Location = New System.Drawing.Point(126, 251)
		Me.Button_GAS.Name = "Button_GAS"
		Me.Button_GAS.Size = New System.Drawing.Size(50, 16)
		Me.Button_GAS.TabIndex = 5
		'
		'Combo3
		'
		Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo3.Location = New System.Drawing.Point(558, 213)
		Me.Combo3.Name = "Combo3"
		Me.Combo3.Size = New System.Drawing.Size(94, 20)
		Me.Combo3.TabIndex = 37
		'
		'Combo2
		'
		Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo2.Items.AddRange(New Object() {"建設業", "製造業", "印刷・出版業", "販売業", "不動産業", "飲食業", "医療", "サービス業", "その他"})
		Me.Combo2.Location = New System.Drawing.Point(378, 225)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.Size = New System.Drawing.Size(102, 20)
		Me.Combo2.TabIndex = 34
		'
		'Combo1
		'
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Items.AddRange(New Object() {"北海道", "青森", "岩手", "秋田", "宮城", "山形", "福島", "茨城", "栃木", "群馬  ", "埼玉", "千葉", "東京", "神奈川", "山梨", "長野", "新潟", "富山", "石川", "福井", "静岡", "愛知", "岐阜", "三重", "滋賀", "京都", "大阪", "兵庫", "奈良", "和歌山", "島根", "鳥取", "岡山", "広島", "山口", "香川", "徳島", "高知", "愛媛", "福岡", "佐賀", "長崎", "大分", "熊本", "宮崎", "鹿児島", "沖縄"})
		Me.Combo1.Location = New System.Drawing.Point(378, 196)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.Size = New System.Drawing.Size(102, 20)
		Me.Combo1.TabIndex = 33
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.BackgroundImage = CType(resources.GetObject("Picture1.BackgroundImage"), System.Drawing.Image)
		Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
		Me.Picture1.Location = New System.Drawing.Point(527, 245)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(244, 158)
		Me.Picture1.TabIndex = 67
		Me.Picture1.TabStop = False
		'
		'Label_per
		'
		Me.Label_per.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.Label_per.Location = New System.Drawing.Point(723, 220)
		Me.Label_per.Name = "Label_per"
		Me.Label_per.Size = New System.Drawing.Size(25, 15)
		Me.Label_per.TabIndex = 66
		Me.Label_per.Text = "Label1"
		Me.Label_per.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_kobetsu
		'
		Me.Label_kobetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.Label_kobetsu.Location = New System.Drawing.Point(654, 220)
		Me.Label_kobetsu.Name = "Label_kobetsu"
		Me.Label_kobetsu.Size = New System.Drawing.Size(44, 15)
		Me.Label_kobetsu.TabIndex = 65
		Me.Label_kobetsu.Text = "Label1"
		Me.Label_kobetsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_total
		'
		Me.Label_total.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.Label_total.Location = New System.Drawing.Point(599, 185)
		Me.Label_total.Name = "Label_total"
		Me.Label_total.Size = New System.Drawing.Size(100, 16)
		Me.Label_total.TabIndex = 64
		Me.Label_total.Text = "Label1"
		Me.Label_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Command_kantan_ok
		'
		Me.Command_kantan_ok.Image = CType(resources.GetObject("Command_kantan_ok.Image"), System.Drawing.Image)
		Me.Command_kantan_ok.Location = New System.Drawing.Point(674, 787)
		Me.Command_kantan_ok.Name = "Command_kantan_ok"
		Me.Command_kantan_ok.Size = New System.Drawing.Size(107, 27)
		Me.Command_kantan_ok.TabIndex = 30
		'
		'Label_sakugen_yen
		'
		Me.Label_sakugen_yen.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(214, Byte), Integer))
		Me.Label_sakugen_yen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.Label_sakugen_yen.Location = New System.Drawing.Point(546, 863)
		Me.Label_sakugen_yen.Name = "Label_sakugen_yen"
		Me.Label_sakugen_yen.Size = New System.Drawing.Size(202, 24)
		Me.Label_sakugen_yen.TabIndex = 62
		Me.Label_sakugen_yen.Text = "Label1"
		Me.Label_sakugen_yen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label_Sakugen_per
		'
		Me.Label_Sakugen_per.BackColor = System.Drawing.Color.Transparent
		Me.Label_Sakugen_per.ForeColor = System.Drawing.Color.White
		Me.Label_Sakugen_per.Location = New System.Drawing.Point(414, 862)
		Me.Label_Sakugen_per.Name = "Label_Sakugen_per"
		Me.Label_Sakugen_per.Size = New System.Drawing.Size(45, 14)
		Me.Label_Sakugen_per.TabIndex = 61
		Me.Label_Sakugen_per.Text = "Label1"
		Me.Label_Sakugen_per.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_1_tsubo_kg
		'
		Me.Label_1_tsubo_kg.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_1_tsubo_kg.Location = New System.Drawing.Point(290, 972)
		Me.Label_1_tsubo_kg.Name = "Label_1_tsubo_kg"
		Me.Label_1_tsubo_kg.Size = New System.Drawing.Size(92, 17)
		Me.Label_1_tsubo_kg.TabIndex = 60
		Me.Label_1_tsubo_kg.Text = "Label1"
		Me.Label_1_tsubo_kg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_1_man_kg
		'
		Me.Label_1_man_kg.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_1_man_kg.Location = New System.Drawing.Point(290, 957)
		Me.Label_1_man_kg.Name = "Label_1_man_kg"
		Me.Label_1_man_kg.Size = New System.Drawing.Size(92, 17)
		Me.Label_1_man_kg.TabIndex = 59
		Me.Label_1_man_kg.Text = "Label1"
		Me.Label_1_man_kg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_total_co2
		'
		Me.Label_total_co2.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_total_co2.Location = New System.Drawing.Point(151, 927)
		Me.Label_total_co2.Name = "Label_total_co2"
		Me.Label_total_co2.Size = New System.Drawing.Size(230, 24)
		Me.Label_total_co2.TabIndex = 58
		Me.Label_total_co2.Text = "Label1"
		Me.Label_total_co2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_1_tsubo_yen
		'
		Me.Label_1_tsubo_yen.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_1_tsubo_yen.Location = New System.Drawing.Point(253, 888)
		Me.Label_1_tsubo_yen.Name = "Label_1_tsubo_yen"
		Me.Label_1_tsubo_yen.Size = New System.Drawing.Size(130, 17)
		Me.Label_1_tsubo_yen.TabIndex = 57
		Me.Label_1_tsubo_yen.Text = "Label1"
		Me.Label_1_tsubo_yen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_1_man_yen
		'
		Me.Label_1_man_yen.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_1_man_yen.Location = New System.Drawing.Point(253, 872)
		Me.Label_1_man_yen.Name = "Label_1_man_yen"
		Me.Label_1_man_yen.Size = New System.Drawing.Size(130, 17)
		Me.Label_1_man_yen.TabIndex = 56
		Me.Label_1_man_yen.Text = "Label1"
		Me.Label_1_man_yen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_total_yen
		'
		Me.Label_total_yen.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
		Me.Label_total_yen.Location = New System.Drawing.Point(133, 846)
		Me.Label_total_yen.Name = "Label_total_yen"
		Me.Label_total_yen.Size = New System.Drawing.Size(250, 24)
		Me.Label_total_yen.TabIndex = 55
		Me.Label_total_yen.Text = "Label1"
		Me.Label_total_yen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TargetLabel
		'
		Me.TargetLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.TargetLabel.Location = New System.Drawing.Point(307, 334)
		Me.TargetLabel.Name = "MOKUHYO"
		Me.TargetLabel.Size = New System.Drawing.Size(177, 435)
		Me.TargetLabel.TabIndex = 54
		Me.TargetLabel.Text = "Label1"
		'
		'Text2_16
		'
		Me.Text2_16.Location = New System.Drawing.Point(712, 723)
		Me.Text2_16.Name = "Text2_16"
		Me.Text2_16.Size = New System.Drawing.Size(31, 19)
		Me.Text2_16.TabIndex = 29
		Me.Text2_16.Text = "TextBox1"
		'
		'Text2_15
		'
		Me.Text2_15.Location = New System.Drawing.Point(711, 693)
		Me.Text2_15.Name = "Text2_15"
		Me.Text2_15.Size = New System.Drawing.Size(31, 19)
		Me.Text2_15.TabIndex = 28
		Me.Text2_15.Text = "TextBox1"
		'
		'Text2_14
		'
		Me.Text2_14.Location = New System.Drawing.Point(710, 663)
		Me.Text2_14.Name = "Text2_14"
		Me.Text2_14.Size = New System.Drawing.Size(31, 19)
		Me.Text2_14.TabIndex = 27
		Me.Text2_14.Text = "TextBox1"
		'
		'Text2_13
		'
		Me.Text2_13.Location = New System.Drawing.Point(712, 633)
		Me.Text2_13.Name = "Text2_13"
		Me.Text2_13.Size = New System.Drawing.Size(31, 19)
		Me.Text2_13.TabIndex = 26
		Me.Text2_13.Text = "TextBox1"
		'
		'Text2_12
		'
		Me.Text2_12.Location = New System.Drawing.Point(712, 603)
		Me.Text2_12.Name = "Text2_12"
		Me.Text2_12.Size = New System.Drawing.Size(31, 19)
		Me.Text2_12.TabIndex = 25
		Me.Text2_12.Text = "TextBox1"
		'
		'Text2_11
		'
		Me.Text2_11.Location = New System.Drawing.Point(712, 574)
		Me.Text2_11.Name = "Text2_11"
		Me.Text2_11.Size = New System.Drawing.Size(31, 19)
		Me.Text2_11.TabIndex = 24
		Me.Text2_11.Text = "TextBox1"
		'
		'Text2_10
		'
		Me.Text2_10.Location = New System.Drawing.Point(673, 487)
		Me.Text2_10.Name = "Text2_10"
		Me.Text2_10.Size = New System.Drawing.Size(67, 19)
		Me.Text2_10.TabIndex = 23
		Me.Text2_10.Text = "TextBox1"
		'
		'Text2_9
		'
		Me.Text2_9.Location = New System.Drawing.Point(673, 449)
		Me.Text2_9.Name = "Text2_9"
		Me.Text2_9.Size = New System.Drawing.Size(67, 19)
		Me.Text2_9.TabIndex = 22
		Me.Text2_9.Text = "TextBox1"
		'
		'Text2_17
		'
		Me.Text2_17.Location = New System.Drawing.Point(380, 284)
		Me.Text2_17.Name = "Text2_17"
		Me.Text2_17.Size = New System.Drawing.Size(42, 19)
		Me.Text2_17.TabIndex = 36
		Me.Text2_17.Text = "TextBox1"
		'
		'Text1_13
		'
		Me.Text1_13.Location = New System.Drawing.Point(380, 257)
		Me.Text1_13.Name = "Text1_13"
		Me.Text1_13.Size = New System.Drawing.Size(42, 19)
		Me.Text1_13.TabIndex = 35
		Me.Text1_13.Text = "TextBox1"
		'
		'Text1_12
		'
		Me.Text1_12.Location = New System.Drawing.Point(380, 170)
		Me.Text1_12.Name = "Text1_12"
		Me.Text1_12.Size = New System.Drawing.Size(42, 19)
		Me.Text1_12.TabIndex = 32
		Me.Text1_12.Text = "TextBox1"
		'
		'Text1_11
		'
		Me.Text1_11.Location = New System.Drawing.Point(379, 141)
		Me.Text1_11.Name = "Text1_11"
		Me.Text1_11.Size = New System.Drawing.Size(45, 19)
		Me.Text1_11.TabIndex = 31
		Me.Text1_11.Text = "TextBox1"
		'
		'Text1_10
		'
		Me.Text1_10.Location = New System.Drawing.Point(214, 742)
		Me.Text1_10.Name = "Text1_10"
		Me.Text1_10.Size = New System.Drawing.Size(71, 19)
		Me.Text1_10.TabIndex = 21
		Me.Text1_10.Text = "TextBox1"
		'
		'Text1_9
		'
		Me.Text1_9.Location = New System.Drawing.Point(214, 690)
		Me.Text1_9.Name = "Text1_9"
		Me.Text1_9.Size = New System.Drawing.Size(71, 19)
		Me.Text1_9.TabIndex = 19
		Me.Text1_9.Text = "TextBox1"
		'
		'Text1_8
		'
		Me.Text1_8.Location = New System.Drawing.Point(214, 600)
		Me.Text1_8.Name = "Text1_8"
		Me.Text1_8.Size = New System.Drawing.Size(71, 19)
		Me.Text1_8.TabIndex = 17
		Me.Text1_8.Text = "TextBox1"
		'
		'Text1_7
		'
		Me.Text1_7.Location = New System.Drawing.Point(214, 507)
		Me.Text1_7.Name = "Text1_7"
		Me.Text1_7.Size = New System.Drawing.Size(71, 19)
		Me.Text1_7.TabIndex = 15
		Me.Text1_7.Text = "TextBox1"
		'
		'Text1_6
		'
		Me.Text1_6.Location = New System.Drawing.Point(214, 457)
		Me.Text1_6.Name = "Text1_6"
		Me.Text1_6.Size = New System.Drawing.Size(71, 19)
		Me.Text1_6.TabIndex = 13
		Me.Text1_6.Text = "TextBox1"
		'
		'Text1_5
		'
		Me.Text1_5.Location = New System.Drawing.Point(215, 407)
		Me.Text1_5.Name = "Text1_5"
		Me.Text1_5.Size = New System.Drawing.Size(71, 19)
		Me.Text1_5.TabIndex = 11
		Me.Text1_5.Text = "TextBox1"
		'
		'Text2_8
		'
		Me.Text2_8.Location = New System.Drawing.Point(70, 743)
		Me.Text2_8.Name = "Text2_8"
		Me.Text2_8.Size = New System.Drawing.Size(52, 19)
		Me.Text2_8.TabIndex = 20
		Me.Text2_8.Text = "TextBox1"
		'
		'Text2_7
		'
		Me.Text2_7.Location = New System.Drawing.Point(70, 694)
		Me.Text2_7.Name = "Text2_7"
		Me.Text2_7.Size = New System.Drawing.Size(52, 19)
		Me.Text2_7.TabIndex = 18
		Me.Text2_7.Text = "TextBox1"
		'
		'Text2_6
		'
		Me.Text2_6.Location = New System.Drawing.Point(70, 599)
		Me.Text2_6.Name = "Text2_6"
		Me.Text2_6.Size = New System.Drawing.Size(52, 19)
		Me.Text2_6.TabIndex = 16
		Me.Text2_6.Text = "TextBox1"
		'
		'Text2_5
		'
		Me.Text2_5.Location = New System.Drawing.Point(70, 508)
		Me.Text2_5.Name = "Text2_5"
		Me.Text2_5.Size = New System.Drawing.Size(52, 19)
		Me.Text2_5.TabIndex = 14
		Me.Text2_5.Text = "TextBox1"
		'
		'Text2_4
		'
		Me.Text2_4.Location = New System.Drawing.Point(71, 457)
		Me.Text2_4.Name = "Text2_4"
		Me.Text2_4.Size = New System.Drawing.Size(52, 19)
		Me.Text2_4.TabIndex = 12
		Me.Text2_4.Text = "TextBox1"
		'
		'Text2_3
		'
		Me.Text2_3.Location = New System.Drawing.Point(70, 409)
		Me.Text2_3.Name = "Text2_3"
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
	End Sub
#End Region
End Class
