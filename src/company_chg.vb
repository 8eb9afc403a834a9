''' <summary>
''' A dialog whose three buttons each close it with a different DialogResult: Button1 gives OK,
''' Button2 Cancel and Button3 Ignore, which a caller that shows it with ShowDialog receives as the
''' result.
''' </summary>
Public Class company_chg

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化が InitializeComponent() 呼び出しの後に追加されます。

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DialogResult = DialogResult.Ignore
        Me.Close()

    End Sub

    Private Sub company_chg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' The icon is drawn at the picture box's top-left corner on every repaint, so it reappears
        ' whenever the control is redrawn.
        Dim pic As System.Drawing.Icon = System.Drawing.SystemIcons.Information
        e.Graphics.DrawIcon(pic, 0, 0)
    End Sub


End Class
