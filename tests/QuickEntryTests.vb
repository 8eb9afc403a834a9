Imports System.Data

''' <summary>簡単入力（JOBS 6-12）</summary>
Public Class QuickEntryTests

    ''' <summary>簡単入力のページを開き、年月を検索する。</summary>
    Friend Shared Function OpenMonth(ByVal y As String, ByVal m As String, Optional ByVal fresh As Boolean = True) As Form1
        Dim f = Ui.Open(fresh)
        Ui.Page(f, 1)
        f.Text1_0.Text = y
        f.Text1_1.Text = m
        f.Button_search.PerformClick()
        Return f
    End Function

    ''' <summary>登録ボタンを押し、確認に「はい」で答える。</summary>
    Friend Shared Sub Register(ByVal f As Form1)
        Ui.AnswerMessage(DialogResult.Yes)
        f.Command_kantan_ok.PerformClick()
        Ui.AllAnswered()
    End Sub

    Friend Shared Function Table(ByVal f As Form1, ByVal name As String) As DataTable
        Return CType(Ui.Field(f, name), DataTable)
    End Function

    ''' <summary>ラベルを画像に描き、文字の色の点があるかを返す。</summary>
    Friend Shared Function ShowsText(ByVal l As Label) As Boolean
        Using b As New Bitmap(l.Width, l.Height)
            l.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            For y = 0 To b.Height - 1
                For x = 0 To b.Width - 1
                    Dim c = b.GetPixel(x, y)
                    If Math.Abs(CInt(c.R) - l.ForeColor.R) + Math.Abs(CInt(c.G) - l.ForeColor.G) + Math.Abs(CInt(c.B) - l.ForeColor.B) < 60 Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    <Fact>
    Public Sub Typing_amounts_updates_co2_totals_and_per_person()
        Dim f = OpenMonth("2026", "4")
        f.Text1_11.Text = "2"
        f.Text2_17.Text = "10"
        f.Text2_0.Text = "1000"
        f.Text1_2.Text = "20000"
        ' 電気 1000 kWh × 0.378
        Assert.Equal("378.0", f.Label_total.Text)
        Assert.Equal("378.0 Kg", f.Label_total_co2.Text)
        Assert.Equal("\ 20,000", f.Label_total_yen.Text)
        Assert.Equal("189.0 Kg", f.Label_1_man_kg.Text)
        Assert.Equal("\ 2,000", f.Label_1_tsubo_yen.Text)
        ' 目標 10% の削減額
        Assert.Equal("10", f.Label_Sakugen_per.Text)
        Assert.Equal("\ 2,000 の削減", f.Label_sakugen_yen.Text)
        ' 数字と事業所名は画面に描かれる（Mono の Label は行の高さに足りないと何も描かない）
        For Each l In {f.Label_total_yen, f.Label_total_co2, f.Label_1_man_kg, f.Label_Jigyosyo}
            Assert.True(ShowsText(l), l.Name)
        Next
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Pie_draws_slices_in_sorted_order_with_item_colours()
        Dim f = OpenMonth("2026", "4")
        f.Text2_0.Text = "1000"   ' 電気 378 kg
        f.Text1_2.Text = "20000"
        f.Text2_2.Text = "10"     ' ＬＰガス 62.1 kg
        f.Text1_4.Text = "5000"
        Dim bmp = CType(f.Picture1.Image, Bitmap)
        Dim r As Integer = (f.Picture1.Height - 30) \ 2
        Dim at = Function(deg As Double) bmp.GetPixel(CInt(15 + r + r * 0.8 * Math.Cos(deg * Math.PI / 180)), CInt(15 + r + r * 0.8 * Math.Sin(deg * Math.PI / 180))).ToArgb()
        ' 小さい順に上（-90 度）から描く: ＬＰガスが -90～-39 度、電気が残り
        Assert.Equal(Form1.getColor(2).ToArgb(), at(-65))
        Assert.Equal(Form1.getColor(0).ToArgb(), at(90))
        ' 品目の割合（Combo3）
        f.Combo3.SelectedIndex = 0
        Ui.Invoke(f, "label_per_draw")
        Assert.Equal("378.0", f.Label_kobetsu.Text)
        Assert.Equal("86", f.Label_per.Text)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Register_adds_rows_and_registering_again_replaces_them()
        Dim f = OpenMonth("2026", "4")
        f.Text2_0.Text = "1000"
        f.Text1_2.Text = "20000"
        f.Text2_8.Text = "10"     ' 帳票・その他 10 kg, 3000 円
        f.Text1_10.Text = "3000"
        f.Text2_9.Text = "5"      ' 不燃ごみ 5 kg
        Register(f)
        Dim tin = Table(f, "dataTableIn")
        Assert.Equal(2, tin.Rows.Count)
        Assert.Equal(1, Table(f, "dataTableOut").Rows.Count)
        Assert.True(f.Text2_8.ReadOnly)

        ' 入力済みの欄を「ここで修正」で開き、登録し直すと行は置き換わる
        Ui.Answer(Of kantan_ask)(Sub(d) d.Button1.PerformClick())
        Ui.Invoke(f, "kantan_text_IN_Click", f.Text2_8, EventArgs.Empty)
        Assert.False(f.Text2_8.ReadOnly)
        f.Text2_8.Text = "12"
        f.Text1_10.Text = "3600"
        Register(f)
        Assert.Equal(2, tin.Rows.Count)
        Assert.Equal(12.0, CDbl(Ui.Invoke(f, "kobetu_syukei", 2026, 4, Form1.Get_IN(8), 0)))
        Assert.Equal(3600.0, CDbl(Ui.Invoke(f, "kobetu_syukei", 2026, 4, Form1.Get_IN(8), 1)))
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Month_search_fills_and_locks_boxes_and_refuses_a_bad_month()
        Dim f = OpenMonth("2026", "4")
        f.Text2_0.Text = "1000"
        f.Text1_2.Text = "20000"
        Register(f)
        f.Text1_1.Text = "5"
        f.Button_search.PerformClick()
        Assert.Equal("", f.Text2_0.Text)
        Assert.False(f.Text2_0.ReadOnly)
        f.Text1_1.Text = "4"
        f.Button_search.PerformClick()
        Assert.Equal("1000", f.Text2_0.Text)
        Assert.Equal("20000", f.Text1_2.Text)
        Assert.True(f.Text1_2.ReadOnly)
        f.Text1_1.Text = "13"
        Ui.AnswerMessage()
        f.Button_search.PerformClick()
        Assert.StartsWith("月の入力を確認してください。", Ui.Messages(Ui.Messages.Count - 1))
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Locked_box_answers_cancel_keeps_lock_and_no_goes_to_the_grid_row()
        Dim f = OpenMonth("2026", "4")
        f.Text2_0.Text = "500"
        f.Text1_2.Text = "9000"
        f.Text2_9.Text = "5"
        Register(f)
        Ui.Answer(Of kantan_ask)(Sub(d) d.Button3.PerformClick())
        Ui.Invoke(f, "kantan_text_IN_Click", f.Text1_2, EventArgs.Empty)
        Assert.True(f.Text1_2.ReadOnly)
        Ui.Answer(Of kantan_ask)(Sub(d) d.Button2.PerformClick())
        Ui.Invoke(f, "kantan_text_OUT_Click", f.Text2_9, EventArgs.Empty)
        Ui.AllAnswered()
        Assert.Equal(2, CInt(Ui.Field(f, "LastTabPage")))
        Assert.True(f.BASE3.Visible)
        Assert.Equal(Form1.Get_OUT(0), CStr(f.MSFlexGrid2(f.MSFlexGrid2.CurrentCell.RowNumber, 2)))
        ' 同じ月に 2 件ある欄は「データ入力」画面への移動を尋ねる
        Ui.Invoke(f, "TabIn_Click", f, EventArgs.Empty)
        Ui.Invoke(f, "ToggleBtnIn_Click", 0)
        f.DTPicker1.Value = New Date(2026, 4, 20)
        f.Text2_20.Text = "100"
        f.Text1_20.Text = "2000"
        f.Command1.PerformClick()
        Assert.Equal(2, Table(f, "dataTableIn").Rows.Count)
        Ui.Page(f, 1)
        Ui.AnswerMessage(DialogResult.Cancel)
        Ui.Invoke(f, "kantan_text_IN_Click", f.Text2_0, EventArgs.Empty)
        Ui.AllAnswered()
        Assert.StartsWith("同年同月で複数件数入力されている項目です。", Ui.Messages(Ui.Messages.Count - 1))
        Assert.True(f.Text2_0.ReadOnly)
        Ui.Close(f)
    End Sub

End Class
