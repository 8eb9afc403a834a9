Partial Class dialog1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox_housin As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_mokuhyo As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Kigyo As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Jigyosyo As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dialog1))
        Me.TextBox_housin = New System.Windows.Forms.TextBox
        Me.TextBox_mokuhyo = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox_Kigyo = New System.Windows.Forms.TextBox
        Me.TextBox_Jigyosyo = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TextBox_housin
        '
        Me.TextBox_housin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_housin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_housin.Location = New System.Drawing.Point(78, 186)
        Me.TextBox_housin.Multiline = True
        Me.TextBox_housin.Name = "TextBox_housin"
        Me.TextBox_housin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_housin.Size = New System.Drawing.Size(398, 102)
        Me.TextBox_housin.TabIndex = 2
        Me.TextBox_housin.Text = "CO2排出削減"
        '
        'TextBox_mokuhyo
        '
        Me.TextBox_mokuhyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_mokuhyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_mokuhyo.Location = New System.Drawing.Point(79, 337)
        Me.TextBox_mokuhyo.Name = "TextBox_mokuhyo"
        Me.TextBox_mokuhyo.Size = New System.Drawing.Size(69, 19)
        Me.TextBox_mokuhyo.TabIndex = 3
        Me.TextBox_mokuhyo.Text = "10"
        Me.TextBox_mokuhyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(404, 484)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 20)
        Me.Button1.TabIndex = 4
        '
        'TextBox_Kigyo
        '
        Me.TextBox_Kigyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Kigyo.Location = New System.Drawing.Point(245, 91)
        Me.TextBox_Kigyo.Name = "TextBox_Kigyo"
        Me.TextBox_Kigyo.Size = New System.Drawing.Size(193, 19)
        Me.TextBox_Kigyo.TabIndex = 0
        Me.TextBox_Kigyo.Text = "TextBox1"
        '
        'TextBox_Jigyosyo
        '
        Me.TextBox_Jigyosyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Jigyosyo.Location = New System.Drawing.Point(245, 118)
        Me.TextBox_Jigyosyo.Name = "TextBox_Jigyosyo"
        Me.TextBox_Jigyosyo.Size = New System.Drawing.Size(193, 19)
        Me.TextBox_Jigyosyo.TabIndex = 1
        Me.TextBox_Jigyosyo.Text = "TextBox2"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(404, 484)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 20)
        Me.Button2.TabIndex = 5
        '
        'dialog1
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(526, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox_Jigyosyo)
        Me.Controls.Add(Me.TextBox_Kigyo)
        Me.Controls.Add(Me.TextBox_mokuhyo)
        Me.Controls.Add(Me.TextBox_housin)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "環境大福帳へようこそ"
        Me.ResumeLayout(False)

    End Sub

End Class
