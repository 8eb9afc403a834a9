Imports System.Drawing.Printing

''' <summary>集計、グラフ、印刷（JOBS 12, 16-20）</summary>
Public Class TotalsGraphTests

    ''' <summary>4～6 月の電気（1000, 500, 300 kWh）とＬＰガス（6 月 10 m3）を簡単入力で登録する。</summary>
    Friend Shared Function ThreeMonths() As Form1
        ' Each pass types the month into Text1_1 and runs the search, so the entry fields belong
        ' to that month before they are filled and registered. Because months are registered in
        ' the order 4, 5, 6, June ends up as the newest month.
        Dim f = QuickEntryTests.OpenMonth("2026", "4")
        Dim kwh() As String = {"1000", "500", "300"}
        For i = 0 To 2
            f.Text1_1.Text = CStr(4 + i)
            f.Button_search.PerformClick()
            f.Text2_0.Text = kwh(i)
            ' The cost is always 20 yen per kWh, so April gets 1000 × 20 = 20000 yen, which the
            ' graph test later divides by 10000.
            f.Text1_2.Text = CStr(CInt(kwh(i)) * 20)
            ' Only June gets LP gas, so April and May keep zero gas amounts.
            If i = 2 Then
                f.Text2_2.Text = "10"
                f.Text1_4.Text = "5000"
            End If
            QuickEntryTests.Register(f)
        Next
        Return f
    End Function

    ''' <summary>印刷の 1 ページを Bitmap に描き、白でない点の数を返す。</summary>
    Friend Shared Function PrintPage(ByVal f As Form1, ByVal handler As String, ByVal landscape As Boolean, Optional ByRef page As Bitmap = Nothing) As Integer
        ' Landscape swaps width and height. The handler draws on this bitmap, and page is returned
        ' ByRef so callers can inspect its pixels afterwards.
        page = If(landscape, New Bitmap(1169, 827), New Bitmap(827, 1169))
        Dim ps As New PageSettings With {.Landscape = landscape}
        Using g = Graphics.FromImage(page)
            g.Clear(Color.White)
            ' The private print handler is called by name with a margin rectangle inset 100 pixels
            ' on each side and the full bitmap as the page bounds.
            Ui.Invoke(f, handler, f, New PrintPageEventArgs(g, New Rectangle(100, 100, page.Width - 200, page.Height - 200), New Rectangle(0, 0, page.Width, page.Height), ps))
            ' 印刷の仕組みは処理のあとも同じ Graphics でページを閉じる
            g.ResetTransform()
        End Using
        Dim n As Integer = 0
        ' Only every third pixel in each direction is sampled, so the count is roughly one ninth
        ' of the non-white pixels; callers compare these counts rather than exact areas.
        For y = 0 To page.Height - 1 Step 3
            For x = 0 To page.Width - 1 Step 3
                If page.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>印刷ダイアログに OK で答えてファイルに印刷し、その 1 ページ目を 100 dpi の画像で返す。</summary>
    Friend Shared Function PrintToFile(ByVal f As Form1, ByVal print As Action) As Bitmap
        ' Both files go in the test output folder. The dialog answer redirects the printer to
        ' print.ps before pressing OK, and the print action must open that dialog or AllAnswered
        ' fails.
        Dim ps = IO.Path.Combine(Ui.Dir, "print.ps"), png = IO.Path.Combine(Ui.Dir, "print.png")
        Ui.AnswerPrintDialog(Sub()
                                 f.PrintDialog1.PrinterSettings.PrintToFile = True
                                 f.PrintDialog1.PrinterSettings.PrintFileName = ps
                             End Sub)
        print()
        Ui.AllAnswered()
        ' Ghostscript renders the PostScript to a PNG at 100 dpi, and WaitForExit ensures the PNG
        ' is complete before it is loaded.
        Diagnostics.Process.Start("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=png16m -r100 -sOutputFile=" & png & " " & ps).WaitForExit()
        ' Copying into a new Bitmap lets the file-backed bitmap be disposed, so the PNG is not
        ' held open.
        Using b As New Bitmap(png)
            Return New Bitmap(b)
        End Using
    End Function

    Private Shared Function Dark(ByVal b As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        ' Points outside the image count as light, so neighbour checks near the edge of a smaller
        ' image do not throw.
        If x >= b.Width Or y >= b.Height Then Return False
        Dim c = b.GetPixel(x, y)
        ' A point is dark when its RGB sum is below 600; pure white sums to 765.
        Return CInt(c.R) + c.G + c.B < 600
    End Function

    <Fact>
    Public Sub Totals_page_averages_the_chosen_months_and_all_months()
        Dim f = ThreeMonths()
        Ui.Page(f, 3)
        ' 確認期間は最新の月だけ: 6 月
        Assert.Equal("300.0", f.Label_tou1_0.Text)
        ' Electricity CO2 scales at 0.378 per kWh (1000 kWh gives 378.0 on the graph), so June's
        ' 300 kWh gives 113.4.
        Assert.Equal("113.4", f.Label_tou2_0.Text)
        Assert.Equal("175.5", f.Label_tou2_17.Text)   ' 113.4 + 62.1
        ' 全期間の月平均: (1000 + 500 + 300) / 3
        Assert.Equal("600.0", f.Label_rui0_0.Text)
        ' 4～6 月を選んで再計算
        f.ComboBox1.SelectedIndex = 0
        f.ComboBox2.SelectedIndex = 2
        f.Button1.PerformClick()
        Assert.Equal("600.0", f.Label_tou1_0.Text)
        ' The averaged 600 kWh times 0.378 gives 226.8.
        Assert.Equal("226.8", f.Label_tou2_0.Text)
        ' 目標期間を 4 月だけにして再計算
        f.ComboBox3.SelectedIndex = 0
        f.ComboBox4.SelectedIndex = 0
        f.Button2.PerformClick()
        ' April alone is 1000 kWh, shown with a thousands separator.
        Assert.Equal("1,000.0", f.Label_sen0_0.Text)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Graph_shows_monthly_lines_follows_mode_and_series_and_swaps_a_backward_range()
        Dim f = ThreeMonths()
        Ui.Page(f, 4)
        ' ChartData is read back as a two-dimensional array with one row per month; column 0 is
        ' the month label, column 1 the total and column 2 electricity.
        Dim data = CType(f.MSChart1.ChartData, Object(,))
        Assert.Equal(3, f.MSChart1.RowCount)
        Assert.Equal("2026年04月", data(0, 0))
        Assert.Equal(378.0, CDbl(data(0, 2)), 3)        ' 電気の CO2
        Assert.Equal(175.5, CDbl(data(2, 1)), 1)        ' 6 月の総量
        Assert.True(f.MSChart1.Plot.SeriesCollection(2).ShowLine)
        Assert.False(f.MSChart1.Plot.SeriesCollection(5).ShowLine)   ' 灯油は 0
        ' 金額のモード、電気を外す
        f.Option1_1.Checked = True
        f.Check1_1.Checked = False
        ' Command8 redraws using the current mode and series checkboxes. The unchecked electricity
        ' column drops to zero and its line is hidden, while the column count stays 10.
        f.Command8.PerformClick()
        data = CType(f.MSChart1.ChartData, Object(,))
        Assert.Equal(10, f.MSChart1.ColumnCount)
        Assert.Equal(0.0, CDbl(data(0, 2)))
        Assert.False(f.MSChart1.Plot.SeriesCollection(2).ShowLine)
        ' In money mode, values are divided by 10000, so April's 20000 yen becomes 2.0.
        Assert.Equal(2.0, CDbl(data(0, 1)), 3)          ' 20000 円 / 10000
        ' 逆向きの範囲は入れ替える
        f.Combo5_0.SelectedIndex = 2
        f.Combo5_1.SelectedIndex = 1
        f.Command8.PerformClick()
        ' A start index of 2 and an end index of 1 are swapped to 1 and 2, which leaves two rows.
        Assert.Equal(1, f.Combo5_0.SelectedIndex)
        Assert.Equal(2, f.Combo5_1.SelectedIndex)
        Assert.Equal(2, f.MSChart1.RowCount)
        ' 描いた線がグラフに出ている（背景と違う点がある）
        Dim shot As New Bitmap(f.MSChart1.Width, f.MSChart1.Height)
        f.MSChart1.DrawToBitmap(shot, New Rectangle(0, 0, shot.Width, shot.Height))
        ' The pixel at (5, 5) must have the same fill color that the print test later looks for on
        ' the page.
        Assert.Equal(Color.FromArgb(198, 225, 206).ToArgb(), shot.GetPixel(5, 5).ToArgb())
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Graph_print_copies_the_chart_and_prints_it_landscape()
        Dim f = ThreeMonths()
        Ui.Page(f, 4)
        Application.DoEvents()
        ' The graph print button opens the print dialog; even when that dialog is cancelled, the
        ' copied chart image is left in memoryImage.
        Ui.AnswerPrintDialog(DialogResult.Cancel)
        f.PrintBtn.PerformClick()
        Ui.AllAnswered()
        Dim img = CType(Ui.Field(f, "memoryImage"), Bitmap)
        ' The chart copy's top-right corner holds the same fill color as the on-screen chart.
        Assert.Equal(Color.FromArgb(198, 225, 206).ToArgb(), img.GetPixel(img.Width - 5, 5).ToArgb())
        Dim page As Bitmap = Nothing
        Assert.True(PrintPage(f, "pd_PrintPageGraph", True, page) > 1000)
        Dim chartOnPage As Integer = 0
        ' Sampling every fourth pixel, more than 1000 hits of the fill color show that the copied
        ' chart image was drawn onto the page.
        For y = 0 To page.Height - 1 Step 4
            For x = 0 To page.Width - 1 Step 4
                If page.GetPixel(x, y).ToArgb() = Color.FromArgb(198, 225, 206).ToArgb() Then chartOnPage += 1
            Next
        Next
        Assert.True(chartOnPage > 1000)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Year_print_asks_the_fiscal_year_and_prints_it()
        ' With no registered data, the year print stops at a message box instead of opening
        ' prnDlg.
        Dim f = Ui.Open()
        Ui.Page(f, 3)
        Ui.AnswerMessage()
        f.PrintBtn.PerformClick()
        Assert.Equal("データがありません", Ui.Messages(0))
        Ui.Close(f)

        f = ThreeMonths()
        Ui.Page(f, 3)
        Dim years As String() = Nothing
        ' prnDlg lists the fiscal years that have data; this answer records them and confirms with
        ' Button1.
        Ui.Answer(Of prnDlg)(Sub(d)
                                 years = d.ComboBox1.Items.Cast(Of String)().ToArray()
                                 d.Button1.PerformClick()
                             End Sub)
        ' The same print is produced twice, once through the printer path into a PostScript file
        ' and once through PrintPage on a bitmap, so the two renderings can be compared.
        Dim printed = PrintToFile(f, Sub() f.PrintBtn.PerformClick())
        Assert.Equal({"2026"}, years)
        Assert.Equal("2026", CStr(Ui.Field(f, "prn_from_year")))
        Dim page As Bitmap = Nothing
        Assert.True(PrintPage(f, "pd_PrintPage", False, page) > 1000)
        ' 印刷した紙にも、画面用の画像と同じ所に文字と線が出る（Mono の印刷では文字だけがずれていた）
        Dim inPlace As Integer = 0, ink As Integer = 0
        ' Starting at 2 and stopping 3 short of each edge keeps the ±2 neighbourhood inside the
        ' bitmap.
        For y = 2 To page.Height - 3 Step 2
            For x = 2 To page.Width - 3 Step 2
                If Dark(page, x, y) Then
                    ink += 1
                    ' A dark point counts as in place when any pixel within 2 pixels of it in the
                    ' Ghostscript image is also dark.
                    If Enumerable.Range(-2, 5).Any(Function(dy) Enumerable.Range(-2, 5).Any(Function(dx) Dark(printed, x + dx, y + dy))) Then inPlace += 1
                End If
            Next
        Next
        ' At least 90% of the sampled ink must match, so a few unmatched points are tolerated.
        Assert.True(inPlace > ink * 0.9, inPlace & " / " & ink)
        Ui.Close(f)
    End Sub

    <Fact>
    Public Sub Month_sheet_and_comparison_prints_draw_the_figures()
        ' Baseline counts come from a form with no data, so the checks measure only what the
        ' entered figures add.
        Dim empty = Ui.Open()
        Ui.Page(empty, 1)
        Dim blankMonth = PrintPage(empty, "pd_PrintPageKantan", False)
        Ui.Page(empty, 3)
        Dim blankComparison = PrintPage(empty, "pd_PrintPageHikaku", False)
        Ui.Close(empty)
        Dim f = ThreeMonths()
        Dim month = PrintPage(f, "pd_PrintPageKantan", False)
        Ui.Page(f, 3)
        Dim comparison = PrintPage(f, "pd_PrintPageHikaku", False)
        Assert.True(month > blankMonth + 500, month & " / " & blankMonth)
        Assert.True(comparison > blankComparison + 100, comparison & " / " & blankComparison)
        Ui.Close(f)
    End Sub

End Class
