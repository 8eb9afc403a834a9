Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Check1_4.Size = New System.Drawing.Size(93, 16)
        Me.Check1_4.TabIndex = 8
        Me.Check1_4.Text = "CheckBox1"
        Me.Check1_3.BackColor = System.Drawing.Color.FromArgb(CType(198, Byte), CType(222, Byte), CType(206, Byte))
        Me.Check1_3.Location = New System.Drawing.Point(23, 167)
        Me.Check1_3.Name = "Check1_3"
        Me.Check1_3.Size = New System.Drawing.Size(93, 16)
        Me.Check1_3.TabIndex = 7
        Me.Check1_3.Text = "CheckBox1"
        Me.Check1_2.BackColor = System.Drawing.Color.FromArgb(CType(198, Byte), CType(222, Byte), CType(206, Byte))
        Me.Check1_2.Location = New System.Drawing.Point(23, 148)
        Me.Check1_2.Name = "Check1_2"
        Me.Check1_2.Size = New System.Drawing.Size(93, 16)
        Me.Check1_2.TabIndex = 6
        Me.Check1_2.Text = "CheckBox1"
        Me.Check1_1.BackColor = System.Drawing.Color.FromArgb(CType(198, Byte), CType(222, Byte), CType(206, Byte))
        Me.Check1_1.Location = New System.Drawing.Point(23, 127)
        Me.Check1_1.Name = "Check1_1"
        Me.Check1_1.Size = New System.Drawing.Size(93, 16)
        Me.Check1_1.TabIndex = 5
        Me.Check1_1.Text = "CheckBox1"
        Me.Check1_0.BackColor = System.Drawing.Color.FromArgb(CType(198, Byte), CType(222, Byte), CType(206, Byte))
        Me.Check1_0.Location = New System.Drawing.Point(21, 83)
        Me.Check1_0.Name = "Check1_0"
        Me.Check1_0.Size = New System.Drawing.Size(93, 16)
        Me.Check1_0.TabIndex = 4
        Me.Check1_0.Text = "CheckBox1"
        Me.Frame3.Controls.Add(Me.Option1_2)
        Me.Frame3.Controls.Add(Me.Option1_1)
        Me.Frame3.Controls.Add(Me.Option1_0)
        Me.Frame3.Location = New System.Drawing.Point(326, 10)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(420, 32)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "集計方法"
        Me.Option1_2.Location = New System.Drawing.Point(280, 11)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(120, 17)
        Me.Option1_2.TabIndex = 2
        Me.Option1_2.Text = "数量(Kwh,m3,L,Kg)"
        Me.Option1_1.Location = New System.Drawing.Point(150, 11)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(110, 17)
        Me.Option1_1.TabIndex = 1
        Me.Option1_1.Text = "金額(万円)"
        Me.Option1_0.Location = New System.Drawing.Point(10, 11)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(110, 17)
        Me.Option1_0.TabIndex = 0
        Me.Option1_0.Text = "CO2排出量(Kg)"
        Me.Command8.Image = CType(resources.GetObject("Command8.Image"), System.Drawing.Image)
        Me.Command8.Location = New System.Drawing.Point(218, 17)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(83, 20)
        Me.Command8.TabIndex = 2
        Me.PanelBase.AutoScroll = True
        Me.PanelBase.BackColor = System.Drawing.Color.White
        Me.PanelBase.Controls.Add(Me.BASE5)
        Me.PanelBase.Controls.Add(Me.BASE4)
        Me.PanelBase.Controls.Add(Me.BASE3)
        Me.PanelBase.Controls.Add(Me.BASE2)
        Me.PanelBase.Controls.Add(Me.BASE1)
        Me.PanelBase.Controls.Add(Me.BASE0)
        Me.PanelBase.Location = New System.Drawing.Point(0, 85)
        Me.PanelBase.Name = "PanelBase"
        Me.PanelBase.Size = New System.Drawing.Size(818, 500)
        Me.PanelBase.TabIndex = 26
        Me.PanelHead.BackgroundImage = CType(resources.GetObject("PanelHead.BackgroundImage"), System.Drawing.Image)
        Me.PanelHead.Controls.Add(Me.ScrPrtBtn)
        Me.PanelHead.Controls.Add(Me.FileBtn)
        Me.PanelHead.Controls.Add(Me.InfoBtn)
        Me.PanelHead.Controls.Add(Me.CVSBtn)
        Me.PanelHead.Controls.Add(Me.PrintBtn)
        Me.PanelHead.Controls.Add(Me.TopBtn2)
        Me.PanelHead.Controls.Add(Me.TopBtn3)
        Me.PanelHead.Controls.Add(Me.TopBtn4)
        Me.PanelHead.Controls.Add(Me.TopBtn0)
        Me.PanelHead.Controls.Add(Me.TopBtn1)
        Me.PanelHead.Controls.Add(Me.Label_Jigyosyo)
        Me.PanelHead.Controls.Add(Me.Label_Kigyo)
        Me.PanelHead.Location = New System.Drawing.Point(0, 0)
        Me.PanelHead.Name = "PanelHead"
        Me.PanelHead.Size = New System.Drawing.Size(800, 85)
        Me.PanelHead.TabIndex = 27
        Me.ScrPrtBtn.BackgroundImage = CType(resources.GetObject("ScrPrtBtn.BackgroundImage"), System.Drawing.Image)
        Me.ScrPrtBtn.Location = New System.Drawing.Point(465, 28)
        Me.ScrPrtBtn.Name = "ScrPrtBtn"
        Me.ScrPrtBtn.Size = New System.Drawing.Size(83, 20)
        Me.ScrPrtBtn.TabIndex = 19
        Me.FileBtn.Image = CType(resources.GetObject("FileBtn.Image"), System.Drawing.Image)
        Me.FileBtn.Location = New System.Drawing.Point(465, 5)
        Me.FileBtn.Name = "FileBtn"
        Me.FileBtn.Size = New System.Drawing.Size(83, 20)
        Me.FileBtn.TabIndex = 18
        Me.FileBtn.TabStop = False
        Me.InfoBtn.Image = CType(resources.GetObject("InfoBtn.Image"), System.Drawing.Image)
        Me.InfoBtn.Location = New System.Drawing.Point(378, 5)
        Me.InfoBtn.Name = "InfoBtn"
        Me.InfoBtn.Size = New System.Drawing.Size(83, 20)
        Me.InfoBtn.TabIndex = 17
        Me.InfoBtn.TabStop = False
        Me.CVSBtn.Image = CType(resources.GetObject("CVSBtn.Image"), System.Drawing.Image)
        Me.CVSBtn.Location = New System.Drawing.Point(291, 5)
        Me.CVSBtn.Name = "CVSBtn"
        Me.CVSBtn.Size = New System.Drawing.Size(83, 20)
        Me.CVSBtn.TabIndex = 16
        Me.CVSBtn.TabStop = False
        Me.Label_Jigyosyo.BackColor = System.Drawing.Color.Transparent
        Me.Label_Jigyosyo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Jigyosyo.Location = New System.Drawing.Point(492, 24)
        Me.Label_Jigyosyo.Name = "Label_Jigyosyo"
        Me.Label_Jigyosyo.Size = New System.Drawing.Size(233, 16)
        Me.Label_Jigyosyo.TabIndex = 15
        Me.Label_Jigyosyo.Text = "東京本社"
        Me.Label_Jigyosyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight


        Me.Label_Kigyo.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kigyo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Kigyo.Location = New System.Drawing.Point(492, 3)
        Me.Label_Kigyo.Name = "Label_Kigyo"
        Me.Label_Kigyo.Size = New System.Drawing.Size(233, 23)
        Me.Label_Kigyo.TabIndex = 14
        Me.Label_Kigyo.Text = "株式会社サンプル商事"
        Me.Label_Kigyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        Me.OpenFileDialog1.Filter = "データファイル|*.txt|すべてのファイル|*.*"
        Me.OpenFileDialog1.Title = "企業・事業所データファイルを選択してください。"
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "CSVファイル|*.csv|すべてのファイル|*.*"
        Me.SaveFileDialog1.Title = "保存するファイル名を指定してください。"
        Me.Timer1.Interval = 1
        Me.Timer2.Interval = 1
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(818, 586)
        Me.Controls.Add(Me.PanelHead)
        Me.Controls.Add(Me.PanelBase)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "環境大福帳"
        Me.BASE1.ResumeLayout(False)
        Me.BASE2.ResumeLayout(False)
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BASE3.ResumeLayout(False)
        CType(Me.MSFlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BASE4.ResumeLayout(False)
        Me.BASE5.ResumeLayout(False)
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.PanelBase.ResumeLayout(False)
        Me.PanelHead.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
