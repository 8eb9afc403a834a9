''' <summary>
''' 年度印刷の年度選択。呼び出し側が startYM（最古データ）と lastYM（最新データ）を設定し、
''' OK で閉じた後に resultYear を読む。年度は 4 月から翌年 3 月まで。
''' </summary>
Public Class prnDlg

    Public Property startYM As Date
    Public Property lastYM As Date
    ''' <summary>
    ''' 選ばれた年度の開始年。選ばれていなければ ""。
    ''' </summary>
    Public Property resultYear As String = ""

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' 1～3 月は前の年の年度に入るので、最古と最新のデータを含む年度をすべて並べる。
    ''' </summary>
    Private Sub prnDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim y As Integer

        ComboBox1.Items.Clear()
        ' AddMonths(-3) moves January–March back into the previous year. A February date becomes
        ' November of the year before, so it counts in that fiscal year, while an April date stays
        ' in its own year.
        For y = startYM.AddMonths(-3).Year To lastYM.AddMonths(-3).Year
            ComboBox1.Items.Add(y.ToString)
        Next
        ' If startYM falls in a later fiscal year than lastYM, the list stays empty and no
        ' selection is made. Otherwise the newest year is preselected.
        If ComboBox1.Items.Count > 0 Then
            ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When the list is empty, ComboBox1.Text is "", so resultYear keeps meaning "not chosen".
        resultYear = ComboBox1.Text
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
