' Prints whichever tab was last active: a one-page summary sheet for tab 1, a page for a start
' year picked in prnDlg for tab 3, and a landscape page for tab 4, after copying the chart's
' on-screen pixels into memoryImage. PrintBtn_Click checks the tab's data and shows the printer
' dialog. It then attaches a page handler to a fresh PrintDocument, always wrapped by
' PrintAsImage, which runs the handler on an off-screen bitmap and draws that bitmap onto the real
' page. The summary sheet sets text over a pre-drawn base image. dpi2inch maps 1024-unit layout
' coordinates onto the printed base width, and draw_textbox aligns, centres or clips each value.
' Values passed from the click to later page handlers are kept in form fields such as
' prn_from_year, prn_to_year and memoryImage.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    '印刷

    'グラフ印刷用

    '当月選択された年月

    '印刷ボタンクリック
    Private Sub PrintBtn_Click(sender As Object, e As EventArgs) Handles PrintBtn.Click
        '印刷処理に必要なオブジェクトを作成
        Dim prnSetting As New PrinterSettings()
        ' A new PrintDocument is built on every click, so each AddHandler below attaches exactly
        ' one page handler to a document that is never reused.
        Dim pd As New PrintDocument()

        Dim stDate As Date
        Dim linDate As Date

        ' Only tabs 1, 3 and 4 print; any other LastTabPage value makes the click do nothing.
        If LastTabPage = 1 Then
            '年度、月のデータのチェック
            If Text1_0.Text <> now_kantan_Y Then
                ' The year box is put back to the value being edited and the click ends without
                ' printing, so the user must press Print again after seeing the message.
                Text1_0.Text = now_kantan_Y
                MsgBox("編集対象の年が変更されています。元の年に戻します。")
                Exit Sub
            End If
            If Text1_1.Text <> now_kantan_M Then
                Text1_1.Text = now_kantan_M
                MsgBox("編集対象の月が変更されています。元の月に戻します。")
                Exit Sub
            End If

            '印刷を行うPrinterSettingsオブジェクトの設定 
            'PrintDialog1にPrinterSettingsオブジェクトを指定 
            PrintDialog1.PrinterSettings = prnSetting
            '印刷ダイアログを表示する
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                '印刷ドキュメントに、印刷に使用するプリンタの設定（ダイアログで
                'ユーザーが指定したプリンタなど）を行う
                pd.PrinterSettings = PrintDialog1.PrinterSettings
                AddHandler pd.PrintPage, PrintAsImage(AddressOf Me.pd_PrintPageKantan)
                pd.Print()

            End If

        ElseIf LastTabPage = 3 Then
            '月別データのデータの日付をチェック
            '最古データ、最新データで初期化
            stDate = getMostOldDate()
            linDate = getMostNewDate()
            ' Nothing for a Date is its default value, so an unset oldest or newest date is
            ' treated as no data.
            If stDate = Nothing Or linDate = Nothing Then
                MsgBox("データがありません", MsgBoxStyle.Information)
                Exit Sub
            End If

            '年のコンボを作り直す
            'コンボの前後関係がおかしい場合
            If swap_from_to_one() Then
                ' makeYMcombo is called with different arguments for the two orderings, and only
                ' when the matching swap check returns True.
                makeYMcombo(30)
            End If
            If swap_from_to() Then
                makeYMcombo(31)
            End If
            Dim pdlg As New prnDlg
            '開始可能な年を指定
            pdlg.startYM = stDate
            pdlg.lastYM = linDate

            ' pdlg is disposed on every path out of this block: cancel, empty result, and normal
            ' completion.
            If pdlg.ShowDialog() = DialogResult.Cancel Then
                pdlg.Dispose()
                Exit Sub
            End If
            'コンボ取得
            prn_from_year = pdlg.resultYear
            ' An empty resultYear counts as no selection. CInt below would fail on it, so the
            ' method must leave before that line.
            If prn_from_year = "" Then
                pdlg.Dispose()
                Exit Sub
            End If
            ' The end year is the start year plus one, built with Str, which puts a leading space
            ' before non-negative numbers; for example, "2020" becomes " 2021".
            prn_to_year = Str(CInt(prn_from_year) + 1)

            pdlg.Dispose()


            '印刷を行うPrinterSettingsオブジェクトの設定 
            'PrintDialog1にPrinterSettingsオブジェクトを指定 
            PrintDialog1.PrinterSettings = prnSetting
            '印刷ダイアログを表示する
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                '印刷ドキュメントに、印刷に使用するプリンタの設定（ダイアログで
                'ユーザーが指定したプリンタなど）を行う
                pd.PrinterSettings = PrintDialog1.PrinterSettings
                AddHandler pd.PrintPage, PrintAsImage(AddressOf Me.pd_PrintPage)
                pd.Print()
            End If

        ElseIf LastTabPage = 4 Then
            '月別データのデータの日付をチェック
            '最古データ、最新データで初期化
            stDate = getMostOldDate()
            linDate = getMostNewDate()

            If stDate = Nothing Or linDate = Nothing Then
                MsgBox("データがありません", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Both combo selections are saved before the swap check, because makeYMcombo(40)
            ' rebuilds the lists and their selected items would be lost.
            save_combo_multi_from = Combo5_0.SelectedItem.ToString
            save_combo_multi_to = Combo5_1.SelectedItem.ToString

            '年のコンボを作り直す
            'コンボの前後関係がおかしい場合
            If swap_from_to() Then
                makeYMcombo(40)
            End If

            Dim bmp_width As Integer
            Dim g1 As Graphics
            'パネルを左上隅までスクロールする 
            PanelBase.AutoScrollPosition = New Point(0, 0)

            Dim g2 As Graphics
            Dim hdc1 As IntPtr
            Dim hdc2 As IntPtr

            ' The chart is copied from the control's own drawing surface, so the copy holds
            ' whatever the control shows now; the panel was scrolled to its origin just before
            ' this.
            g1 = MSChart1.CreateGraphics()

            bmp_width = MSChart1.Size.Width
            ' memoryImage is a form field that outlives this method, so the previous capture is
            ' disposed before it is replaced on each print.
            If memoryImage IsNot Nothing Then memoryImage.Dispose()
            memoryImage = New Bitmap(bmp_width, MSChart1.Size.Height, g1)
            g2 = Graphics.FromImage(memoryImage)

            hdc1 = g1.GetHdc()
            hdc2 = g2.GetHdc()

            ' Copies the chart's client area pixel for pixel to position (0,0) of the bitmap; the
            ' last argument is the GDI raster operation code passed to BitBlt.
            BitBlt(hdc2, 0, 0, MSChart1.ClientRectangle.Width, MSChart1.ClientRectangle.Height, hdc1, 0, 0, &HCC0020)

            ' Both device contexts must be released before their Graphics objects are disposed,
            ' and before memoryImage is read through other Graphics calls.
            g1.ReleaseHdc(hdc1)
            g2.ReleaseHdc(hdc2)
            g1.Dispose()
            g2.Dispose()


            '版面設定を横に
            '印刷を行うPrinterSettingsオブジェクトの設定 
            'PrintDialog1にPrinterSettingsオブジェクトを指定 

            prnSetting.DefaultPageSettings.Landscape = True
            ' Margins are in hundredths of an inch, so each side gets one inch.
            prnSetting.DefaultPageSettings.Margins = New Margins(100, 100, 100, 100)

            PrintDialog1.PrinterSettings = prnSetting

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                '印刷ドキュメントに、印刷に使用するプリンタの設定（ダイアログで
                'ユーザーが指定したプリンタなど）を行う
                pd.PrinterSettings = PrintDialog1.PrinterSettings
                ' Landscape is set again on the document's own page settings, because assigning
                ' PrinterSettings does not by itself set PrintDocument.DefaultPageSettings, which
                ' the page events use.
                pd.DefaultPageSettings.Landscape = True

                AddHandler pd.PrintPage, PrintAsImage(AddressOf Me.pd_PrintPageGraph)
                pd.Print()
            End If

        End If

    End Sub

    ' Mono の印刷（libgdiplus）では DrawString の文字だけが 1/100 インチでなくポイントとして
    ' 置かれ、100/72 倍右下にずれてページから落ちる。そこで印刷処理はページを覆う画像
    ' （1/100 インチ単位を 2 倍の解像度で）に描き、その画像をページに印刷する。
    ' Mono の PageBounds は横向きでも縦向きの大きさなので、画像は長い辺の正方形にする。
    Private Function PrintAsImage(ByVal handler As PrintPageEventHandler) As PrintPageEventHandler
        ' Returns a closure that captures the wrapped handler; every page event of the document
        ' goes through it.
        Return Sub(sender As Object, e As PrintPageEventArgs)
                   ' Worked example: a portrait A4 page of about 827 by 1169 hundredths gives side
                   ' 1169, so the bitmap is 2338 by 2338 pixels.
                   Dim side As Integer = Math.Max(e.PageBounds.Width, e.PageBounds.Height)
                   Using page As New Bitmap(side * 2, side * 2)
                       page.SetResolution(100, 100)
                       Using g As Graphics = Graphics.FromImage(page)
                           g.Clear(Color.White)
                           ' With the 2x scale, a handler point at (100,100) lands on pixel
                           ' (200,200); drawing the bitmap back at side by side halves it to
                           ' (100,100) on the page.
                           g.ScaleTransform(2, 2)
                           ' The handler gets the real margin and page bounds and page settings
                           ' but draws on the bitmap's Graphics; pages left blank by the handler
                           ' stay white from the Clear above.
                           Dim pe As New PrintPageEventArgs(g, e.MarginBounds, e.PageBounds, e.PageSettings)
                           handler(sender, pe)
                           ' The handler's HasMorePages is copied back so a handler that asks for
                           ' more pages still works through the wrapper.
                           e.HasMorePages = pe.HasMorePages
                       End Using
                       e.Graphics.DrawImage(page, 0, 0, side, side)
                   End Using
               End Sub
    End Function

    ''' <summary>
    ''' Draws a 16-pixel sunken square at fixed x=82 and the given y, filled with getColor(no).
    ''' </summary>
    Private Sub prn_drawbox(ByVal g As Graphics, ByVal y As Integer, ByVal no As Integer)
        '白抜きの四角を描く
        'グラフのアイコン用に修正
        Dim x As Integer
        x = 82

        ' Each fill is smaller than the one before and covers most of it. The edges left over are
        ' 253 grey on the outer right and bottom, 160 on the outer top and left, 230 on the inner
        ' right and bottom, and 107 on the inner top and left, around a 12x12 colour centre.
        g.FillRectangle(New SolidBrush(Color.FromArgb(253, 253, 253)), New Rectangle(x, y, 16, 16))
        g.FillRectangle(New SolidBrush(Color.FromArgb(160, 160, 160)), New Rectangle(x, y, 15, 15))
        g.FillRectangle(New SolidBrush(Color.FromArgb(230, 230, 230)), New Rectangle(x + 1, y + 1, 14, 14))
        g.FillRectangle(New SolidBrush(Color.FromArgb(107, 107, 107)), New Rectangle(x + 1, y + 1, 13, 13))
        g.FillRectangle(New SolidBrush(getColor(no)), New Rectangle(x + 2, y + 2, 12, 12))

    End Sub

    '印刷部分
    Private Sub pd_PrintPageKantan(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        ' Draws the whole summary as one page. Almost every value is placed at Grid_x/Grid_y plus
        ' a dpi2inch offset, so moving the base image moves all the text with it.
        Dim line As String

        Dim RightMargin As Integer


        Dim x As Single
        Dim y As Single

        Dim Grid_x As Single
        Dim Grid_y As Single

        ' The fonts are named Japanese gothic faces; MS Gothic gives fixed-width text for the
        ' numbers, and MS PGothic gives proportional text for labels.
        Dim gfont_12 As New Font("ＭＳ ゴシック", 12)
        Dim gfont_12_p As New Font("ＭＳ Ｐゴシック", 12)
        Dim gfont_B12_p As New Font("ＭＳ Ｐゴシック", 12, FontStyle.Bold)

        Dim gfont_B10 As New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
        Dim gfont_10_p As New Font("ＭＳ Ｐゴシック", 10)
        Dim gfont_8_norm As New Font("ＭＳ ゴシック", 8)
        Dim gfont_8_p As New Font("ＭＳ Ｐゴシック", 8)
        Dim gfont_8_p_b As New Font("ＭＳ Ｐゴシック", 8, FontStyle.Bold)
        Dim gfont_6_norm As New Font("ＭＳ ゴシック", 6)


        'タイトル
        e.Graphics.DrawImage(getBMPfromRes("tate_head_noco2.bmp"), New Rectangle( _
                                     mm2inch(20), mm2inch(20), mm2inch(166.5), mm2inch(24.2)))


        ' Grid_y starts right below the title image, at its top (20 mm) plus its height (24.2 mm).
        Grid_x = mm2inch(21)
        Grid_y = mm2inch(20) + mm2inch(24.2)


        'ベース打ち込み
        'グリッドから法人名チェックボックスまで（空白列部）
        e.Graphics.DrawImage(getBMPfromRes("ベース_空.bmp"), New Rectangle(Grid_x, Grid_y, mm2inch(170.2), mm2inch(207.763671875)))

        'ユーザー名の位置
        RightMargin = 700

        ' Company and office names are right-aligned to x=700 and only drawn when set; for
        ' example, a name 150 units wide starts at x=550.
        If gCompany <> "" Then
            y = 104
            line = gCompany
            x = RightMargin - CInt(e.Graphics.MeasureString(line, gfont_B10).Width)
            e.Graphics.DrawString(line, gfont_B10, Brushes.Black, x, y)
        End If


        If gJigyosyo <> "" Then
            y = 120
            line = gJigyosyo
            x = RightMargin - CInt(e.Graphics.MeasureString(line, gfont_B10).Width)
            e.Graphics.DrawString(line, gfont_B10, Brushes.Black, x, y)
        End If

        'グリッドからの相対位置に変更


        x = Grid_x + dpi2inch(31)
        ' Unless noted otherwise, text fields use mode 1,0 of draw_textbox: they are
        ' right-aligned, and a value too wide for its box prints as "**".
        y = Grid_y + dpi2inch(32)
        line = Text1_0.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(64), dpi2inch(20), line, gfont_8_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(131)
        y = Grid_y + dpi2inch(32)
        line = Text1_1.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(41), dpi2inch(20), line, gfont_8_norm, Brushes.Black, 1, 0)


        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(223)
        line = Text2_0.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(223)
        line = Text1_2.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(336)
        line = Text2_1.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(336)
        line = Text1_3.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(400)
        line = Text2_2.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(400)
        line = Text1_4.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)


        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(511)
        line = Text2_3.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(511)
        line = Text1_5.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(575)
        line = Text2_4.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(575)
        line = Text1_6.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(639)
        line = Text2_5.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(639)
        line = Text1_7.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(757)
        line = Text2_6.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(757)
        line = Text1_8.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(876)
        line = Text2_7.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(876)
        line = Text1_9.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(91)
        y = Grid_y + dpi2inch(940)
        line = Text2_8.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(65), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(276)
        y = Grid_y + dpi2inch(940)
        line = Text1_10.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(90), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(864)
        y = Grid_y + dpi2inch(565)
        line = Text2_9.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(87), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(864)
        y = Grid_y + dpi2inch(615)
        line = Text2_10.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(87), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(723)
        line = Text2_11.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(762)
        line = Text2_12.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(800)
        line = Text2_13.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(839)
        line = Text2_14.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(877)
        line = Text2_15.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(913)
        y = Grid_y + dpi2inch(915)
        line = Text2_16.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(38), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(170)
        line = Text1_11.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(55), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)
        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(206)

        line = Text1_12.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(55), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(241)
        ' Combo1 and Combo2 print "" when nothing is selected. These values are left-aligned and
        ' wrap when too long.
        line = Combo1.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(107), dpi2inch(19), line, gfont_8_norm, Brushes.Black, 0, 1)

        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(278)
        line = Combo2.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(107), dpi2inch(19), line, gfont_8_norm, Brushes.Black, 0, 1)

        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(316)
        line = Text1_13.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(55), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(488)
        y = Grid_y + dpi2inch(352)
        ' Val reads the leading number of the text, and "0.##" drops trailing zeros; for example,
        ' "12.50" prints as "12.5", "3" as "3", and non-numeric text as "0".
        line = Format(Val(Text2_17.Text), "0.##")
        draw_textbox(e.Graphics, x, y, dpi2inch(55), dpi2inch(19), line, gfont_6_norm, Brushes.Black, 1, 0)


        '総括評価
        x = Grid_x + dpi2inch(389)
        y = Grid_y + dpi2inch(417)
        ' The free-text summary is drawn into a rectangle so it wraps. It is inset 3 units on each
        ' side, with 4 more units removed at the bottom, so it stays inside the printed box.
        e.Graphics.DrawString(gHousin, gfont_8_norm, Brushes.Black, New RectangleF(x + 3, y + 3, dpi2inch(234) - 6, dpi2inch(560) - 6 - 4))

        x = Grid_x + dpi2inch(764)
        y = Grid_y + dpi2inch(224)
        line = Label_total.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(133), dpi2inch(18), line, gfont_8_p, Brushes.Black, 1, 0)

        x = Grid_x + dpi2inch(177)
        y = Grid_y + dpi2inch(1034)
        line = Label_total_yen.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(315), dpi2inch(27), line, gfont_12_p, Brushes.Black, 1, 1)
        x = Grid_x + dpi2inch(272)
        y = Grid_y + dpi2inch(1066)
        line = Label_1_man_yen.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(220), dpi2inch(18), line, gfont_10_p, Brushes.Black, 1, 1)
        x = Grid_x + dpi2inch(272)
        y = Grid_y + dpi2inch(1086)
        line = Label_1_tsubo_yen.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(220), dpi2inch(18), line, gfont_10_p, Brushes.Black, 1, 1)

        x = Grid_x + dpi2inch(177)
        y = Grid_y + dpi2inch(1140)
        line = Label_total_co2.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(315), dpi2inch(27), line, gfont_12_p, Brushes.Black, 1, 1)
        x = Grid_x + dpi2inch(331)
        y = Grid_y + dpi2inch(1172)
        line = Label_1_man_kg.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(160), dpi2inch(18), line, gfont_10_p, Brushes.Black, 1, 1)
        x = Grid_x + dpi2inch(331)
        y = Grid_y + dpi2inch(1195)
        line = Label_1_tsubo_kg.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(160), dpi2inch(18), line, gfont_10_p, Brushes.Black, 1, 1)

        x = Grid_x + dpi2inch(534)
        y = Grid_y + dpi2inch(1047)
        line = Label_Sakugen_per.Text
        ' The brush uses the label's on-screen ForeColor, so the colour chosen for the form is
        ' carried onto the paper.
        draw_textbox(e.Graphics, x, y, dpi2inch(58), dpi2inch(23), line, gfont_B10, New SolidBrush(Label_Sakugen_per.ForeColor), 1, 0)
        x = Grid_x + dpi2inch(697)
        y = Grid_y + dpi2inch(1056)
        line = Label_sakugen_yen.Text
        ' This value uses left alignment with wrapping (0,1), so a long amount wraps instead of
        ' turning into "**".
        draw_textbox(e.Graphics, x, y, dpi2inch(285), dpi2inch(27), line, gfont_B12_p, New SolidBrush(Label_sakugen_yen.ForeColor), 0, 1)

        'picture1
        e.Graphics.DrawImage(Picture_CO2_HOME1.Image, New RectangleF(Grid_x + dpi2inch(695), Grid_y + dpi2inch(1125), dpi2inch(44), dpi2inch(44)))
        'picture2
        e.Graphics.DrawImage(Picture_CO2_HOME2.Image, New RectangleF(Grid_x + dpi2inch(752), Grid_y + dpi2inch(1125), dpi2inch(44), dpi2inch(44)))
        'picture3
        e.Graphics.DrawImage(Picture_CO2_HOME3.Image, New RectangleF(Grid_x + dpi2inch(809), Grid_y + dpi2inch(1125), dpi2inch(44), dpi2inch(44)))
        'picture4
        e.Graphics.DrawImage(Picture_CO2_HOME4.Image, New RectangleF(Grid_x + dpi2inch(866), Grid_y + dpi2inch(1125), dpi2inch(44), dpi2inch(44)))
        'picture5
        e.Graphics.DrawImage(Picture_CO2_HOME5.Image, New RectangleF(Grid_x + dpi2inch(923), Grid_y + dpi2inch(1125), dpi2inch(44), dpi2inch(44)))
        'label1
        x = Grid_x + dpi2inch(694)
        ' The label below the five icons spans from x 694 to 969, covering the icon row, which
        ' runs in 57-unit steps from 695 to 923 with 44-unit icons.
        y = Grid_y + dpi2inch(1200)
        line = Label_CO2_HOME.Text
        draw_textbox(e.Graphics, x, y, dpi2inch(275), dpi2inch(19), line, gfont_8_p_b, New SolidBrush(Label_CO2_HOME.ForeColor), 1, 1)

        'エネ推移グラフ1
        DrawEnGraph_sub(e.Graphics, Grid_x + dpi2inch(689), Grid_y + dpi2inch(318), dpi2inch(168))

        ' The summary always fits on one page.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Draws one value in a w by h box at (x,y). mode_lr 0 left-aligns and any other value
    ''' right-aligns, each with a 2-unit pad. mode_type decides what happens when the text does not
    ''' fit.
    ''' </summary>
    Private Sub draw_textbox(ByVal g As Graphics, ByVal x As Single, ByVal y As Single,
                             ByVal w As Single, ByVal h As Single, ByVal line As String,
                             ByVal fnt As Font, ByVal b As Brush, ByVal mode_lr As Integer,
                             mode_type As Integer)
        Dim off_X As Single

        Dim l_w As Single
        Dim l_h As Single
        Dim off_y As Single

        off_X = x
        l_w = g.MeasureString(line, fnt).Width
        ' Width and height are measured with the same font and Graphics used for drawing, so
        ' alignment follows the printer's measurements, not the screen's.
        l_h = g.MeasureString(line, fnt).Height

        If (mode_lr = 0) Then
            off_X = x + 2
        Else
            ' Worked example: with w=100 and a text width of 90, right alignment puts the text at
            ' x+8.
            off_X = x + w - 2 - l_w
        End If



        ' Text fits only when its width plus the 2-unit pad is at most w; a width of 99 in a
        ' 100-wide box is too wide.
        If (l_w + 2 <= w) Then
        Else
            If mode_type = 0 Then
                ' Overflow in mode_type 0 replaces the value with "**" and always right-aligns it,
                ' whatever mode_lr says.
                line = "**"
                l_w = g.MeasureString(line, fnt).Width
                l_h = g.MeasureString(line, fnt).Height
                off_X = x + w - 2 - l_w
            Else
                ' Overflow in other modes draws the full text wrapped inside the box, starting at
                ' its top, and skips the vertical centring below.
                g.DrawString(line, fnt, b, New RectangleF(x + 2, y, w, h))
                Exit Sub
            End If
        End If

        ' Centres the single line vertically; for example, h=20 and a text height of 12 put it at
        ' y+4.
        off_y = y + ((h - l_h) / 2)
        g.DrawString(line, fnt, b, off_X, off_y)
    End Sub

    Private Function dpi2inch(ByVal org As Integer) As Single
        ' Scales a coordinate from a 1024-unit layout to the printed base width, mm2inch(170.2),
        ' which is also the width of the base image; dpi2inch(512) is half that width.
        dpi2inch = org * (mm2inch(170.2) / 1024)

    End Function
    Private Function dpi2inch2(ByVal org As Integer) As Single
        ' Same scaling as dpi2inch, multiplied by 1.28 more.
        dpi2inch2 = org * (mm2inch(170.2) / 1024) * 1.28
    End Function

End Class
