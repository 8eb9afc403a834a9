''' <summary>
''' 都市ガスの熱量を 1 つ入力する。GasNetsu 0 は全国平均 41.1 MJ/m3、1 は独自の値。
''' GasTani 0 は Kcal/m3、それ以外は MJ/m3。値の扱いとチェックは GasCountDialog の基準行と同じ。
''' </summary>
Public Class GasInputDialog

    ''' <summary>
    ''' The caller sets these three properties before ShowDialog so that Load can restore the
    ''' previous choice. Button1 writes them back only on the OK path, so after Cancel they still
    ''' hold the caller's values.
    ''' </summary>
    Public Property GasNetsu As Integer
    Public Property GasTani As Integer
    Public Property GasValue As Single

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The order of these items matters: index 0 must be Kcal/m3 and index 1 MJ/m3, because
        ' Button1 stores SelectedIndex directly as GasTani.
        ComboBox1.Items.Add("Kcal/m3")
        ComboBox1.Items.Add("MJ/m3")
    End Sub

    Private Sub GasInputDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 全国平均はチェックボックスの CheckedChanged が 41.1 と MJ/m3 を表示する。
        If GasNetsu = 0 Then
            CB_AVG.Checked = True
        Else
            ' Unchecking runs CB_AVG_CheckedChanged when the state actually changes, and that
            ' handler clears TB_V and selects Kcal. The unit and value are therefore set after
            ' this line so they override those defaults.
            CB_AVG.Checked = False
            If GasTani = 0 Then
                ComboBox1.SelectedIndex = 0
            Else
                ComboBox1.SelectedIndex = 1
            End If
            TB_V.Text = GasValue
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CB_AVG.Checked Then
            ' The average is stored as 0/0/0.0, not as the 41.1 shown in the box, so readers must
            ' treat GasNetsu 0 as the average themselves.
            GasNetsu = 0
            GasTani = 0
            GasValue = 0.0
        Else
            ' The length limit counts every character, so "9999.9" (6) passes and "10000.5" (7) is
            ' refused. Exit Sub leaves the dialog open for correction.
            If Not Form1.chk_single(TB_V.Text) OrElse TB_V.Text.Length > 6 Then
                MsgBox("数値の入力を確認してください。")
                Exit Sub
            End If
            GasNetsu = 1
            GasTani = ComboBox1.SelectedIndex
            GasValue = TB_V.Text
        End If
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CB_AVG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG.CheckedChanged
        If CB_AVG.Checked Then
            TB_V.Text = "41.1"
            ComboBox1.SelectedIndex = 1
            TB_V.ReadOnly = True
            ComboBox1.Enabled = False
        Else
            TB_V.Text = ""
            ComboBox1.SelectedIndex = 0
            TB_V.ReadOnly = False
            ComboBox1.Enabled = True
        End If
    End Sub

    Private Sub TB_V_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_V.KeyPress
        ' Only digits, Backspace and '.' get through typing. Pasted text or a second dot can still
        ' reach the box, which is why Button1 checks the text again.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) And e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

End Class
