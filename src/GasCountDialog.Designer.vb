<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GasCountDialog
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TB_Y_1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TB_M_1 As System.Windows.Forms.TextBox
    Friend WithEvents CB_DEL_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_DEL_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_DEL_2 As System.Windows.Forms.CheckBox
    Friend WithEvents TB_M_2 As System.Windows.Forms.TextBox
    Friend WithEvents TB_V_2 As System.Windows.Forms.TextBox
    Friend WithEvents TB_Y_2 As System.Windows.Forms.TextBox
    Friend WithEvents CB_DEL_3 As System.Windows.Forms.CheckBox
    Friend WithEvents TB_M_3 As System.Windows.Forms.TextBox
    Friend WithEvents TB_Y_3 As System.Windows.Forms.TextBox
    Friend WithEvents TB_M_4 As System.Windows.Forms.TextBox
    Friend WithEvents TB_Y_4 As System.Windows.Forms.TextBox
    Friend WithEvents CB_AVG_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AVG_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AVG_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AVG_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AVG_5 As System.Windows.Forms.CheckBox
    Friend WithEvents TB_V_1 As System.Windows.Forms.TextBox
    Friend WithEvents TB_V_3 As System.Windows.Forms.TextBox
    Friend WithEvents TB_V_4 As System.Windows.Forms.TextBox
    Friend WithEvents TB_V_5 As System.Windows.Forms.TextBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GasCountDialog))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TB_Y_1 = New System.Windows.Forms.TextBox
        Me.TB_M_1 = New System.Windows.Forms.TextBox
        Me.CB_DEL_1 = New System.Windows.Forms.CheckBox
        Me.CB_DEL_2 = New System.Windows.Forms.CheckBox
        Me.TB_M_2 = New System.Windows.Forms.TextBox
        Me.TB_Y_2 = New System.Windows.Forms.TextBox
        Me.CB_DEL_3 = New System.Windows.Forms.CheckBox
        Me.TB_M_3 = New System.Windows.Forms.TextBox
        Me.TB_Y_3 = New System.Windows.Forms.TextBox
        Me.CB_DEL_4 = New System.Windows.Forms.CheckBox
        Me.TB_M_4 = New System.Windows.Forms.TextBox
        Me.TB_Y_4 = New System.Windows.Forms.TextBox
        Me.CB_AVG_1 = New System.Windows.Forms.CheckBox
        Me.CB_AVG_2 = New System.Windows.Forms.CheckBox
        Me.CB_AVG_3 = New System.Windows.Forms.CheckBox
        Me.CB_AVG_4 = New System.Windows.Forms.CheckBox
        Me.CB_AVG_5 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TB_V_1 = New System.Windows.Forms.TextBox
        Me.TB_V_2 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TB_V_3 = New System.Windows.Forms.TextBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.TB_V_4 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.TB_V_5 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(182, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 20)
        Me.Button1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(281, 320)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 20)
        Me.Button2.TabIndex = 2
        '
        'TB_Y_1
        '
        Me.TB_Y_1.Location = New System.Drawing.Point(72, 108)
        Me.TB_Y_1.Name = "TB_Y_1"
        Me.TB_Y_1.Size = New System.Drawing.Size(51, 19)
        Me.TB_Y_1.TabIndex = 6
        Me.TB_Y_1.Text = "YYYY"
        '
        'TB_M_1
        '
        Me.TB_M_1.Location = New System.Drawing.Point(145, 108)
        Me.TB_M_1.Name = "TB_M_1"
        Me.TB_M_1.Size = New System.Drawing.Size(22, 19)
        Me.TB_M_1.TabIndex = 7
        Me.TB_M_1.Text = "MM"
        '
        'CB_DEL_1
        '
        Me.CB_DEL_1.BackColor = System.Drawing.Color.White
        Me.CB_DEL_1.Location = New System.Drawing.Point(464, 107)
        Me.CB_DEL_1.Name = "CB_DEL_1"
        Me.CB_DEL_1.Size = New System.Drawing.Size(48, 24)
        Me.CB_DEL_1.TabIndex = 11
        Me.CB_DEL_1.Text = "削除"
        '
        'CB_DEL_2
        '
        Me.CB_DEL_2.BackColor = System.Drawing.Color.White
        Me.CB_DEL_2.Location = New System.Drawing.Point(464, 135)
        Me.CB_DEL_2.Name = "CB_DEL_2"
        Me.CB_DEL_2.Size = New System.Drawing.Size(48, 24)
        Me.CB_DEL_2.TabIndex = 17
        Me.CB_DEL_2.Text = "削除"
        '
        'TB_M_2
        '
        Me.TB_M_2.Location = New System.Drawing.Point(145, 137)
        Me.TB_M_2.Name = "TB_M_2"
        Me.TB_M_2.Size = New System.Drawing.Size(22, 19)
        Me.TB_M_2.TabIndex = 13
        Me.TB_M_2.Text = "MM"
        '
        'TB_Y_2
        '
        Me.TB_Y_2.Location = New System.Drawing.Point(72, 137)
        Me.TB_Y_2.Name = "TB_Y_2"
        Me.TB_Y_2.Size = New System.Drawing.Size(51, 19)
        Me.TB_Y_2.TabIndex = 12
        Me.TB_Y_2.Text = "YYYY"
        '
        'CB_DEL_3
        '
        Me.CB_DEL_3.BackColor = System.Drawing.Color.White
        Me.CB_DEL_3.Location = New System.Drawing.Point(464, 163)
        Me.CB_DEL_3.Name = "CB_DEL_3"
        Me.CB_DEL_3.Size = New System.Drawing.Size(48, 24)
        Me.CB_DEL_3.TabIndex = 23
        Me.CB_DEL_3.Text = "削除"
        '
        'TB_M_3
        '
        Me.TB_M_3.Location = New System.Drawing.Point(145, 165)
        Me.TB_M_3.Name = "TB_M_3"
        Me.TB_M_3.Size = New System.Drawing.Size(22, 19)
        Me.TB_M_3.TabIndex = 19
        Me.TB_M_3.Text = "MM"
        '
        'TB_Y_3
        '
        Me.TB_Y_3.Location = New System.Drawing.Point(72, 165)
        Me.TB_Y_3.Name = "TB_Y_3"
        Me.TB_Y_3.Size = New System.Drawing.Size(51, 19)
        Me.TB_Y_3.TabIndex = 18
        Me.TB_Y_3.Text = "YYYY"
        '
        'CB_DEL_4
        '
        Me.CB_DEL_4.BackColor = System.Drawing.Color.White
        Me.CB_DEL_4.Location = New System.Drawing.Point(464, 191)
        Me.CB_DEL_4.Name = "CB_DEL_4"
        Me.CB_DEL_4.Size = New System.Drawing.Size(48, 24)
        Me.CB_DEL_4.TabIndex = 29
        Me.CB_DEL_4.Text = "削除"
        '
        'TB_M_4
        '
        Me.TB_M_4.Location = New System.Drawing.Point(145, 194)
        Me.TB_M_4.Name = "TB_M_4"
        Me.TB_M_4.Size = New System.Drawing.Size(22, 19)
        Me.TB_M_4.TabIndex = 25
        Me.TB_M_4.Text = "MM"
        '
        'TB_Y_4
        '
        Me.TB_Y_4.Location = New System.Drawing.Point(72, 194)
        Me.TB_Y_4.Name = "TB_Y_4"
        Me.TB_Y_4.Size = New System.Drawing.Size(51, 19)
        Me.TB_Y_4.TabIndex = 24
        Me.TB_Y_4.Text = "YYYY"
        '
        'CB_AVG_1
        '
        Me.CB_AVG_1.BackColor = System.Drawing.Color.White
        Me.CB_AVG_1.Location = New System.Drawing.Point(374, 107)
        Me.CB_AVG_1.Name = "CB_AVG_1"
        Me.CB_AVG_1.Size = New System.Drawing.Size(80, 24)
        Me.CB_AVG_1.TabIndex = 10
        Me.CB_AVG_1.Text = "全国平均"
        '
        'CB_AVG_2
        '
        Me.CB_AVG_2.BackColor = System.Drawing.Color.White
        Me.CB_AVG_2.Location = New System.Drawing.Point(374, 135)
        Me.CB_AVG_2.Name = "CB_AVG_2"
        Me.CB_AVG_2.Size = New System.Drawing.Size(80, 24)
        Me.CB_AVG_2.TabIndex = 16
        Me.CB_AVG_2.Text = "全国平均"
        '
        'CB_AVG_3
        '
        Me.CB_AVG_3.BackColor = System.Drawing.Color.White
        Me.CB_AVG_3.Location = New System.Drawing.Point(374, 163)
        Me.CB_AVG_3.Name = "CB_AVG_3"
        Me.CB_AVG_3.Size = New System.Drawing.Size(80, 24)
        Me.CB_AVG_3.TabIndex = 22
        Me.CB_AVG_3.Text = "全国平均"
        '
        'CB_AVG_4
        '
        Me.CB_AVG_4.BackColor = System.Drawing.Color.White
        Me.CB_AVG_4.Location = New System.Drawing.Point(374, 191)
        Me.CB_AVG_4.Name = "CB_AVG_4"
        Me.CB_AVG_4.Size = New System.Drawing.Size(80, 24)
        Me.CB_AVG_4.TabIndex = 28
        Me.CB_AVG_4.Text = "全国平均"
        '
        'CB_AVG_5
        '
        Me.CB_AVG_5.BackColor = System.Drawing.Color.White
        Me.CB_AVG_5.Location = New System.Drawing.Point(374, 219)
        Me.CB_AVG_5.Name = "CB_AVG_5"
        Me.CB_AVG_5.Size = New System.Drawing.Size(80, 24)
        Me.CB_AVG_5.TabIndex = 5
        Me.CB_AVG_5.Text = "全国平均"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(284, 108)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox1.TabIndex = 9
        '
        'TB_V_1
        '
        Me.TB_V_1.Location = New System.Drawing.Point(207, 108)
        Me.TB_V_1.Name = "TB_V_1"
        Me.TB_V_1.Size = New System.Drawing.Size(69, 19)
        Me.TB_V_1.TabIndex = 8
        Me.TB_V_1.Text = "0.0"
        Me.TB_V_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_V_2
        '
        Me.TB_V_2.Location = New System.Drawing.Point(207, 137)
        Me.TB_V_2.Name = "TB_V_2"
        Me.TB_V_2.Size = New System.Drawing.Size(69, 19)
        Me.TB_V_2.TabIndex = 14
        Me.TB_V_2.Text = "0.0"
        Me.TB_V_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(284, 137)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox2.TabIndex = 15
        '
        'TB_V_3
        '
        Me.TB_V_3.Location = New System.Drawing.Point(207, 166)
        Me.TB_V_3.Name = "TB_V_3"
        Me.TB_V_3.Size = New System.Drawing.Size(69, 19)
        Me.TB_V_3.TabIndex = 20
        Me.TB_V_3.Text = "0.0"
        Me.TB_V_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(284, 166)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox3.TabIndex = 21
        '
        'TB_V_4
        '
        Me.TB_V_4.Location = New System.Drawing.Point(207, 195)
        Me.TB_V_4.Name = "TB_V_4"
        Me.TB_V_4.Size = New System.Drawing.Size(69, 19)
        Me.TB_V_4.TabIndex = 26
        Me.TB_V_4.Text = "0.0"
        Me.TB_V_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(284, 195)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox4.TabIndex = 27
        '
        'TB_V_5
        '
        Me.TB_V_5.Location = New System.Drawing.Point(207, 224)
        Me.TB_V_5.Name = "TB_V_5"
        Me.TB_V_5.Size = New System.Drawing.Size(69, 19)
        Me.TB_V_5.TabIndex = 3
        Me.TB_V_5.Text = "0.0"
        Me.TB_V_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Location = New System.Drawing.Point(284, 224)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox5.TabIndex = 4
        '
        'GasCountDialog
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(552, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.TB_V_5)
        Me.Controls.Add(Me.TB_V_4)
        Me.Controls.Add(Me.TB_V_3)
        Me.Controls.Add(Me.TB_V_2)
        Me.Controls.Add(Me.TB_V_1)
        Me.Controls.Add(Me.TB_M_4)
        Me.Controls.Add(Me.TB_Y_4)
        Me.Controls.Add(Me.TB_M_3)
        Me.Controls.Add(Me.TB_Y_3)
        Me.Controls.Add(Me.TB_M_2)
        Me.Controls.Add(Me.TB_Y_2)
        Me.Controls.Add(Me.TB_M_1)
        Me.Controls.Add(Me.TB_Y_1)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CB_AVG_5)
        Me.Controls.Add(Me.CB_AVG_4)
        Me.Controls.Add(Me.CB_AVG_3)
        Me.Controls.Add(Me.CB_AVG_2)
        Me.Controls.Add(Me.CB_AVG_1)
        Me.Controls.Add(Me.CB_DEL_4)
        Me.Controls.Add(Me.CB_DEL_3)
        Me.Controls.Add(Me.CB_DEL_2)
        Me.Controls.Add(Me.CB_DEL_1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GasCountDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "都市ガス"
        Me.ResumeLayout(False)

    End Sub
End Class
