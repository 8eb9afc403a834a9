' Draws the two printed pages of this form and records one input entry. pd_PrintPage lays out a
' portrait annual ledger: it reads each item's monthly figures through kobetu_syukei for an
' April-to-March year, converts the first six input items to CO2 with hinmei_co2, and writes month
' columns, totals and the policy text at millimetre positions converted by mm2inch.
' pd_PrintPageGraph lays out a landscape page around the already-rendered memoryImage chart, with
' a legend whose rows depend on which Option1 button is checked and a period taken from Combo5_0
' and Combo5_1. Both read the shared gCompany and gJigyosyo strings and set HasMorePages to False,
' so each job ends after one page. Command1_Click validates the amount and quantity boxes, appends
' a row to dataTableIn, then rebuilds the year-month combos and calls sitanohako.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '========================
    'チャート用

    '========================================
    ' グラフの印刷
    '========================================
    Private Sub pd_PrintPageGraph(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim x, y As Int32
        Dim ct As String
        Dim yr1, mon1, yr2, mon2 As String
        Dim ko As String

        Dim myBrushes1 As SolidBrush
        Dim Font0, Font1, Font18, Font3, Font4 As Font
        Font0 = New System.Drawing.Font("ＭＳ ゴシック", 22, (FontStyle.Bold)) '年度タイトルは２２ポイント
        Font1 = New System.Drawing.Font("ＭＳ ゴシック", 16) '１６ポイント
        Font18 = New System.Drawing.Font("ＭＳ ゴシック", 10, (FontStyle.Bold)) '１０ポイント
        Font3 = New System.Drawing.Font("ＭＳ ゴシック", 10, (FontStyle.Bold)) '１０ポイント
        Font4 = New System.Drawing.Font("ＭＳ ゴシック", 9)

        ' Bicubic interpolation applies to every scaled DrawImage below, most of all memoryImage,
        ' which is stretched into an 819 by 500 rectangle.
        e.Graphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        '左上のロゴ
        e.Graphics.DrawImage(getBMPfromRes("yoko_hidari.bmp"), New System.Drawing.Point(16, 28))
        e.Graphics.DrawImage(getBMPfromRes("yoko_migi.bmp"), New System.Drawing.Point(693, 33))

        ' Company and office names are right-aligned so their right edge sits at x = 1074. The
        ' start x is that edge minus the measured width, so a 200-wide name starts at 874. Each
        ' name is drawn only when it is non-empty.
        Dim x2 As Int32 = 1074
        If gCompany <> "" Then
            y = 45
            ct = gCompany
            x = x2 - CInt(e.Graphics.MeasureString(ct, Font3).Width)
            e.Graphics.DrawString(ct, Font3, Brushes.Black, x, y)
        End If
        If gJigyosyo <> "" Then
            y = 67
            ct = gJigyosyo
            x = x2 - CInt(e.Graphics.MeasureString(ct, Font3).Width)
            e.Graphics.DrawString(ct, Font3, Brushes.Black, x, y)
        End If

        ' Light green panel behind the legend and chart. It is drawn before the boxes, labels and
        ' chart image so that they paint over it.
        myBrushes1 = New SolidBrush(Color.FromArgb(195, 218, 204))
        e.Graphics.FillRectangle(myBrushes1, New Rectangle(68, 191, 1000, 540))

        ' y keeps the title's vertical position. None of the three branches changes it, and the
        ' centred title below is drawn with it.
        y = 117
		' Legend rows sit 26 units apart from y = 292, with one 28-unit gap before 528. Index 99
		' is the total row at 236. prn_drawbox and getColor take the same index, so each box
		' matches its label colour.
		If Option1_0.Checked = True Then
            '0=CO2
            prn_drawbox(e.Graphics, 236, 99)

            ' CO2 mode lists only input items 0 to 5, the same six items that pd_PrintPage
            ' converts with hinmei_co2.
            prn_drawbox(e.Graphics, 292, 0)
            prn_drawbox(e.Graphics, 318, 1)
            prn_drawbox(e.Graphics, 344, 2)
            prn_drawbox(e.Graphics, 370, 3)
            prn_drawbox(e.Graphics, 396, 4)
            prn_drawbox(e.Graphics, 422, 5)

            e.Graphics.DrawString("総量", Font18, New SolidBrush(Me.getColor(99)), 105, 236)

            e.Graphics.DrawString(Me.Get_IN(0), Font18, New SolidBrush(Me.getColor(0)), 105, 292)
            e.Graphics.DrawString(Me.Get_IN(1), Font18, New SolidBrush(Me.getColor(1)), 105, 318)
            e.Graphics.DrawString(Me.Get_IN(2), Font18, New SolidBrush(Me.getColor(2)), 105, 344)
            e.Graphics.DrawString(Me.Get_IN(3), Font18, New SolidBrush(Me.getColor(3)), 105, 370)
            e.Graphics.DrawString(Me.Get_IN(4), Font18, New SolidBrush(Me.getColor(4)), 105, 396)
            e.Graphics.DrawString(Me.Get_IN(5), Font18, New SolidBrush(Me.getColor(5)), 105, 422)

            ''タイトル
            ko = "CO2排出量（kg）"
        ElseIf Option1_1.Checked = True Then
            '１=金額
            ko = "金額（万円）"
            ' Amount mode shows the total row plus input items Get_IN 0 to 8 and output items
            ' Get_OUT 0 to 7. Output item n uses box and colour index n + 9.
            prn_drawbox(e.Graphics, 236, 99)

            prn_drawbox(e.Graphics, 292, 0)
            prn_drawbox(e.Graphics, 318, 1)
            prn_drawbox(e.Graphics, 344, 2)
            prn_drawbox(e.Graphics, 370, 3)
            prn_drawbox(e.Graphics, 396, 4)
            prn_drawbox(e.Graphics, 422, 5)
            prn_drawbox(e.Graphics, 448, 6)
            prn_drawbox(e.Graphics, 474, 7)
            prn_drawbox(e.Graphics, 500, 8)
            prn_drawbox(e.Graphics, 528, 9)
            prn_drawbox(e.Graphics, 554, 10)
            prn_drawbox(e.Graphics, 580, 11)
            prn_drawbox(e.Graphics, 606, 12)
            prn_drawbox(e.Graphics, 632, 13)
            prn_drawbox(e.Graphics, 658, 14)
            prn_drawbox(e.Graphics, 684, 15)
            prn_drawbox(e.Graphics, 710, 16)

            e.Graphics.DrawString("総量", Font18, New SolidBrush(Me.getColor(99)), 105, 236)

            e.Graphics.DrawString(Me.Get_IN(0), Font18, New SolidBrush(Me.getColor(0)), 105, 292)
            e.Graphics.DrawString(Me.Get_IN(1), Font18, New SolidBrush(Me.getColor(1)), 105, 318)
            e.Graphics.DrawString(Me.Get_IN(2), Font18, New SolidBrush(Me.getColor(2)), 105, 344)
            e.Graphics.DrawString(Me.Get_IN(3), Font18, New SolidBrush(Me.getColor(3)), 105, 370)
            e.Graphics.DrawString(Me.Get_IN(4), Font18, New SolidBrush(Me.getColor(4)), 105, 396)
            e.Graphics.DrawString(Me.Get_IN(5), Font18, New SolidBrush(Me.getColor(5)), 105, 422)
            e.Graphics.DrawString(Me.Get_IN(6), Font18, New SolidBrush(Me.getColor(6)), 105, 448)
            e.Graphics.DrawString(Me.Get_IN(7), Font18, New SolidBrush(Me.getColor(7)), 105, 474)
            e.Graphics.DrawString(Me.Get_IN(8), Font18, New SolidBrush(Me.getColor(8)), 105, 500)

            e.Graphics.DrawString(Me.Get_OUT(0), Font18, New SolidBrush(Me.getColor(9)), 105, 528)
            e.Graphics.DrawString(Me.Get_OUT(1), Font18, New SolidBrush(Me.getColor(10)), 105, 554)
            e.Graphics.DrawString(Me.Get_OUT(2), Font18, New SolidBrush(Me.getColor(11)), 105, 580)
            e.Graphics.DrawString(Me.Get_OUT(3), Font18, New SolidBrush(Me.getColor(12)), 105, 606)
            e.Graphics.DrawString(Me.Get_OUT(4), Font18, New SolidBrush(Me.getColor(13)), 105, 632)
            e.Graphics.DrawString(Me.Get_OUT(5), Font18, New SolidBrush(Me.getColor(14)), 105, 658)
            e.Graphics.DrawString(Me.Get_OUT(6), Font18, New SolidBrush(Me.getColor(15)), 105, 684)
            e.Graphics.DrawString(Me.Get_OUT(7), Font18, New SolidBrush(Me.getColor(16)), 105, 710)

        Else
            '0=量
            prn_drawbox(e.Graphics, 292, 0)
            ' Quantity mode draws no total row. Otherwise its rows and colours are the same as in
            ' amount mode.
            prn_drawbox(e.Graphics, 318, 1)
            prn_drawbox(e.Graphics, 344, 2)
            prn_drawbox(e.Graphics, 370, 3)
            prn_drawbox(e.Graphics, 396, 4)
            prn_drawbox(e.Graphics, 422, 5)
            prn_drawbox(e.Graphics, 448, 6)
            prn_drawbox(e.Graphics, 474, 7)
            prn_drawbox(e.Graphics, 500, 8)
            prn_drawbox(e.Graphics, 528, 9)
            prn_drawbox(e.Graphics, 554, 10)
            prn_drawbox(e.Graphics, 580, 11)
            prn_drawbox(e.Graphics, 606, 12)
            prn_drawbox(e.Graphics, 632, 13)
            prn_drawbox(e.Graphics, 658, 14)
            prn_drawbox(e.Graphics, 684, 15)
            prn_drawbox(e.Graphics, 710, 16)

            e.Graphics.DrawString(Me.Get_IN(0), Font18, New SolidBrush(Me.getColor(0)), 105, 292)
            e.Graphics.DrawString(Me.Get_IN(1), Font18, New SolidBrush(Me.getColor(1)), 105, 318)
            e.Graphics.DrawString(Me.Get_IN(2), Font18, New SolidBrush(Me.getColor(2)), 105, 344)
            e.Graphics.DrawString(Me.Get_IN(3), Font18, New SolidBrush(Me.getColor(3)), 105, 370)
            e.Graphics.DrawString(Me.Get_IN(4), Font18, New SolidBrush(Me.getColor(4)), 105, 396)
            e.Graphics.DrawString(Me.Get_IN(5), Font18, New SolidBrush(Me.getColor(5)), 105, 422)
            e.Graphics.DrawString(Me.Get_IN(6), Font18, New SolidBrush(Me.getColor(6)), 105, 448)
            e.Graphics.DrawString(Me.Get_IN(7), Font18, New SolidBrush(Me.getColor(7)), 105, 474)
            e.Graphics.DrawString(Me.Get_IN(8), Font18, New SolidBrush(Me.getColor(8)), 105, 500)

            e.Graphics.DrawString(Me.Get_OUT(0), Font18, New SolidBrush(Me.getColor(9)), 105, 528)
            e.Graphics.DrawString(Me.Get_OUT(1), Font18, New SolidBrush(Me.getColor(10)), 105, 554)
            e.Graphics.DrawString(Me.Get_OUT(2), Font18, New SolidBrush(Me.getColor(11)), 105, 580)
            e.Graphics.DrawString(Me.Get_OUT(3), Font18, New SolidBrush(Me.getColor(12)), 105, 606)
            e.Graphics.DrawString(Me.Get_OUT(4), Font18, New SolidBrush(Me.getColor(13)), 105, 632)
            e.Graphics.DrawString(Me.Get_OUT(5), Font18, New SolidBrush(Me.getColor(14)), 105, 658)
            e.Graphics.DrawString(Me.Get_OUT(6), Font18, New SolidBrush(Me.getColor(15)), 105, 684)
            e.Graphics.DrawString(Me.Get_OUT(7), Font18, New SolidBrush(Me.getColor(16)), 105, 710)


            ko = "数量（kwh, m3, l, kg）"

        End If


        '計算用Work
        Dim szF As SizeF = e.Graphics.MeasureString(ko, Font0)
        Dim cw As Single = szF.Width
        ' Centres the title on the full page width. With PageBounds.Width 1100 and a 300-wide
        ' title, i = (1100 - 300) / 2 = 400; the Single result is converted implicitly to Int32.
        Dim i As Int32
        '中央位置
        i = (e.PageBounds.Width - cw) / 2

        e.Graphics.DrawString(ko, Font0, Brushes.Black, i, y)

        ' memoryImage must already hold the rendered chart when printing starts. It is scaled onto
        ' the green panel.
        e.Graphics.DrawImage(Me.memoryImage, New Rectangle(237, 200, 819, 500))

        ' Whichever combo has the smaller SelectedIndex supplies the start of the printed range,
        ' so the two selections may be made in either order. Each selected item must convert with
        ' CDate.
        If Combo5_0.SelectedIndex <= Combo5_1.SelectedIndex Then
            yr1 = CDate(Combo5_0.SelectedItem).Year.ToString
            mon1 = CDate(Combo5_0.SelectedItem).Month.ToString
            yr2 = CDate(Combo5_1.SelectedItem).Year.ToString
            mon2 = CDate(Combo5_1.SelectedItem).Month.ToString

        Else

            yr1 = CDate(Combo5_1.SelectedItem).Year.ToString
            mon1 = CDate(Combo5_1.SelectedItem).Month.ToString
            yr2 = CDate(Combo5_0.SelectedItem).Year.ToString
            mon2 = CDate(Combo5_0.SelectedItem).Month.ToString
        End If


        ' The value 910 is overwritten. The period line is right-aligned so its right edge is at x
        ' = 1113, for example starting at 913 for a 200-wide string.
        x = 910
        y = 164

        ko = "自 " + yr1 + "年 " + mon1 + "月 ～ 至 " + yr2 + "年 " + mon2 + "月"

        szF = e.Graphics.MeasureString(ko, Font4)
        cw = szF.Width
        x = 1113 - cw

        e.Graphics.DrawString(ko, Font4, Brushes.Black, x, y)


        '書込 印刷日
        x = 983
        y = 770
        Dim tuki1, ninn1 As String
        ' Month and day are padded to two characters with a leading space. Month 3 becomes "    3"
        ' and Right(...,2) keeps " 3", while 11 stays "11".
        tuki1 = Space(4) + Format(DatePart("m", Now), "#0")
        ninn1 = Space(4) + Format(DatePart("d", Now), "#0")
        ko = "印刷日 " + Format(DatePart("yyyy", Now), "###0") + "年" + Microsoft.VisualBasic.Right(tuki1, 2) + "月" + Microsoft.VisualBasic.Right(ninn1, 2) + "日"

        szF = e.Graphics.MeasureString(ko, Font4)
        cw = szF.Width
        x = 1113 - cw

        e.Graphics.DrawString(ko, Font4, Brushes.Black, x, y)

        ' Dark green square and rules framing the header and footer are drawn last, so they sit
        ' above anything drawn earlier at those spots.
        myBrushes1 = New SolidBrush(Color.FromArgb(0, 136, 55))
        e.Graphics.FillRectangle(myBrushes1, New Rectangle(19, 131, 45, 45))

        e.Graphics.FillRectangle(myBrushes1, New Rectangle(19, 152, 1097, 8))


        e.Graphics.FillRectangle(myBrushes1, New Rectangle(27, 744, 15, 15))
        e.Graphics.FillRectangle(myBrushes1, New Rectangle(27, 749, 1094, 5))
        e.Graphics.FillRectangle(myBrushes1, New Rectangle(1107, 745, 15, 15))

        e.HasMorePages = False

        Font0.Dispose()
        Font1.Dispose()
        Font18.Dispose()
        Font3.Dispose()
        Font4.Dispose()
    End Sub

    ''' <summary>
    ''' Fills cov with bounds 14 by 17. Rows 0 to 11 are January to December, row 12 holds each
    ''' column's yearly total, and row 13 holds CO2 per input item. Columns 0 to 8 are input items
    ''' and 9 to 16 are output items. The same cov and sum feed every drawing step below.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        Dim i, w, j As Integer
        Dim x As Integer
        Dim y As Integer
        Dim syear As Integer
        Dim koumoku As String
        Dim font_A, font_B, font_C, font_limit As Font
        Dim x0, y0, k As Integer
        Dim item As String
        Dim sum, v As Double
        Dim cov(14, 17) As Double

        sum = 0

        ' The year runs April to March. Month numbers 1 to 3 are read with prn_to_year and 4 to 12
        ' with prn_from_year, so month 2 uses the to-year and month 5 the from-year.
        i = 1
        Do
            j = 0
            Do

                If i < 4 Then
                    '１、２、３月は終わりの年度の年
                    syear = CInt(Me.prn_to_year)
                Else
                    syear = CInt(Me.prn_from_year)
                End If
                cov(i - 1, j) = 0
                ' Input items j 0 to 8 come from Get_IN(j). Only the first six are also converted
                ' by hinmei_co2; that CO2 is added both to the item's row 13 cell and to the
                ' overall sum. Output columns 9 to 16 map to Get_OUT(j - 9) and get no CO2.
                If j < 9 Then
                    cov(i - 1, j) = kobetu_syukei(syear, i, Me.Get_IN(j), 0)
                    If j < 6 Then

                        v = hinmei_co2(Get_IN(j), cov(i - 1, j), CStr(syear), CStr(i))

                        cov(13, j) = cov(13, j) + v
                        sum = sum + v
                    End If
                Else

                    cov(i - 1, j) = kobetu_syukei(syear, i, Get_OUT(j - 9), 0)


                End If
                j = j + 1
            Loop Until j >= 17
            i = i + 1

        Loop Until i >= 13

        ' For each of the 17 columns, row 12 is reset to zero and then becomes the sum of rows 0
        ' to 11.
        i = 0
        Do
            cov(12, i) = 0 '合計は12行目利用
            j = 0
            Do
                cov(12, i) = cov(12, i) + cov(j, i)
                j = j + 1
            Loop While j <= 11
            i = i + 1
        Loop While i <= 16

        ' w holds the Copies setting. The For bound is evaluated once, so later reusing w as a
        ' string position does not change the loop count.
        w = e.PageSettings.PrinterSettings.Copies '部数を取得


        font_A = New System.Drawing.Font("ＭＳ ゴシック", 16)
        font_limit = New System.Drawing.Font("ＭＳ ゴシック", 16, (FontStyle.Bold))
        font_B = New System.Drawing.Font("ＭＳ ゴシック", 10, (FontStyle.Bold))
        font_C = New System.Drawing.Font("ＭＳ ゴシック", 9)

        For k = 1 To w

            ' Positions on this page are given in millimetres and converted by mm2inch. The graph
            ' page instead uses fixed print-unit coordinates.
            e.Graphics.DrawImage(getBMPfromRes("tate_head.bmp"), New Rectangle(mm2inch(20), mm2inch(20), mm2inch(166.5), mm2inch(24.2)))
            e.Graphics.DrawImage((getBMPfromRes("Sheet.bmp")), New Rectangle(mm2inch(21), mm2inch(70), mm2inch(170.2), mm2inch(152.8)))

            x0 = 700

            ' Same right-alignment as on the graph page, here against x0 = 700.
            If gCompany <> "" Then
                y0 = 104
                item = gCompany
                x = x0 - CInt(e.Graphics.MeasureString(item, font_B).Width)
                e.Graphics.DrawString(item, font_B, Brushes.Black, x, y0)
            End If
            If gJigyosyo <> "" Then
                y0 = 120
                item = gJigyosyo
                x = x0 - CInt(e.Graphics.MeasureString(item, font_B).Width)
                e.Graphics.DrawString(item, font_B, Brushes.Black, x, y0)
            End If
            x = mm2inch(34)
            y0 = mm2inch(52)
            item = "我が社の環境帳簿"
            e.Graphics.DrawString(item, font_A, Brushes.Black, x, y0)
            x = mm2inch(88.35)
            y0 = mm2inch(228.6)
            item = "我が社の方針"
            e.Graphics.DrawString(item, font_A, Brushes.Black, x, y0)

            x = mm2inch(139)
            y0 = mm2inch(61)
            item = "自 " + Me.prn_from_year + "年 4月 ～ 至 " + Me.prn_to_year + "年 3月"
            e.Graphics.DrawString(item, font_C, Brushes.Black, x, y0)

            x = mm2inch(152)
            y0 = mm2inch(274)
            Dim tuki, ninn As String
            tuki = Space(4) + Format(DatePart("m", Now), "#0")
            ninn = Space(4) + Format(DatePart("d", Now), "#0")

            item = "印刷日 " + Format(DatePart("yyyy", Now), "###0") + "年" + Microsoft.VisualBasic.Right(tuki, 2) + "月" + Microsoft.VisualBasic.Right(ninn, 2) + "日"
            e.Graphics.DrawString(item, font_C, Brushes.Black, x, y0)

            i = 0

            Do

                j = 0

                Do
                    ' Each item row is 8.38 mm below the previous one, so j = 0 prints at 73.8 +
                    ' 8.38 = 82.18 mm.
                    y0 = mm2inch(73.8F + (j + 1) * 8.38F)
                    If i = 12 Then
                        x0 = mm2inch(155)
                        Dim xmsg As String = Format(cov(i, j), "##0")
                        ' Right-aligns the yearly total in six characters of the fixed-width font.
                        ' Right keeps only the last six characters.
                        xmsg = Microsoft.VisualBasic.Right(Space(7) + xmsg, 6)
                        e.Graphics.DrawString(xmsg, font_C, Brushes.Black, x0, y0) '合計出力
                    Else

                        ' Rows 3 to 11 (April to December) fill columns 0 to 8, and rows 0 to 2
                        ' (January to March) fill columns 9 to 11, so the sheet starts with April.
                        ' Row 0 lands at 43 + 9 × 9.3 = 126.7 mm.
                        If 3 <= i And i <= 11 Then
                            x0 = mm2inch(43.0F + (i - 3) * 9.3F) '月　１月から１２月
                        ElseIf i < 3 Then
                            x0 = mm2inch(43.0F + (i + 9) * 9.3F) '月　１月から１２月
                        End If

                        ' Zero monthly values are left blank. Yearly totals and CO2 figures are
                        ' printed even when they are zero.
                        If cov(i, j) <> 0 Then
                            Dim xmsg As String = Format(cov(i, j), "##0")
                            ' Pads to exactly five characters, so figures of up to five characters
                            ' line up on the right.
                            xmsg = Microsoft.VisualBasic.Right(Space(5) + xmsg, 5)
                            e.Graphics.DrawString(xmsg, font_C, Brushes.Black, x0, y0) '月別出力
                        End If
                    End If

                    j = j + 1
                Loop While j <= 16
                i = i + 1
            Loop While i <= 12


            j = 0

            ' CO2 is printed only for the six converted input items (j 0 to 5), seven characters
            ' wide at 174 mm.
            Do

                x0 = mm2inch(174)
                y0 = mm2inch(73.8F + (j + 1) * 8.38F)
                Dim xmsg As String = Format(cov(13, j), "##0")
                xmsg = Microsoft.VisualBasic.Right(Space(6) + xmsg, 7)
                e.Graphics.DrawString(xmsg, font_C, Brushes.Black, x0, y0) 'CO2出力

                j = j + 1

            Loop While j <= 5

            x = mm2inch(156)
            y = mm2inch(38.5)
            ' The grand CO2 sum, eight characters wide, in the bold 16-point font.
            Dim xmsg1 As String = Format(sum, "##0")
            xmsg1 = Microsoft.VisualBasic.Right(Space(8) + xmsg1, 8)
            e.Graphics.DrawString(xmsg1, font_limit, Brushes.Black, x, y) 'CO2総量出力


            ' gHousin is split on tab characters into at most six lines (j 0 to 5), 5 mm apart
            ' from 239 mm, and w is the start of the current piece. For "A<tab>B", the first pass
            ' finds the tab at 2, prints "A" and moves w to 3. The second pass finds no tab,
            ' prints "B" and exits.
            w = 1
            item = gHousin
            j = 0
            Do

                x = mm2inch(24.5)
                y = mm2inch(239 + j * 5)

                ' InStr returns 0 when no tab remains at or after w. That sends the remainder to
                ' the last-line branch.
                y0 = InStr(w, item, vbTab, CompareMethod.Text)

                If y0 = 0 Or y0 = Nothing Then

                    koumoku = Mid(item, w)
                    ' Each printed line is cut to its first 50 characters.
                    If Len(koumoku) > 50 Then koumoku = Mid(koumoku, 1, 50)
                    e.Graphics.DrawString(koumoku, font_C, Brushes.Black, x, y)
                    Exit Do
                End If

                koumoku = Mid(item, w, y0 - w)
                If Len(koumoku) > 50 Then koumoku = Mid(koumoku, 1, 50)
                e.Graphics.DrawString(koumoku, font_C, Brushes.Black, x, y)
                w = y0 + 1

                j = j + 1
            Loop While j <= 5

            Dim myBrushes1 As SolidBrush

            ' Green square, rules and corner squares frame the title bar and the policy area.
            myBrushes1 = New SolidBrush(Color.FromArgb(0, 136, 55))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(52), mm2inch(12), mm2inch(12)))

            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(57.8), mm2inch(170), mm2inch(2.1)))

            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(234), mm2inch(4), mm2inch(4)))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(186), mm2inch(234), mm2inch(4), mm2inch(4)))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(235), mm2inch(170), mm2inch(1.5)))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(270), mm2inch(4), mm2inch(4)))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(186), mm2inch(270), mm2inch(4), mm2inch(4)))
            e.Graphics.FillRectangle(myBrushes1, New Rectangle(mm2inch(20), mm2inch(271.5), mm2inch(170), mm2inch(1.5)))

        Next

        ' Single page only; the print job ends after this handler.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Multiplies millimetres by 100 / 25.4, giving hundredths of an inch, the print unit used
    ''' here. For example, 20 mm gives 78.74, which CInt rounds to 79. CInt rounds exact halves to
    ''' the nearest even integer.
    ''' </summary>
    Public Function mm2inch(ByVal org As Double) As Integer
        Dim i As Double

        i = org * 3.937007874015748
        mm2inch = CInt(i)


    End Function


	''' <summary>
	''' Adds one entry for the currently selected input item. The amount box is checked with
	''' chk_integer and the quantity box with chk_single; either failure shows a message and adds
	''' nothing.
	''' </summary>
	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		Dim wk As String


        If chk_integer(Text1_20.Text) = False Then
            '金額
            MsgBox("金額の入力を確認してください")
            Exit Sub
        End If

		If chk_single(Text2_20.Text) = False Then
			'量
			MsgBox("数量の入力を確認してください")
			Exit Sub
		End If

		' Builds the date from its year, month and day parts. Month and day are not zero-padded,
		' so the string length varies.
		wk = (DTPicker1.Value.Year).ToString & "/" & (DTPicker1.Value.Month).ToString & "/" & (DTPicker1.Value.Day).ToString
        ' Columns in order: date, Label_IN text, item name from Get_IN(oldInIndex), quantity with
        ' two decimals, unit from getUnit, amount divided by quantity with one decimal, and the
        ' whole amount. For example, amount 1000 and quantity 250 give "250.00" and "4.0".
        dataTableIn.Rows.Add(wk, Label_IN.Text, Get_IN(oldInIndex), Format(CSng(Text2_20.Text), "0.00"), getUnit(Get_IN(oldInIndex)), Format(Val(Text1_20.Text) / Val(Text2_20.Text), "0.0"), Format(CInt(Text1_20.Text), "0"))
        ' Moves the grid selection to column 1 of the last row, the one just added.
        MSFlexGrid1.CurrentCell = New DataGridCell(dataTableIn.Rows.Count - 1, 1)
        ' Called only after the row is added, so any reading of dataTableIn by these calls
        ' includes the new entry.
        makeYMcombo(10)
        makeYMcombo(20)
        sitanohako()

    End Sub


End Class
