''' <summary>都市ガスの熱量（JOBS 11）</summary>
Public Class GasTests

    Private Shared Function CityGasCo2(ByVal f As Form1, ByVal y As String, ByVal m As String) As Double
        Return CDbl(Ui.Invoke(f, "hinmei_co2", Form1.Get_IN(1), 10.0, y, m))
    End Function

    <Fact>
    Public Sub Own_heat_value_then_a_new_one_kept_as_history_changes_city_gas_co2_by_month()
        Dim f = QuickEntryTests.OpenMonth("2026", "6")
        Assert.Equal(0.0513 * 41.1 * 10, CityGasCo2(f, "2026", "6"), 6)
        ' 独自の値 10750 Kcal/m3
        Ui.Answer(Of GasInputDialog)(Sub(d)
                                         d.CB_AVG.Checked = False
                                         d.TB_V.Text = "10750"
                                         d.ComboBox1.SelectedIndex = 0
                                         d.Button1.PerformClick()
                                     End Sub)
        f.Button_GAS.PerformClick()
        Ui.AllAnswered()
        Assert.Equal(0.0513 * 10750 * 0.004186 * 10, CityGasCo2(f, "2026", "6"), 4)
        f.Text2_1.Text = "10"
        Assert.Equal("23.1", f.Label_total.Text)
        ' もう一度変え、今までの値を 5 月までの履歴として残す
        Dim question As String = Nothing
        Ui.Answer(Of GasInputDialog)(Sub(d)
                                         Assert.Equal("10750", d.TB_V.Text)
                                         d.TB_V.Text = "46"
                                         d.ComboBox1.SelectedIndex = 1
                                         d.Button1.PerformClick()
                                     End Sub)
        Ui.Answer(Of HeatValueDialog)(Sub(d)
                                          question = d.Label1.Text
                                          d.Button2.PerformClick()
                                      End Sub)
        Ui.Answer(Of GasCountDialog)(Sub(d) d.Button1.PerformClick())
        f.Button_GAS.PerformClick()
        Ui.AllAnswered()
        Assert.Contains("46MJ/m3", question)
        Assert.Equal(2, CInt(Ui.Field(f, "gGasCount")))
        Assert.Equal(0.0513 * 46 * 10, CityGasCo2(f, "2026", "6"), 4)
        Assert.Equal(0.0513 * 10750 * 0.004186 * 10, CityGasCo2(f, "2026", "5"), 4)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub History_list_refuses_zero_as_the_base_value_like_the_dated_rows()
        Dim f = QuickEntryTests.OpenMonth("2026", "6")
        ' 履歴が 1 行ある（3 月まで全国平均）
        Dim datas = f.gGasDatas
        datas(1).year = "2026" : datas(1).month = "3" : datas(1).netsu = 0
        f.GetType().GetField("gGasCount", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 2)
        Ui.Answer(Of GasCountDialog)(Sub(d)
                                         d.CB_AVG_5.Checked = False
                                         d.TB_V_5.Text = "0"
                                         d.Button1.PerformClick()
                                     End Sub)
        Ui.AnswerMessage()
        ' 画面は開いたまま（直せる）。取消で閉じる
        Ui.Answer(Of GasCountDialog)(Sub(d) d.Button2.PerformClick())
        f.Button_GAS.PerformClick()
        Ui.AllAnswered()
        Assert.Equal("年・月・数値の入力を確認してください。", Ui.Messages(0))
        ' 基準の値は全国平均のまま（0 は保存されない）
        Assert.Equal(0, f.gGasDatas(0).netsu)
        Assert.Equal(0.0513 * 41.1 * 10, CityGasCo2(f, "2026", "6"), 6)
        ' 削除の印を付けた履歴の行は OK で消える
        Ui.Answer(Of GasCountDialog)(Sub(d)
                                         d.CB_DEL_1.Checked = True
                                         d.Button1.PerformClick()
                                     End Sub)
        f.Button_GAS.PerformClick()
        Ui.AllAnswered()
        Assert.Equal(1, CInt(Ui.Field(f, "gGasCount")))
        Ui.Close(f)
    End Sub

End Class
