' Computes period totals and monthly averages for the form's IN and OUT items, then writes them to
' three groups of labels and matching save arrays. Syukei picks one group by mode. Two ComboBox
' pairs give a month range whose per-item sums are divided by the number of entries selected,
' while mode 2 divides all-data sums by the months between the oldest and newest data. Every sum
' comes from kobetu_syukei, which scans MSFlexGrid1 for IN items or MSFlexGrid2 for OUT items and
' keeps rows whose first column parses as a date in the wanted year and month. The CO2 variants
' weight each month by get_Keisu, and kobetu_syukei_cnt counts matching rows for the item tied to
' a TextBox.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' s_mode 0 fills the Label_tou groups and save_kaku arrays, 1 fills the Label_sen groups and
    ''' save_tai arrays, and 2 fills the Label_rui groups and save_avg arrays; any other value only
    ''' redraws. obj is not read here. Slots 0-8 hold IN items and slots 9-16 hold OUT items. Slots
    ''' 0-5 also carry a CO2 value, slot 17 holds the CO2 total, and slots 18 and 19 hold that total
    ''' divided by Text1_11 and by Text2_17.
    ''' </summary>
    Private Sub Syukei(ByVal s_mode As Integer, obj As Integer)
        Dim ichi As String
        Dim cnt As Integer
        Dim i As Integer
        ' Each array maps a slot index to a label so the loops below can write by index. The CO2
        ' and out_avg arrays fill only slots 0-5 and 17-19, the only slots those groups use, and
        ' their other entries stay Nothing.
        Dim L_in(20) As Label
        Dim L_out(20) As Label
        Dim L_in_CO2(20) As Label
        Dim L_out_CO2(20) As Label
        Dim L_in_avg(20) As Label
        Dim L_out_avg(20) As Label

        L_in(0) = Label_tou1_0
        L_in(1) = Label_tou1_1
        L_in(2) = Label_tou1_2
        L_in(3) = Label_tou1_3
        L_in(4) = Label_tou1_4
        L_in(5) = Label_tou1_5
        L_in(6) = Label_tou1_6
        L_in(7) = Label_tou1_7
        L_in(8) = Label_tou1_8
        L_in(9) = Label_tou1_9
        L_in(10) = Label_tou1_10
        L_in(11) = Label_tou1_11
        L_in(12) = Label_tou1_12
        L_in(13) = Label_tou1_13
        L_in(14) = Label_tou1_14
        L_in(15) = Label_tou1_15
        L_in(16) = Label_tou1_16

        L_in_CO2(0) = Label_tou2_0
        L_in_CO2(1) = Label_tou2_1
        L_in_CO2(2) = Label_tou2_2
        L_in_CO2(3) = Label_tou2_3
        L_in_CO2(4) = Label_tou2_4
        L_in_CO2(5) = Label_tou2_5
        L_in_CO2(17) = Label_tou2_17
        L_in_CO2(18) = Label_tou2_18
        L_in_CO2(19) = Label_tou2_19

        L_out(0) = Label_sen0_0
        L_out(1) = Label_sen0_1
        L_out(2) = Label_sen0_2
        L_out(3) = Label_sen0_3
        L_out(4) = Label_sen0_4
        L_out(5) = Label_sen0_5
        L_out(6) = Label_sen0_6
        L_out(7) = Label_sen0_7
        L_out(8) = Label_sen0_8
        L_out(9) = Label_sen0_9
        L_out(10) = Label_sen0_10
        L_out(11) = Label_sen0_11
        L_out(12) = Label_sen0_12
        L_out(13) = Label_sen0_13
        L_out(14) = Label_sen0_14
        L_out(15) = Label_sen0_15
        L_out(16) = Label_sen0_16

        L_out_CO2(0) = Label_sen1_0
        L_out_CO2(1) = Label_sen1_1
        L_out_CO2(2) = Label_sen1_2
        L_out_CO2(3) = Label_sen1_3
        L_out_CO2(4) = Label_sen1_4
        L_out_CO2(5) = Label_sen1_5
        L_out_CO2(17) = Label_sen1_17
        L_out_CO2(18) = Label_sen1_18
        L_out_CO2(19) = Label_sen1_19

        L_in_avg(0) = Label_rui0_0
        L_in_avg(1) = Label_rui0_1
        L_in_avg(2) = Label_rui0_2
        L_in_avg(3) = Label_rui0_3
        L_in_avg(4) = Label_rui0_4
        L_in_avg(5) = Label_rui0_5
        L_in_avg(6) = Label_rui0_6
        L_in_avg(7) = Label_rui0_7
        L_in_avg(8) = Label_rui0_8
        L_in_avg(9) = Label_rui0_9
        L_in_avg(10) = Label_rui0_10
        L_in_avg(11) = Label_rui0_11
        L_in_avg(12) = Label_rui0_12
        L_in_avg(13) = Label_rui0_13
        L_in_avg(14) = Label_rui0_14
        L_in_avg(15) = Label_rui0_15
        L_in_avg(16) = Label_rui0_16

        L_out_avg(0) = Label_rui1_0
        L_out_avg(1) = Label_rui1_1
        L_out_avg(2) = Label_rui1_2
        L_out_avg(3) = Label_rui1_3
        L_out_avg(4) = Label_rui1_4
        L_out_avg(5) = Label_rui1_5
        L_out_avg(17) = Label_rui1_17
        L_out_avg(18) = Label_rui1_18
        L_out_avg(19) = Label_rui1_19

        Dim count As Integer
        Dim h_name As String
        ' result accumulates the CO2 values of IN slots 0-5 and becomes slot 17; it starts at 0,
        ' so a mode that finds no data shows 0 there.
        Dim result As Double = 0.0#
        Dim work_Val_tmp As Double
        Dim work_Val_tmp_C As Double
        Select Case s_mode
            Case 0 '↓★->実物積上
                For i = 0 To 19
                    ' Reset first so slots skipped below (CO2 slots 6-16, or 18 and 19 when the
                    ' divisor is invalid) hold 0 rather than a previous run's value.
                    save_kaku_1(i) = 0.0#
                    save_kaku_2(i) = 0.0#
                Next i

                ' Orders the two selections so ichi is the one with the lower index. cnt is the
                ' number of entries from one to the other inclusive: indexes 2 and 5 give cnt 4 in
                ' either order, and that count divides every sum below.
                If ComboBox1.SelectedIndex <= ComboBox2.SelectedIndex Then
                    ichi = ComboBox1.SelectedItem
                    h_name = ComboBox2.SelectedItem
                    cnt = ComboBox2.SelectedIndex - ComboBox1.SelectedIndex + 1
                Else
                    ichi = ComboBox2.SelectedItem
                    h_name = ComboBox1.SelectedItem
                    cnt = ComboBox1.SelectedIndex - ComboBox2.SelectedIndex + 1
                End If

                For i = 0 To 9 - 1
                    ' Sums the item over the whole selected range, then divides by cnt to give a
                    ' per-entry average.
                    work_Val_tmp = kobetu_syukei_hani(ichi, h_name, Get_IN(i))
                    work_Val_tmp = work_Val_tmp / cnt
                    L_in(i).Text = Format(work_Val_tmp, "#,##0.0")
                    save_kaku_1(i) = work_Val_tmp

                    ' Only the first six IN items get a CO2 value, and their averages add up into
                    ' result.
                    If i < 6 Then
                        work_Val_tmp_C = kobetu_syukei_hani_CO2(ichi, h_name, Get_IN(i))
                        work_Val_tmp_C = work_Val_tmp_C / cnt
                        result += work_Val_tmp_C
                        L_in_CO2(i).Text = Format(work_Val_tmp_C, "#,##0.0")
                        save_kaku_2(i) = work_Val_tmp_C
                    End If
                Next i

                For i = 0 To 8 - 1
                    ' OUT items are placed after the nine IN items, in slots 9-16.
                    work_Val_tmp = kobetu_syukei_hani(ichi, h_name, Get_OUT(i))
                    work_Val_tmp = work_Val_tmp / cnt '平均計算

                    L_in(i + 9).Text = Format(work_Val_tmp, "#,##0.0")
                    save_kaku_1(i + 9) = work_Val_tmp
                Next i

                L_in_CO2(17).Text = Format(result, "#,##0.0")
                save_kaku_2(17) = result

                ' Shows 0 unless Text1_11 holds a positive number; otherwise the slot shows result
                ' divided by it, e.g. result 120.0 and 40 give 3.0.
                L_in_CO2(18).Text = "0"
                If IsNumeric(Text1_11.Text) Then
                    If Val(Text1_11.Text) > 0 Then
                        L_in_CO2(18).Text = Format(result / Val(Text1_11.Text), "#,##0.0")
                        save_kaku_2(18) = result / Val(Text1_11.Text)
                    End If
                End If

                L_in_CO2(19).Text = "0"
                ' Same rule with Text2_17 for slot 19; a zero, negative or non-numeric entry
                ' leaves the slot at 0 and avoids division by zero.
                If IsNumeric(Text2_17.Text) Then
                    If Val(Text2_17.Text) > 0 Then
                        L_in_CO2(19).Text = Format(result / Val(Text2_17.Text), "#,##0.0")
                        save_kaku_2(19) = result / Val(Text2_17.Text)
                    End If
                End If
                '↑★->実物積上
            Case 1  '↓★->体験積上
                ' Same steps as mode 0, using ComboBox3 and ComboBox4, the Label_sen groups and
                ' the save_tai arrays.
                For i = 0 To 19
                    save_tai_1(i) = 0.0#
                    save_tai_2(i) = 0.0#
                Next i

                If ComboBox3.SelectedIndex <= ComboBox4.SelectedIndex Then
                    ichi = ComboBox3.SelectedItem
                    h_name = ComboBox4.SelectedItem
                    cnt = ComboBox4.SelectedIndex - ComboBox3.SelectedIndex + 1
                Else
                    ichi = ComboBox4.SelectedItem
                    h_name = ComboBox3.SelectedItem
                    cnt = ComboBox3.SelectedIndex - ComboBox4.SelectedIndex + 1
                End If

                For i = 0 To 9 - 1
                    work_Val_tmp = kobetu_syukei_hani(ichi, h_name, Get_IN(i))
                    work_Val_tmp = work_Val_tmp / cnt
                    L_out(i).Text = Format(work_Val_tmp, "#,##0.0")
                    save_tai_1(i) = work_Val_tmp

                    If i < 6 Then
                        work_Val_tmp_C = kobetu_syukei_hani_CO2(ichi, h_name, Get_IN(i))
                        work_Val_tmp_C = work_Val_tmp_C / cnt
                        result += work_Val_tmp_C
                        L_out_CO2(i).Text = Format(work_Val_tmp_C, "#,##0.0")
                        save_tai_2(i) = work_Val_tmp_C
                    End If
                Next i

                For i = 0 To 8 - 1
                    work_Val_tmp = kobetu_syukei_hani(ichi, h_name, Get_OUT(i))
                    work_Val_tmp = work_Val_tmp / cnt

                    L_out(i + 9).Text = Format(work_Val_tmp, "#,##0.0")
                    save_tai_1(i + 9) = work_Val_tmp
                Next i

                L_out_CO2(17).Text = Format(result, "#,##0.0")
                save_tai_2(17) = result

                L_out_CO2(18).Text = "0"
                If IsNumeric(Text1_11.Text) Then
                    If Val(Text1_11.Text) > 0 Then
                        ' Label_sen1_18 is the same label as L_out_CO2(18), and Label_sen1_19
                        ' matches slot 19, so these writes land in the slots reset above.
                        Label_sen1_18.Text = Format(result / Val(Text1_11.Text), "#,##0.0")
                        save_tai_2(18) = result / Val(Text1_11.Text)
                    End If
                End If

                Label_sen1_19.Text = "0"
                If IsNumeric(Text2_17.Text) Then
                    If Val(Text2_17.Text) > 0 Then
                        Label_sen1_19.Text = Format(result / Val(Text2_17.Text), "#,##0.0")
                        save_tai_2(19) = result / Val(Text2_17.Text)
                    End If
                End If
            Case 2
                '-------------------------------------------------------------------------------------------------
                'フォーカスのある平均型を処理する
                '-------------------------------------------------------------------------------------------------
                Dim org_date, end_date As Date
                Dim org_ym, end_ym As Integer
                Dim wk_sy_range As Integer
                Dim wk_year As Integer
                Dim wk_month As Integer
                Dim avg_cnt As Integer
                org_date = Nothing
                end_date = Nothing

                For i = 0 To 19
                    save_avg_1(i) = 0.0#
                    save_avg_2(i) = 0.0#
                Next i

                '全期間での積重ね。開始年月と終了年月を調べる
                org_date = getMostOldDate()

                ' When getMostOldDate returns the default Date, all displayed item values are set
                ' to 0. result stays 0, so slots 17-19 below also show 0.
                If org_date = Nothing Then
                    work_Val_tmp_C = 0.0#
                    For i = 0 To 17 - 1
                        If i < 6 Then
                            L_out_avg(i).Text = Format(work_Val_tmp_C, "#,##0.0")
                        End If
                        L_in_avg(i).Text = Format(work_Val_tmp_C, "#,##0.0")
                    Next i
                Else

                    wk_year = org_date.Year.ToString
                    wk_month = org_date.Month.ToString
                    ' Months are numbered as year*12+month so the difference spans year ends. An
                    ' oldest month of 11 in one year and a newest month of 2 in the next give 4
                    ' months inclusive, which becomes wk_sy_range.
                    org_ym = wk_year * 12 + wk_month
                    end_date = getMostNewDate()

                    wk_year = end_date.Year.ToString
                    wk_month = end_date.Month.ToString
                    end_ym = wk_year * 12 + wk_month

                    wk_sy_range = end_ym - org_ym + 1

                    ' avg_cnt and count are both 0 and are passed to kobetu_syukei as year and
                    ' month. Its Y=0 And m=0 case accepts every dated row, so each call sums the
                    ' item over all data.
                    avg_cnt = 0
                    count = 0    '積上数のカウントなのか??

' =========================================================================
'       平均ボタン　原点
' =========================================================================

                    'INに対する処理
                    For i = 0 To 9 - 1
                        work_Val_tmp = kobetu_syukei(avg_cnt, count, Get_IN(i)) / wk_sy_range
                        L_in_avg(i).Text = Format(work_Val_tmp, "#,##0.0")
                        save_avg_1(i) = work_Val_tmp

                        If i < 6 Then
                            ' kobetu_syukei_all_CO2 weights each row by the coefficient of that
                            ' row's own month, and only then is the total divided by wk_sy_range.
                            work_Val_tmp_C = kobetu_syukei_all_CO2(Get_IN(i))
                            work_Val_tmp_C = work_Val_tmp_C / wk_sy_range
                            result += work_Val_tmp_C
                            L_out_avg(i).Text = Format(work_Val_tmp_C, "#,##0.0")
                            save_avg_2(i) = work_Val_tmp_C
                        End If

                    Next i

                    'OUTに対する処理
                    For i = 0 To 8 - 1
                        work_Val_tmp = kobetu_syukei(avg_cnt, count, Get_OUT(i)) / wk_sy_range

                        L_in_avg(i + 9).Text = Format(work_Val_tmp, "#,##0.0")
                        save_avg_1(i + 9) = work_Val_tmp

                    Next i
                End If

                ' Runs whether or not any data was found, so slots 17-19 are written in both
                ' branches.
                L_out_avg(17).Text = Format(result, "#,##0.0")
                save_avg_2(17) = result

                L_out_avg(18).Text = "0"
                If IsNumeric(Text1_11.Text) Then
                    If Val(Text1_11.Text) > 0 Then
                        L_out_avg(18).Text = Format(result / Val(Text1_11.Text), "#,##0.0")
                        save_avg_2(18) = result / Val(Text1_11.Text)
                    End If
                End If

                L_out_avg(19).Text = "0"
                If IsNumeric(Text2_17.Text) Then
                    If Val(Text2_17.Text) > 0 Then
                        L_out_avg(19).Text = Format(result / Val(Text2_17.Text), "#,##0.0")
                        save_avg_2(19) = result / Val(Text2_17.Text)
                    End If
                End If
        End Select

        ' Redraws after every mode, including unknown values of s_mode.
        drawFace()

        '-------------------------------------------------------------------------------------------------
        'ここまで
        '-------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Walks every month from fromYM to toYM inclusive and adds that month's item total multiplied
    ''' by get_Keisu for the item, year and month. mode is passed on to kobetu_syukei. It returns 0
    ''' when either bound is empty, and CDate throws on text that is not a date.
    ''' </summary>
    Private Function kobetu_syukei_hani_CO2(ByVal fromYM As String, ByVal toYM As String, ByVal hinmei As String, Optional ByVal mode As Integer = 0) As Double
        Dim i As Integer, j As Integer
        Dim min_m As Integer
        Dim max_m As Integer
        Dim work_Val As Double = 0

        If fromYM = "" Then
            kobetu_syukei_hani_CO2 = 0
            Exit Function
        End If

        If toYM = "" Then
            kobetu_syukei_hani_CO2 = 0
            Exit Function
        End If

        Dim fromD As Date = CDate(fromYM)
        Dim toD As Date = CDate(toYM)

        ' The first year starts at the from month, the last year ends at the to month, and years
        ' in between take months 1-12. From month 11 of year Y to month 2 of Y+1 visits 11, 12, 1
        ' and 2. If from is later than to, the loops do not run and 0 is returned.
        For i = fromD.Year To toD.Year
            If i = fromD.Year Then
                min_m = fromD.Month
            Else
                min_m = 1
            End If
            If i = toD.Year Then
                max_m = toD.Month
            Else
                max_m = 12
            End If
            For j = min_m To max_m
                work_Val += kobetu_syukei(i, j, hinmei, mode) * get_Keisu(hinmei, i, j)
            Next j
        Next i

        kobetu_syukei_hani_CO2 = work_Val
    End Function
    '20130617修正
    '指定期間の積上げを実施する為に作成
    Private Function kobetu_syukei_hani(ByVal fromYM As String, ByVal toYM As String, ByVal hinmei As String, Optional ByVal mode As Integer = 0) As Double
        Dim i As Integer, j As Integer
        Dim min_m As Integer
        Dim max_m As Integer
        Dim work_Val As Double = 0

        If fromYM = "" Then
            kobetu_syukei_hani = 0
            Exit Function
        End If

        If toYM = "" Then
            kobetu_syukei_hani = 0
            Exit Function
        End If

        Dim fromD As Date = CDate(fromYM)
        Dim toD As Date = CDate(toYM)

        For i = fromD.Year To toD.Year
            If i = fromD.Year Then
                min_m = fromD.Month
            Else
                min_m = 1
            End If
            If i = toD.Year Then
                max_m = toD.Month
            Else
                max_m = 12
            End If
            For j = min_m To max_m
                work_Val += kobetu_syukei(i, j, hinmei, mode)
            Next j
        Next i

        kobetu_syukei_hani = work_Val
    End Function

    ''' <summary>
    ''' Sums column 3 of every MSFlexGrid1 row whose column 2 matches hinmei, each multiplied by
    ''' get_Keisu for that row's own year and month. Rows with a blank or non-date column 0 are
    ''' skipped. The row count comes from dataTableIn, so the grid must have at least that many
    ''' rows.
    ''' </summary>
    Private Function kobetu_syukei_all_CO2(ByVal hinmei As String) As Double
        Dim i As Integer
        Dim nen As Integer
        Dim tuki As Integer
        Dim work_Val As Double = 0

        For i = dataTableIn.Rows.Count - 1 To 0 Step -1
            Dim h_name As String = CType(MSFlexGrid1.Item(i, 0), String)

            If h_name = "" Then
            ElseIf Not IsDate(h_name) Then
            Else


                nen = DatePart("yyyy", h_name)
                tuki = DatePart("m", h_name)

                If hinmei = CType(MSFlexGrid1.Item(i, 2), String) Then
                    ' Here the year and month are passed to get_Keisu as strings, while the range
                    ' functions pass integers.
                    work_Val = work_Val + CType(MSFlexGrid1.Item(i, 3), Single) * get_Keisu(hinmei, nen.ToString, tuki.ToString)
                End If
            End If
        Next i
        kobetu_syukei_all_CO2 = work_Val
    End Function

    ''' <summary>
    ''' Sums the quantity of hinmei for year Y and month m, and Y and m both 0 take every dated row.
    ''' hinmei_IO chooses the source: IN reads MSFlexGrid1, OUT reads MSFlexGrid2, and anything else
    ''' returns 0. mode 0 reads column 3 and mode 1 reads column 6 for IN items only, so mode 1 on
    ''' an OUT item returns 0.
    ''' </summary>
    Private Function kobetu_syukei(ByVal Y As Integer, ByVal m As Integer, ByVal hinmei As String, Optional ByVal mode As Integer = 0) As Double
        Dim i As Integer
        Dim nen As Integer
        Dim tuki As Integer
        Dim work_Val As Double = 0

        If hinmei_IO(hinmei) = "IN" Then
            ' Row counts come from dataTableIn and dataTableOut while cells are read from the
            ' matching grid. The scan runs backwards, which has no effect on the sum.
            For i = dataTableIn.Rows.Count - 1 To 0 Step -1
                Dim h_name As String = CType(MSFlexGrid1.Item(i, 0), String)

                If h_name = "" Then
                ElseIf Not IsDate(h_name) Then
                Else

                    nen = DatePart("yyyy", h_name)
                    tuki = DatePart("m", h_name)

                    ' And binds tighter than Or, so this reads as (same year and month) or (both
                    ' filters 0).
                    If Y = nen And m = tuki Or Y = 0 And m = 0 Then
                        If hinmei = CType(MSFlexGrid1.Item(i, 2), String) Then
                            If mode = 0 Then
                                ' Converting the cell to Single throws when the cell text is not
                                ' numeric.
                                work_Val = work_Val + CType(MSFlexGrid1.Item(i, 3), Single)
                            ElseIf mode = 1 Then
                                work_Val = work_Val + CType(MSFlexGrid1.Item(i, 6), Single)
                            End If
                        End If
                    End If
                End If
            Next i
        ElseIf hinmei_IO(hinmei) = "OUT" Then
            For i = dataTableOut.Rows.Count - 1 To 0 Step -1
                Dim h_name As String = CType(MSFlexGrid2.Item(i, 0), String)

                If h_name = "" Then
                ElseIf Not IsDate(h_name) Then
                Else

                    nen = DatePart("yyyy", h_name)
                    tuki = DatePart("m", h_name)

                    If Y = nen And m = tuki Or Y = 0 And m = 0 Then
                        If hinmei = CType(MSFlexGrid2.Item(i, 2), String) Then
                            If mode = 0 Then
                                work_Val = work_Val + CType(MSFlexGrid2.Item(i, 3), Single)
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        kobetu_syukei = work_Val
    End Function

    ''' <summary>
    ''' Counts rows for the item tied to tb in the year and month typed in Text1_0 and Text1_1; a
    ''' failed check shows a message and returns 0. Text2_0 to Text2_8 and Text1_2 to Text1_10 map
    ''' to IN items 0-8, and Text2_9 to Text2_16 map to OUT items 0-7. Any other name returns 0.
    ''' </summary>
    Private Function kobetu_syukei_cnt(ByVal tb As TextBox) As Integer
        Dim i As Integer
        Dim h_name As String
        Dim nen As Integer
        Dim tuki As Integer
        Dim Y As Integer
        Dim m As Integer
        Dim hinmei As String
        Dim chk As Boolean = True

        '20130614
        chk = chk_y(Text1_0.Text)

        If chk = False Then
            MsgBox("年の入力を確認してください")
            kobetu_syukei_cnt = 0
            Exit Function
        End If

        chk = chk_m(Text1_1.Text)

        If chk = False Then
            MsgBox("月の入力を確認してください")
            kobetu_syukei_cnt = 0
            Exit Function
        End If

        ' The text is converted to Integer only after chk_y and chk_m have accepted it.
        Y = CType(Text1_0.Text, Integer)
        m = CType(Text1_1.Text, Integer)

        If tb.Name = "Text2_0" Or tb.Name = "Text1_2" Then
            hinmei = Get_IN(0)
        ElseIf tb.Name = "Text2_1" Or tb.Name = "Text1_3" Then
            hinmei = Get_IN(1)
        ElseIf tb.Name = "Text2_2" Or tb.Name = "Text1_4" Then
            hinmei = Get_IN(2)
        ElseIf tb.Name = "Text2_3" Or tb.Name = "Text1_5" Then
            hinmei = Get_IN(3)
        ElseIf tb.Name = "Text2_4" Or tb.Name = "Text1_6" Then
            hinmei = Get_IN(4)
        ElseIf tb.Name = "Text2_5" Or tb.Name = "Text1_7" Then
            hinmei = Get_IN(5)
        ElseIf tb.Name = "Text2_6" Or tb.Name = "Text1_8" Then
            hinmei = Get_IN(6)
        ElseIf tb.Name = "Text2_7" Or tb.Name = "Text1_9" Then
            hinmei = Get_IN(7)
        ElseIf tb.Name = "Text2_8" Or tb.Name = "Text1_10" Then
            hinmei = Get_IN(8)
        ElseIf tb.Name = "Text2_9" Then
            hinmei = Get_OUT(0)
        ElseIf tb.Name = "Text2_10" Then
            hinmei = Get_OUT(1)
        ElseIf tb.Name = "Text2_11" Then
            hinmei = Get_OUT(2)
        ElseIf tb.Name = "Text2_12" Then
            hinmei = Get_OUT(3)
        ElseIf tb.Name = "Text2_13" Then
            hinmei = Get_OUT(4)
        ElseIf tb.Name = "Text2_14" Then
            hinmei = Get_OUT(5)
        ElseIf tb.Name = "Text2_15" Then
            hinmei = Get_OUT(6)
        ElseIf tb.Name = "Text2_16" Then
            hinmei = Get_OUT(7)
        Else
            Return 0
        End If

        Dim kaisuu As Integer = 0

        ' Uses the same row filter as kobetu_syukei, but each matching row adds 1 whatever its
        ' quantity. An item that hinmei_IO marks as neither IN nor OUT leaves the count at 0.
        If hinmei_IO(hinmei) = "IN" Then
            For i = dataTableIn.Rows.Count - 1 To 0 Step -1
                h_name = CType(MSFlexGrid1.Item(i, 0), String)

                If h_name = "" Then
                ElseIf Not IsDate(h_name) Then
                Else

                    nen = DatePart("yyyy", h_name)
                    tuki = DatePart("m", h_name)

                    If Y = nen And m = tuki Or Y = 0 And m = 0 Then
                        If hinmei = CType(MSFlexGrid1.Item(i, 2), String) Then
                            kaisuu = kaisuu + 1
                        End If
                    End If
                End If
            Next i

        ElseIf hinmei_IO(hinmei) = "OUT" Then
            For i = dataTableOut.Rows.Count - 1 To 0 Step -1
                h_name = CType(MSFlexGrid2.Item(i, 0), String)

                If h_name = "" Then
                ElseIf Not IsDate(h_name) Then
                Else

                    nen = DatePart("yyyy", h_name)
                    tuki = DatePart("m", h_name)

                    If Y = nen And m = tuki Or Y = 0 And m = 0 Then
                        If hinmei = CType(MSFlexGrid2.Item(i, 2), String) Then
                            kaisuu = kaisuu + 1
                        End If
                    End If
                End If
            Next i
        End If

        kobetu_syukei_cnt = kaisuu

    End Function


End Class
