' Reads and writes the tab-separated company data file in code page 932, copies grid rows back
' into the entry controls, adds or replaces rows in the input and output tables, and recalculates
' the summary pie chart and totals. The loader sets gCompany, gJigyosyo, gHousin and
' gSakugenMokuhyo, and saveDataToFile writes them back along with form, gas and grid data. The
' text-changed handlers all go through change_kantan_value. It redraws the pie first, because
' DrawEnGraph_sub recomputes the shared co2total that the totals then read.
Imports MSChart20Lib
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.IO
Imports System.math
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the file exists and every line was read without an exception. A
    ''' missing file returns False with no message.
    ''' </summary>
    Private Function loadDataFromFile_Company(ByVal fname As String) As Boolean
        ' 関数の戻り値を返す変数
        Dim result As Boolean = False

        Dim ss_line As String
        Dim ss_data(-1) As String

        If System.IO.File.Exists(fname) = True Then
            ' The header check below is skipped when gAppMode is "OLD" or the file is named
            ' datain.txt. Any other file must start with the header text that saveDataToFile
            ' writes.
            Dim temp As String = System.IO.Path.GetFileName(fname)

            'ファイルが存在する場合、ファイルがデータファイルかチェックする
            '2006/09/10
            If gAppMode = "OLD" Or temp = "datain.txt" Then
            Else
                Try
                    Dim s_cmp As String = "環境大福帳企業データ"
                    Dim s_len As Integer
                    Dim s_read As String

                    Dim fs As New System.IO.FileStream(fname, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                    ' Reads exactly as many characters as the header has, decoded with code page
                    ' 932, the same encoding the saver writes with. A shorter file or a different
                    ' start fails the comparison.
                    Dim bin As New BinaryReader(fs, System.Text.Encoding.GetEncoding(932))
                    s_len = s_cmp.Length
                    s_read = bin.ReadChars(s_len)
                    bin.Close()
                    If s_read = s_cmp Then
                        'データファイルなので、処理を進める
                    Else
                        'データファイルでないので中止
                        MsgBox("読み込もうとしているデータファイルは環境大福帳のデータでは無いようです。ご確認ください。")
                        Exit Function
                    End If
                Catch ex As Exception
                    ' Any error during the header check returns False without a message and
                    ' without touching the globals.
                    Exit Function
                End Try
            End If

            Dim sr As StreamReader = Nothing
            Try
                sr = New StreamReader(fname, System.Text.Encoding.GetEncoding(932))

                ' Each line is split on tabs and dispatched on its first field. Only NAME, HOUSIN
                ' and MOKUHO are read here. The header line and every other record type fall
                ' through unchanged.
                Do While sr.Peek() >= 0
                    ss_line = sr.ReadLine()
                    ss_data = Split(ss_line, vbTab)

                    If ss_data(0) = "NAME" Then
                        gCompany = ss_data(1)
                        ' A NAME line with fewer than three fields throws here, and the Catch
                        ' returns False. Values already read from earlier lines stay set.
                        gJigyosyo = ss_data(2)

                    ElseIf ss_data(0) = "HOUSIN" Then
                        ss_line = ""
                        ' Rejoins fields 1 onward with CRLF, undoing the saver's replacement of
                        ' line breaks by tabs: "HOUSIN<tab>A<tab>B" becomes "A", CRLF, "B".
                        For j = 1 To ss_data.GetLength(0) - 1
                            If j > 1 Then
                                ss_line += vbCrLf
                            End If
                            ss_line += ss_data(j)
                        Next
                        gHousin = ss_line

                        ' 2017/01/17 追加
                    ElseIf ss_data(0) = "MOKUHO" Then
                        ' An empty value leaves gSakugenMokuhyo unchanged. The leading space that
                        ' Str() writes, as in " 10", still passes IsNumeric, and CInt gives 10.
                        If ss_data(1) = vbNullString Then
                        ElseIf IsNumeric(ss_data(1)) = True Then
                            gSakugenMokuhyo = CInt(ss_data(1))
                        End If
                    End If
                    Erase ss_data
                Loop

                sr.Close()

            Catch ex As Exception
                '読み込みエラーの時は、企業名は空欄の状態
                result = False
                Exit Function
            Finally
                If sr IsNot Nothing Then sr.Close()
            End Try

            result = True
        End If
        Return result
    End Function
    ''' <summary>
    ''' Writes the header line, then the NAME, COMPANY, HOUSIN and MOKUHO records, the GAS records
    ''' with an optional GASEDIT marker, and finally the IN and OUT rows, in that order. The loader
    ''' above reads only part of these records.
    ''' </summary>
    Private Function saveDataToFile(ByVal fname As String) As Boolean
        ' 関数の戻り値を返す変数
        Dim result As Boolean = True

        Dim i As Integer
        Dim ss As String

        '2008/03/04
        '企業情報が未入力なら警告、データを保存しない
        If gCompany = vbNullString Or gCompany = "" Then
            result = False
            MessageBox.Show("企業情報を入力してください。", "データ保存", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf fname = "" Then
            result = False
            MsgBox("データが保存できませんでした")

        Else
            Dim sr As StreamWriter = Nothing
            Try
                ' The False argument overwrites any existing file. The first line is the header
                ' that loadDataFromFile_Company checks for.
                sr = New StreamWriter(fname, False, System.Text.Encoding.GetEncoding(932))
                sr.WriteLine("環境大福帳企業データ")
                Dim k As Integer = Combo1.SelectedIndex
                Dim renketu_ban As Integer = Combo2.SelectedIndex
                Dim k_window As String = ""

                Dim renketu_ken As String = ""
                ' SelectedIndex is -1 when nothing is chosen, so the COMPANY record then carries
                ' empty fields for these two combos.
                If k > -1 Then
                    k_window = Combo1.Items(k).ToString
                End If

                If renketu_ban > -1 Then
                    renketu_ken = Combo2.Items(renketu_ban).ToString
                End If


                ss = "NAME" & vbTab & gCompany & vbTab & gJigyosyo
                sr.WriteLine(ss)

                '延床
                setNobeYuka()

                'グラフウィンドウ、延床等の保存
                ss = "COMPANY" & vbTab & Text1_11.Text & vbTab & Text1_12.Text & vbTab & k_window & vbTab & renketu_ken & vbTab & _
                        Text1_13.Text & vbTab & Text2_17.Text
                ' setNobeYuka has already run before this record is built. The fields follow in
                ' this order: Text1_11, Text1_12, the Combo1 text, the Combo2 text, Text1_13,
                ' Text2_17.
                sr.WriteLine(ss)

                ss = "HOUSIN" & vbTab & gHousin
                ' Every line break in gHousin becomes a tab so the record stays on one line. The
                ' loader joins the fields back with CRLF, so a lone CR or LF also comes back as
                ' CRLF.
                ss = Replace(ss, vbCrLf, vbTab)
                ss = Replace(ss, Chr(13), vbTab)
                ss = Replace(ss, Chr(10), vbTab)

                sr.WriteLine(ss)

                ' Str() puts a leading space before non-negative numbers, which the loader's
                ' IsNumeric check accepts.
                ss = "MOKUHO" & vbTab & Str(gSakugenMokuhyo)
                sr.WriteLine(ss)

                'ガス
                For i = 0 To gGasCount - 1
                    ' The first gas entry is written with three values only. Later entries also
                    ' carry year and month.
                    If i = 0 Then
                        ss = "GAS" & vbTab & gGasDatas(0).netsu & vbTab & gGasDatas(0).tani & vbTab & gGasDatas(0).value
                    Else
                        ss = "GAS" & vbTab & gGasDatas(i).netsu & vbTab & gGasDatas(i).tani & vbTab & gGasDatas(i).value _
                                & vbTab & gGasDatas(i).year & vbTab & gGasDatas(i).month
                    End If
                    sr.WriteLine(ss)
                Next

                ' The GASEDIT marker line is written when gas data was edited or more than one gas
                ' entry exists.
                If gGasEdited Or gGasCount > 1 Then
                    ss = "GASEDIT"
                    sr.WriteLine(ss)
                End If

                Dim gokei As Integer

                gokei = dataTableIn.Rows.Count
                ' Each input row is written as seven tab-separated cells read from MSFlexGrid1 by
                ' (row, column). The row count comes from dataTableIn.
                For i = 0 To gokei - 1
                    ss = "IN" & vbTab & MSFlexGrid1(i, 0) & vbTab & MSFlexGrid1(i, 1) & vbTab & MSFlexGrid1(i, 2) & vbTab _
                        & MSFlexGrid1(i, 3) & vbTab & MSFlexGrid1(i, 4) & vbTab & MSFlexGrid1(i, 5) & vbTab & MSFlexGrid1(i, 6)
                    sr.WriteLine(ss)
                Next

                gokei = dataTableOut.Rows.Count
                ' Output rows carry five cells each, counted from dataTableOut.
                For i = 0 To gokei - 1
                    ss = "OUT" & vbTab & MSFlexGrid2(i, 0) & vbTab & MSFlexGrid2(i, 1) & vbTab & MSFlexGrid2(i, 2) & vbTab _
                        & MSFlexGrid2(i, 3) & vbTab & MSFlexGrid2(i, 4)
                    sr.WriteLine(ss)
                Next

                sr.Close()
            Catch Ex As Exception
                MessageBox.Show("An error occurred printing the file - " & Ex.Message)
            Finally
                If sr IsNot Nothing Then sr.Close()
            End Try

        End If
        Return result

    End Function


    ''' <summary>
    ''' Copies the selected input row back into the entry controls. Column 0 goes to the date picker
    ''' and column 1 to Label_IN. Column 2 picks the toggle button whose Get_IN(0 to 8) name
    ''' matches. Column 3 goes to Text2_20 and column 6 to Text1_20.
    ''' </summary>
    Private Sub MSFlexGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSFlexGrid1.CurrentCellChanged
        If dataTableIn.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim i As Integer
        Dim gyou As Integer = MSFlexGrid1.CurrentCell.RowNumber
        Dim ss As String

        ' Rows whose first cell is not a date are ignored, which also keeps the CDate below from
        ' throwing.
        If Not IsDate(MSFlexGrid1(gyou, 0)) Then
            Exit Sub
        End If
        DTPicker1.Value = CDate(MSFlexGrid1(gyou, 0))
        Label_IN.Text = MSFlexGrid1(gyou, 1)
        ss = MSFlexGrid1(gyou, 2)
        ' There is no early exit, so every index whose name matches gets ToggleBtnIn_Click.
        For i = 0 To 8
            If Get_IN(i) = ss Then
                Call ToggleBtnIn_Click(i)
            End If
        Next
        Text2_20.Text = MSFlexGrid1(gyou, 3)
        ' CInt rounds to the nearest integer with ties to even, so "12.6" shows as 13 and "12.5"
        ' as 12.
        ss = CStr(CInt(MSFlexGrid1(gyou, 6)))
        Text1_20.Text = ss
        MSFlexGrid1.Select(gyou)

        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Works like the input handler for output rows. It uses Get_OUT(0 to 7) for the button and
    ''' Text2_21 for the amount, and has no value column.
    ''' </summary>
    Private Sub MSFlexGrid2_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSFlexGrid2.CurrentCellChanged
        If dataTableOut.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim i As Integer
        Dim gyou As Integer = MSFlexGrid2.CurrentCell.RowNumber
        Dim ss As String

        If Not IsDate(MSFlexGrid2(gyou, 0)) Then
            Exit Sub
        End If
        DTPicker2.Value = CDate(MSFlexGrid2(gyou, 0))
        Label_OUT.Text = MSFlexGrid2(gyou, 1)

        ss = MSFlexGrid2(gyou, 2)
        For i = 0 To 7
            If Get_OUT(i) = ss Then
                Call ToggleBtnOut_Click(i)
            End If
        Next
        Text2_21.Text = MSFlexGrid2(gyou, 3)
        MSFlexGrid2.Select(gyou)
        Timer2.Start()
    End Sub
    ''' <summary>
    ''' Adds an input row dated the first day of month fm in year fy. Category and unit come from
    ''' getCategory and getUnit. The amount is stored as "0.00", co2 per unit as "0.0" and the raw
    ''' co2 last.
    ''' </summary>
    Private Sub myAddDataIN(ByVal hinmei As String, ByVal usetu As Double, ByVal co2 As Double, _
                            ByVal fy As String, ByVal fm As String, Optional ByVal flag As Boolean = False)
        ' The month is padded to two digits, so fm "3" becomes "03" and the string ends in
        ' "/03/01".
        Dim ff As String = fy & "/" & Format(CInt(CStr(fm)), "00") & "/01"
        ' Any failure, such as a string CDate cannot read, is swallowed and no row is added.
        ' Example of column 5: usetu 100 and co2 250 give "2.5".
        Try
            dataTableIn.Rows.Add(CDate(ff), getCategory(hinmei), hinmei, _
                Format(usetu, "0.00"), getUnit(hinmei), Format(co2 / usetu, "0.0"), co2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites columns 3, 5 and 6 of the first input row whose date falls in year fy and month
    ''' fm and whose item name equals hinmei. With no match, nothing changes.
    ''' </summary>
    Private Sub myRepDataIN(ByVal hinmei As String, ByVal usetu As Double, ByVal co2 As Double, _
                            ByVal fy As String, ByVal fm As String)
        Dim ka_hinmei As String
        Dim ka_usetu As String
        Dim ka_co2 As String
        Dim ka_value As Integer

        Try
            ka_hinmei = hinmei
            ka_usetu = Format(usetu, "0.00")
            ka_co2 = Format(((co2) / usetu), "0.0")
            ' Assigning the Double to an Integer rounds with ties to even, so a co2 of 12.5 is
            ' stored as 12.
            ka_value = co2
        Catch ex As Exception
        End Try

        Try
            Dim num As Integer = dataTableIn.Rows.Count - 1
            For k = 0 To num
                ' A cell 0 that cannot convert to a Date throws, and the Catch ends the search
                ' with no change.
                Dim t_year As Date = MSFlexGrid1(k, 0)
                Dim t_hinmei As String = MSFlexGrid1(k, 2)
                If t_year.Year = CInt(fy) And t_year.Month = CInt(fm) And t_hinmei = ka_hinmei Then
                    MSFlexGrid1(k, 3) = ka_usetu
                    MSFlexGrid1(k, 5) = ka_co2
                    MSFlexGrid1(k, 6) = ka_value
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds an output row the same way as myAddDataIN, with five columns and the unit always "Kg".
    ''' </summary>
    Private Sub myAddDataOUT(ByVal hinmei As String, ByVal usetu As Double, _
                            ByVal fy As String, ByVal fm As String, Optional ByVal flag As Boolean = False)
        '2006.04.08
        Dim ff As String = fy & "/" & Format(CInt(CStr(fm)), "00") & "/01"
        Try
            dataTableOut.Rows.Add(CDate(ff), getCategory(hinmei), hinmei, _
              Format(usetu, "0.00"), "Kg")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites only the amount in column 3 of the first output row matching year, month and item
    ''' name.
    ''' </summary>
    Private Sub myRepDataOUT(ByVal hinmei As String, ByVal usetu As Double, _
                        ByVal fy As String, ByVal fm As String)
        Dim ka_hinmei As String
        Dim ka_usetu As String

        Try
            ka_hinmei = hinmei
            ka_usetu = Format(usetu, "0.00")
        Catch ex As Exception
        End Try

        Try
            Dim num As Integer = dataTableOut.Rows.Count - 1
            For k = 0 To num
                Dim t_year As Date = MSFlexGrid2(k, 0)
                Dim t_hinmei As String = MSFlexGrid2(k, 2)
                If t_year.Year = CInt(fy) And t_year.Month = CInt(fm) And t_hinmei = ka_hinmei Then
                    MSFlexGrid2(k, 3) = ka_usetu
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns 0 when chk_single rejects the box's text. Otherwise hinmei_co2 converts the number
    ''' using the input item name at index num and the given year and month.
    ''' </summary>
    Private Function text2co2in(ByVal a As TextBox, ByVal num As Integer, ByVal gasY As String, ByVal gasM As String) As Double
        Dim result As Double = 0
        If chk_single(a.Text) = True Then
            result = hinmei_co2(Get_IN(num), CDbl(a.Text), gasY, gasM)
        End If
        text2co2in = result
    End Function
    Private Sub Picture1_Paint(ByVal o As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawEnGraph()
    End Sub
    ''' <summary>
    ''' Draws into the bitmap held by Picture1.Image, not onto the control, with a 15-pixel margin.
    ''' The diameter is the control height minus 30, so a height of 230 gives 200. Nothing is drawn
    ''' when the box has no image.
    ''' </summary>
    Private Sub DrawEnGraph()
        Dim y As Long, han As Long

        If Picture1.Image Is Nothing Then Exit Sub

        Dim g As Graphics = Graphics.FromImage(Picture1.Image)


        ' グラフのスケール
        Dim x As Long = 15
        y = 15

        han = Picture1.Height - y * 2

        Call DrawEnGraph_sub(g, x, y, han)
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Reads six CO2 values from Text2_0 to Text2_5 into CarbonDioxideLevels and sums them into
    ''' co2total, the field change_kantan_value reads right after this runs.
    ''' </summary>
    Private Sub DrawEnGraph_sub(ByVal g As Graphics, ByVal X As Long, ByVal y As Long, _
                                ByVal han As Long)
        Dim br As Brush, pieColor As Color, co2lv As Integer
        Dim n As Integer, m As Integer
        Dim arc1 As Double, allarc As Double, c As Double
        Dim co2temp(20) As Double, co2color(20) As Color, obj_qsort As New myCommon

        co2lv = 0

        CarbonDioxideLevels(0) = text2co2in(Text2_0, 0, now_kantan_Y, now_kantan_M)
        CarbonDioxideLevels(1) = text2co2in(Text2_1, 1, now_kantan_Y, now_kantan_M)
        CarbonDioxideLevels(2) = text2co2in(Text2_2, 2, now_kantan_Y, now_kantan_M)
        CarbonDioxideLevels(3) = text2co2in(Text2_3, 3, now_kantan_Y, now_kantan_M)
        CarbonDioxideLevels(4) = text2co2in(Text2_4, 4, now_kantan_Y, now_kantan_M)
        CarbonDioxideLevels(5) = text2co2in(Text2_5, 5, now_kantan_Y, now_kantan_M)

        For m = 0 To 5
            ' co2lv counts the positive values, which decides between one full disc and separate
            ' slices.
            If CarbonDioxideLevels(m) > 0 Then co2lv += 1
        Next

        co2total = 0
        Dim LP As Integer
        For LP = 0 To 5
            co2total += CarbonDioxideLevels(LP)
        Next

        ' 背景のリセット
        g.FillPie(Brushes.White, CInt(X), CInt(y), CInt(han), CInt(han), 0, 360)
        ' グラフの円弧
        g.DrawEllipse(Pens.Black, CInt(X), CInt(y), CInt(han), CInt(han))

        ' The circle is cleared and outlined before this check, so a zero total leaves an empty
        ' outlined circle.
        If co2total = 0 Then
            Exit Sub
        End If

        ' With exactly one positive value, the whole disc takes that item's colour from getColor.
        If co2lv = 1 Then
            For m = 0 To 5
                If CarbonDioxideLevels(m) <> 0 Then
                    pieColor = getColor(m)
                    br = New SolidBrush(pieColor)
                    g.FillPie(br, CInt(X), CInt(y), CInt(han), CInt(han), 0, 360)
                    br.Dispose()
                    g.DrawEllipse(Pens.Black, CInt(X), CInt(y), CInt(han), CInt(han))
                    Exit For
                End If
            Next
        Else
            For m = 0 To 5
                co2temp(m) = CarbonDioxideLevels(m)
            Next m
            ' The sort works on a copy so CarbonDioxideLevels keeps its item order. Colours are
            ' then matched back by value: each sorted value takes the colour of the last item
            ' index holding an equal value.
            obj_qsort.qsort(co2temp, 0, 5)

            For m = 0 To 5
                For n = 0 To 5
                    If co2temp(m) = CarbonDioxideLevels(n) Then
                        co2color(m) = getColor(n)
                    End If
                Next
            Next

            ' GDI+ angles run clockwise from the positive x axis, so -90 starts the first slice at
            ' the top.
            allarc = -90.0

            For m = 0 To 5
                c = co2temp(m)
                pieColor = co2color(m)
                If c <> 0 Then
                    br = New SolidBrush(pieColor)
                    ' Each sweep is the value's share of 360 degrees. Values 300 and 100 give a
                    ' total of 400 and sweeps of 270 and 90. The start angle accumulates
                    ' unrounded, while the drawn angles are rounded by CInt.
                    arc1 = c * 360 / co2total
                    g.FillPie(br, CInt(X), CInt(y), CInt(han), CInt(han), CInt(allarc), CInt(arc1))
                    br.Dispose()
                    g.DrawPie(Pens.Black, CInt(X), CInt(y), CInt(han), CInt(han), CInt(allarc), CInt(arc1))
                    allarc = allarc + arc1
                End If
            Next
        End If
    End Sub
    Private Sub Text1_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1_2.TextChanged, _
                        Text1_3.TextChanged, Text1_4.TextChanged, Text1_5.TextChanged, Text1_6.TextChanged, Text1_7.TextChanged, _
                        Text1_8.TextChanged, Text1_9.TextChanged, Text1_10.TextChanged, Text1_11.TextChanged, Text1_12.TextChanged

        Call change_kantan_value()

    End Sub
    ''' <summary>
    ''' Redraws the pie first because that step recomputes co2total, which every figure below reads.
    ''' Invalidate then repaints the picture box.
    ''' </summary>
    Private Sub change_kantan_value()

        Dim co2total_tmp As Double
        DrawEnGraph()
        Picture1.Invalidate()

        '活動計
        co2total_tmp = co2total
        Label_total.Text = Format(co2total_tmp, "#,##0.0")

        '2016/12/08 追加
        Label_total_co2.Text = Format(co2total_tmp, "#,##0.0") & " Kg"

        '世帯
        Dim co2_home As Double = co2total / 420.45
        ' co2total is divided by the fixed 420.45 and shown with at most one decimal place.
        Dim home_num As Integer

        Label_CO2_HOME.Text = Format(co2_home, "#,##0.#") & " 世帯分"

        ' All five house pictures are reset to their off images, then only the one numbered by
        ' get_house is switched on. Any result outside 1 to 5 leaves all five off.
        home_num = get_house(co2_home)
        Picture_CO2_HOME1.Image = getBMPfromRes("house1_off.bmp")
        Picture_CO2_HOME2.Image = getBMPfromRes("house2_off.bmp")
        Picture_CO2_HOME3.Image = getBMPfromRes("house3_off.bmp")
        Picture_CO2_HOME4.Image = getBMPfromRes("house4_off.bmp")
        Picture_CO2_HOME5.Image = getBMPfromRes("house5_off.bmp")
        If home_num = 1 Then
            Picture_CO2_HOME1.Image = getBMPfromRes("house1.bmp")
        ElseIf home_num = 2 Then
            Picture_CO2_HOME2.Image = getBMPfromRes("house2.bmp")
        ElseIf home_num = 3 Then
            Picture_CO2_HOME3.Image = getBMPfromRes("house3.bmp")
        ElseIf home_num = 4 Then
            Picture_CO2_HOME4.Image = getBMPfromRes("house4.bmp")
        ElseIf home_num = 5 Then
            Picture_CO2_HOME5.Image = getBMPfromRes("house5.bmp")
        End If

        '2016/12/08 変更 Label_CO2_2
        Call label_per_draw()

        ' y_all sums Text1_2 to Text1_10. y_co2 holds the part from Text1_8, Text1_9 and Text1_10,
        ' which the reduction figure below leaves out.
        Dim y_all As Long = 0
        Dim y_co2 As Long = 0

        y_all = y_all + get_yen(Text1_2.Text)
        y_all = y_all + get_yen(Text1_3.Text)
        y_all = y_all + get_yen(Text1_4.Text)
        y_all = y_all + get_yen(Text1_5.Text)
        y_all = y_all + get_yen(Text1_6.Text)
        y_all = y_all + get_yen(Text1_7.Text)
        y_all = y_all + get_yen(Text1_8.Text)
        y_all = y_all + get_yen(Text1_9.Text)
        y_all = y_all + get_yen(Text1_10.Text)

        '環境部門
        y_co2 = y_co2 + get_yen(Text1_8.Text)
        y_co2 = y_co2 + get_yen(Text1_9.Text)
        y_co2 = y_co2 + get_yen(Text1_10.Text)

        Label_total_yen.Text = "\ " & Format(y_all, "#,##0")

        Label_1_man_kg.Text = "0.0 Kg"
        Label_1_man_yen.Text = "\ 0"

        ' These labels default to zero and are divided only when Text1_11 is a positive number, so
        ' there is never a division by zero. Text2_17 below works the same way.
        If IsNumeric(Text1_11.Text) AndAlso Val(Text1_11.Text) > 0 Then
            Label_1_man_kg.Text = Format(co2total_tmp / (Val(Text1_11.Text)), "#,##0.0") & " Kg"
            Label_1_man_yen.Text = "\ " & Format(y_all / (Val(Text1_11.Text)), "#,##0")
        End If

        Label_1_tsubo_kg.Text = "0.0 Kg"
        Label_1_tsubo_yen.Text = "\ 0"

        If IsNumeric(Text2_17.Text) AndAlso Val(Text2_17.Text) > 0 Then
            Label_1_tsubo_kg.Text = Format(co2total_tmp / (Val(Text2_17.Text)), "#,##0.0") & " Kg"
            Label_1_tsubo_yen.Text = "\ " & Format(y_all / (Val(Text2_17.Text)), "#,##0")
        End If

        ' The percentage defaults to 5 and is replaced by gSakugenMokuhyo when that is non-zero.
        ' Example: y_all 100000 and y_co2 20000 at 5 percent give 80000 × 5 / 100 = 4000.
        Dim sakugenRatio As String = CStr(gSakugenMokuhyo)
        Label_Sakugen_per.Text = "5"
        Label_sakugen_yen.Text = "\ " & Format((((y_all - y_co2) * 5) / 100), "#,##0") & " の削減"


        If IsNumeric(sakugenRatio) = True AndAlso CInt(sakugenRatio) <> 0 Then
            Label_Sakugen_per.Text = sakugenRatio
            Label_sakugen_yen.Text = "\ " & Format(((y_all - y_co2) * CDbl(sakugenRatio)) / 100, "#,##0") & " の削減"
        End If

    End Sub
    ''' <summary>
    ''' Returns 0 for any text chk_integer rejects, so blank boxes add nothing to the totals.
    ''' </summary>
    Private Function get_yen(ByVal input_yen As String) As Integer
        Dim result As Integer = 0

        If chk_integer(input_yen) = True Then
            result = CInt(input_yen)
        End If

        Return result
    End Function
    Private Sub Text1_KeyPress(ByVal o As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1_1.KeyPress, Text1_0.KeyPress, Text1_2.KeyPress, Text1_3.KeyPress, _
                      Text1_4.KeyPress, Text1_5.KeyPress, Text1_6.KeyPress, Text1_7.KeyPress, Text1_8.KeyPress, Text1_9.KeyPress, _
                      Text1_10.KeyPress, Text1_11.KeyPress, Text1_12.KeyPress, Text1_13.KeyPress, Text1_20.KeyPress
        ' Only digits and backspace (Chr(8)) get through. Every other key is marked handled and
        ' dropped.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Text2_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2_1.TextChanged, Text2_0.TextChanged, Text2_2.TextChanged, Text2_3.TextChanged, Text2_4.TextChanged, Text2_5.TextChanged, Text2_6.TextChanged, Text2_7.TextChanged, Text2_8.TextChanged, Text2_17.TextChanged, Text2_9.TextChanged, Text2_10.TextChanged, Text2_11.TextChanged, Text2_12.TextChanged, Text2_13.TextChanged, Text2_14.TextChanged, Text2_15.TextChanged, Text2_16.TextChanged

        Call change_kantan_value()

    End Sub
    Private Sub Text2_KeyPress(ByVal o As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text2_1.KeyPress, Text2_0.KeyPress, Text2_2.KeyPress, Text2_3.KeyPress, _
              Text2_4.KeyPress, Text2_5.KeyPress, Text2_6.KeyPress, Text2_7.KeyPress, Text2_8.KeyPress, Text2_17.KeyPress, _
              Text2_9.KeyPress, Text2_10.KeyPress, Text2_11.KeyPress, Text2_12.KeyPress, Text2_13.KeyPress, Text2_14.KeyPress, Text2_15.KeyPress, Text2_16.KeyPress, Text2_20.KeyPress, Text2_21.KeyPress
        ' Same filter as Text1_KeyPress, but the decimal point is also allowed.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(8) And e.KeyChar <> (".") Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the selected items of the range combos. When swap_from_to_one or swap_from_to returns
    ''' True, makeYMcombo(30) or makeYMcombo(31) rebuilds the lists. Syukei(0, 0) runs last.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '２つのコンボの選択ボックス
        If ComboBox1.Items.Count > 0 Then
            ' The selections are read before makeYMcombo can rebuild the lists.
            save_combo_one_from = ComboBox1.SelectedItem.ToString
        End If
        If ComboBox1.Items.Count > 0 Then
            save_combo_one_to = ComboBox2.SelectedItem.ToString
        End If
        '始/終
        If swap_from_to_one() = True Then
            makeYMcombo(30)
        End If
        '4つのコンボの選択ボックス
        If ComboBox3.Items.Count > 0 Then
            save_combo_multi_from = ComboBox3.SelectedItem.ToString
        End If
        If ComboBox1.Items.Count > 0 Then
            save_combo_multi_to = ComboBox4.SelectedItem.ToString
        End If
        '始/終
        If swap_from_to() = True Then
            makeYMcombo(31)
        End If
        Call Syukei(0, 0)
    End Sub
    ''' <summary>
    ''' Same sequence as Button1_Click, ending with Syukei(1, 1) instead.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        if ComboBox1.Items.Count > 0 then save_combo_one_from = ComboBox1.SelectedItem.ToString
        if ComboBox2.Items.Count > 0 then save_combo_one_to = ComboBox2.SelectedItem.ToString
        If swap_from_to_one() = True Then
            makeYMcombo(30)
        End If
        If ComboBox3.Items.Count > 0 Then
            save_combo_multi_from = ComboBox3.SelectedItem.ToString
        End If
        If ComboBox1.Items.Count > 0 Then
            save_combo_multi_to = ComboBox4.SelectedItem.ToString
        End If
        If swap_from_to() = True Then
            makeYMcombo(31)
        End If
        Call Syukei(1, 1)
    End Sub

End Class
