Imports System.Data

''' <summary>データ入力 IN / OUT（JOBS 13-15）</summary>
Public Class DataEntryTests

    <Fact>
    Public Sub In_grid_add_select_update_delete_and_bad_amount_refused()
        Dim f = Ui.Open()
        Ui.Page(f, 2)
        Dim t = QuickEntryTests.Table(f, "dataTableIn")
        Ui.Invoke(f, "ToggleBtnIn_Click", 3)    ' 灯油
        f.DTPicker1.Value = New Date(2026, 4, 10)
        f.Text2_20.Text = "8"
        f.Text1_20.Text = "1000"
        f.Command1.PerformClick()
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("灯油", f.MSFlexGrid1(0, 2))
        Assert.Equal("Ｌ", f.MSFlexGrid1(0, 4))
        Assert.Equal(125.0, CDbl(f.MSFlexGrid1(0, 5)))
        f.DTPicker1.Value = New Date(2026, 5, 10)
        Ui.Invoke(f, "ToggleBtnIn_Click", 0)    ' 電気
        f.Text2_20.Text = "100"
        f.Text1_20.Text = "2500"
        f.Command1.PerformClick()
        ' 行を選ぶと値が入力欄に入る
        f.MSFlexGrid1.CurrentCell = New DataGridCell(0, 1)
        Assert.Equal("8", f.Text2_20.Text)
        Assert.Equal("1000", f.Text1_20.Text)
        Assert.Equal("油", f.Label_IN.Text)
        ' 更新
        f.Text2_20.Text = "10"
        f.Command3.PerformClick()
        Assert.Equal(10.0, CDbl(f.MSFlexGrid1(0, 3)))
        Assert.Equal(100.0, CDbl(f.MSFlexGrid1(0, 5)))
        ' 金額の誤り
        f.Text1_20.Text = "abc"
        Ui.AnswerMessage()
        f.Command1.PerformClick()
        Assert.Equal("金額の入力を確認してください", Ui.Messages(0))
        Assert.Equal(2, t.Rows.Count)
        ' 削除は確認の後
        Ui.AnswerMessage(DialogResult.No)
        f.Command4.PerformClick()
        Assert.Equal(2, t.Rows.Count)
        Ui.AnswerMessage(DialogResult.Yes)
        f.Command4.PerformClick()
        Ui.AllAnswered()
        Assert.Equal(1, t.Rows.Count)
        ' 一番下の行、続いて残りの行を消しても、表をクリックでき、タブを替えて戻れ、また追加できる
        f.Text1_20.Text = "2500"
        f.Command1.PerformClick()
        For Each remaining In {1, 0}
            Ui.AnswerMessage(DialogResult.Yes)
            f.Command4.Select()
            f.Command4.PerformClick()
            Ui.AllAnswered()
            Assert.Equal(remaining, t.Rows.Count)
            f.MSFlexGrid1.Select()   ' クリックと同じくフォーカスを移す
            Ui.Invoke(f, "TabOut_Click", f, EventArgs.Empty)
            Ui.Invoke(f, "TabIn_Click", f, EventArgs.Empty)
        Next
        f.Command1.PerformClick()
        f.MSFlexGrid1.CurrentCell = New DataGridCell(0, 1)
        Assert.Equal("2500", f.Text1_20.Text)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Out_grid_add_update_delete()
        Dim f = Ui.Open()
        Ui.Page(f, 2)
        Ui.Invoke(f, "TabOut_Click", f, EventArgs.Empty)
        Assert.True(f.BASE3.Visible)
        Dim t = QuickEntryTests.Table(f, "dataTableOut")
        Ui.Invoke(f, "ToggleBtnOut_Click", 1)   ' 可燃ごみ
        f.DTPicker2.Value = New Date(2026, 4, 3)
        f.Text2_21.Text = "12.5"
        f.Command5.PerformClick()
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("可燃ごみ", f.MSFlexGrid2(0, 2))
        f.Text2_21.Text = "0"
        Ui.AnswerMessage()
        f.Command5.PerformClick()
        Assert.Equal("数量の入力を確認してください", Ui.Messages(0))
        f.Text2_21.Text = "20"
        f.Command6.PerformClick()
        Assert.Equal(20.0, CDbl(f.MSFlexGrid2(0, 3)))
        ' 一番下の行、続いて残りの行を消しても、表をクリックでき、また追加できる
        f.Command5.PerformClick()
        For Each remaining In {1, 0}
            Ui.AnswerMessage(DialogResult.Yes)
            f.Command7.Select()
            f.Command7.PerformClick()
            Ui.AllAnswered()
            Assert.Equal(remaining, t.Rows.Count)
            f.MSFlexGrid2.Select()
        Next
        f.Command5.PerformClick()
        f.MSFlexGrid2.CurrentCell = New DataGridCell(0, 1)
        Assert.Equal(1, t.Rows.Count)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Date_dropdowns_draw_the_days()
        Dim f = Ui.Open()
        Ui.Page(f, 2)
        ' ドロップダウンのカレンダーは日付欄のフォントで描かれる（Mono は行が欄に収まらない日を描かない）
        For Each p In {f.DTPicker1, f.DTPicker2}
            Using cal As New MonthCalendar With {.Font = p.CalendarFont}, b As New Bitmap(cal.Width, cal.Height)
                cal.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                Dim ink = 0
                For y = b.Height * 2 \ 5 To b.Height * 3 \ 4   ' 日の並ぶ段
                    For x = 0 To b.Width - 1
                        If b.GetPixel(x, y).GetBrightness() < 0.3 Then ink += 1
                    Next
                Next
                Assert.True(ink > 0, p.Name)
            End Using
        Next
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Period_summary_totals_the_chosen_range()
        Dim f = QuickEntryTests.OpenMonth("2026", "4")
        f.Text1_11.Text = "4"
        f.Text2_0.Text = "1000"
        f.Text1_2.Text = "20000"
        QuickEntryTests.Register(f)
        f.Text1_1.Text = "5"
        f.Button_search.PerformClick()
        f.Text2_0.Text = "500"
        f.Text1_2.Text = "10000"
        QuickEntryTests.Register(f)
        Ui.Page(f, 2)
        ' 5 月だけ: 500 kWh × 0.378 = 189.0 kg, 10,000 円, 4 人で 2,500 円
        f.ComboIn0.SelectedIndex = 1
        f.ComboIn1.SelectedIndex = 1
        f.BtnReCalcIn.PerformClick()
        Assert.Equal("\ 10,000", f.InputLabel0.Text)
        Assert.Equal("189.0 Kg", f.InputLabel3.Text)
        Assert.Equal("\ 2,500", f.InputLabel1.Text)
        ' 逆向きの範囲は入れ替えて 2 か月分
        f.ComboIn0.SelectedIndex = 1
        f.ComboIn1.SelectedIndex = 0
        f.BtnReCalcIn.PerformClick()
        Assert.Equal("\ 30,000", f.InputLabel0.Text)
        Assert.Equal("567.0 Kg", f.InputLabel3.Text)
        ' 最新の行が月の途中の日付でも、選んだ To（4 月）は作り直し（IN タブ）の後も残る
        f.DTPicker1.Value = New Date(2026, 5, 20)
        f.Text2_20.Text = "1000"
        f.Text1_20.Text = "30000"
        f.Command1.PerformClick()
        f.ComboIn0.SelectedIndex = 0
        f.ComboIn1.SelectedIndex = 0
        f.BtnReCalcIn.PerformClick()
        Ui.Invoke(f, "TabIn_Click", f, EventArgs.Empty)
        Assert.Equal(0, f.ComboIn1.SelectedIndex)
        Assert.Equal("\ 20,000", f.InputLabel0.Text)
        ' 行を全て消すと期間も無くなり、世帯分は 0 に戻る
        f.ComboIn1.SelectedIndex = 1
        f.BtnReCalcIn.PerformClick()
        Assert.Equal("1.1 世帯分", f.LabelIn_8.Text)
        For i = 1 To 3
            Ui.AnswerMessage(DialogResult.Yes)
            f.Command4.Select()
            f.Command4.PerformClick()
        Next
        Ui.AllAnswered()
        Assert.Equal("0 世帯分", f.LabelIn_8.Text)
        Ui.Close(f)
    End Sub

End Class
