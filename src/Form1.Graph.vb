' Draws the monthly line chart on MSChart1 and manages the From/To year-month combo box pairs that
' bound its range. makeYMcombo fills a combo pair with one entry per month from the oldest to the
' newest record date, restores the selection kept in the form's save_combo_* fields, and returns
' how many months are selected. myDrawGraph reads the Combo5 pair to size and label the chart
' rows, then fills one column per series from kobetu_syukei. isInYM tests whether a date lies
' inside a From/To month range. The two recalculation handlers store the current In or Out
' selection into the shared multi-month fields before an optional rebuild and a call to
' sitanohako.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hani is the number of month rows, and 0 means derive it from the Combo5 pair; mode chooses
    ''' which series set and scaling are charted.
    ''' </summary>
    Private Sub myDrawGraph(ByVal hani As Integer, ByVal mode As Integer)

        ' Counts the chart columns after the label column: 7, 10 or 18 depending on mode.
        Dim SERIES_MAX As Integer

        Dim i As Integer
        Dim j As Integer


        Dim temp_i As Double
        Dim temp_syc As Integer
        Dim temp_sum As Integer
        Dim temp_max As Double


        ' Rows are months; column 0 holds the month label text, column 1 the total, and columns 2
        ' to SERIES_MAX the per-item values, so the array is Object to hold strings and numbers
        ' together.
        Dim VALs(,) As Object

        ' array_show(k) gates chart column k+1, so Check1_0 gates the total and Check1_n gates
        ' item n-1; 19 slots are declared but only 0 to 17 are filled, and at most index
        ' SERIES_MAX-1 is read.
        Dim array_show(18) As CheckBox

        array_show(0) = Check1_0
        array_show(1) = Check1_1
        array_show(2) = Check1_2
        array_show(3) = Check1_3
        array_show(4) = Check1_4
        array_show(5) = Check1_5
        array_show(6) = Check1_6
        array_show(7) = Check1_7
        array_show(8) = Check1_8
        array_show(9) = Check1_9
        array_show(10) = Check1_10
        array_show(11) = Check1_11
        array_show(12) = Check1_12
        array_show(13) = Check1_13
        array_show(14) = Check1_14
        array_show(15) = Check1_15
        array_show(16) = Check1_16
        array_show(17) = Check1_17

        Try

            With MSChart1.Plot.Backdrop         ' Point the backdrop.
                .Fill.Style = MSChart20Lib.VtFillStyle.VtFillStyleBrush
                .Fill.Brush.FillColor.Set(198, 225, 206)
                .Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleThickInner
                .Shadow.Style = MSChart20Lib.VtShadowStyle.VtShadowStyleNull
            End With    ' Finished dealing with the backdrop.

            With MSChart1.Plot
                .Wall.Brush.Style = MSChart20Lib.VtBrushStyle.VtBrushStyleSolid
                .Wall.Brush.FillColor.Set(198, 225, 206)
            End With    ' Finished dealing with the wall.

            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.VtFont.Size = 10
            With MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.TextLayout
                .Orientation = MSChart20Lib.VtOrientation.VtOrientationVertical
                .VertAlignment = MSChart20Lib.VtVerticalAlignment.VtVerticalAlignmentTop
            End With

            With MSChart1


                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine

                .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels.Item(1).VtFont.Size = 8
                .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels.Item(1).TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationVertical

                If hani = 0 Then
                    Dim c1_1, c1_0 As Integer

                    c1_0 = Combo5_1.SelectedIndex()
                    c1_1 = Combo5_0.SelectedIndex()

                    ' Either selection order works, for example indexes 7 and 2 give Abs(2-7)+1 =
                    ' 6 months.
                    hani = Math.Abs(c1_0 - c1_1) + 1
                End If


                If mode = 0 Then
                    SERIES_MAX = 7
                ElseIf mode = 1 Then
                    SERIES_MAX = 10
                Else
                    SERIES_MAX = 18
                End If

                ' Upper bounds are inclusive, giving hani rows and SERIES_MAX+1 columns.
                ReDim VALs(hani - 1, SERIES_MAX)

                Dim Y_Combo As ComboBox
                ' Both combos hold the same month list, so the one with the smaller index is the
                ' start month and labels run forward from it.
                If Combo5_0.SelectedIndex <= Combo5_1.SelectedIndex Then
                    Y_Combo = Combo5_0
                Else
                    Y_Combo = Combo5_1
                End If


                ' Needs SelectedIndex+hani-1 to stay inside Items; a passed-in hani that runs past
                ' the list ends in the Catch below.
                For i = 0 To hani - 1
                    VALs(i, 0) = Y_Combo.Items(i + Y_Combo.SelectedIndex).ToString
                Next

                For i = 0 To hani - 1

                    ' The total starts at 0 so that each item can be added into it below.
                    VALs(i, 1) = 0

                    Dim tm As String
                    tm = VALs(i, 0)
                    ' Year and month are recovered by parsing the label text with CDate.
                    temp_syc = DatePart("yyyy", CDate(tm))
                    tm = VALs(i, 0)
                    temp_sum = DatePart("m", CDate(tm))

                    ' j runs from 0 to SERIES_MAX-2 and writes columns j+2, so mode 0 fills
                    ' columns 2 to 7.
                    For j = 0 To SERIES_MAX - 2
                        If mode = 0 Then
                            ' In mode 0 the aggregated amount goes through hinmei_co2 before
                            ' charting, and the total adds every converted item whenever Check1_0
                            ' is ticked, even items whose own box is unticked.
                            temp_i = kobetu_syukei(temp_syc, temp_sum, Get_IN(j), 0)
                            If array_show(j + 1).Checked Then
                                VALs(i, j + 2) = hinmei_co2(Get_IN(j), temp_i, temp_syc, temp_sum)
                            Else
                                VALs(i, j + 2) = 0
                            End If
                            If Check1_0.Checked Then
                                VALs(i, 1) = CDbl(VALs(i, 1)) + hinmei_co2(Get_IN(j), temp_i, temp_syc, temp_sum)
                            End If

                        ElseIf mode = 1 Then
                            temp_i = kobetu_syukei(temp_syc, temp_sum, Get_IN(j), 1)
                            ' Mode 1 asks kobetu_syukei with flag 1 and divides by 10000 before
                            ' both the item column and the total.
                            temp_i = temp_i / 10000
                            If array_show(j + 1).Checked Then
                                VALs(i, j + 2) = temp_i
                            Else
                                VALs(i, j + 2) = 0
                            End If
                            If Check1_0.Checked Then
                                VALs(i, 1) = CDbl(VALs(i, 1)) + temp_i
                            End If
                        Else

                            ' In the remaining mode, items 0 to 8 come from Get_IN(j) and items 9
                            ' to 16 from Get_OUT(0 to 7); nothing is added to the total, so column
                            ' 1 stays 0.
                            If j < 9 Then
                                temp_i = kobetu_syukei(temp_syc, temp_sum, Get_IN(j), 0)
                                If array_show(j + 1).Checked Then
                                    VALs(i, j + 2) = temp_i
                                Else
                                    VALs(i, j + 2) = 0
                                End If

                            Else
                                temp_i = kobetu_syukei(temp_syc, temp_sum, Get_OUT(j - 9), 0)
                                If array_show(j + 1).Checked Then
                                    VALs(i, j + 2) = temp_i
                                Else
                                    VALs(i, j + 2) = 0
                                End If
                            End If

                        End If
                    Next
                Next



                ' The whole array goes in at once, then RowCount and ColumnCount are set to match
                ' hani and SERIES_MAX.
                .ChartData = VALs
                .RowCount = hani
                .ColumnCount = SERIES_MAX


            End With


            ' Series j plots VALs column j, so each position gets a fixed colour; the Select uses
            ' j-1, making series 1, the total, the first colour.
            For j = 1 To SERIES_MAX
                With MSChart1.Plot.SeriesCollection(j).DataPoints.Item(-1).Brush
                    .FillColor.Automatic = False
                    Select Case j - 1
                        Case 0
                            .FillColor.Set(0, 0, 0)
                        Case 1
                            .FillColor.Set(255, 0, 254)
                        Case 2
                            .FillColor.Set(0, 0, 254)
                        Case 3
                            .FillColor.Set(254, 128, 129)
                        Case 4
                            .FillColor.Set(0, 254, 0)
                        Case 5
                            .FillColor.Set(160, 254, 254)
                        Case 6
                            .FillColor.Set(255, 160, 254)
                        Case 7
                            .FillColor.Set(255, 255, 0)
                        Case 8
                            .FillColor.Set(255, 254, 161)
                        Case 9
                            .FillColor.Set(160, 160, 255)
                        Case 10
                            .FillColor.Set(255, 159, 160)
                        Case 11
                            .FillColor.Set(159, 254, 160)
                        Case 12
                            .FillColor.Set(80, 254, 253)
                        Case 13
                            .FillColor.Set(254, 80, 255)
                        Case 14
                            .FillColor.Set(255, 255, 81)
                        Case 15
                            .FillColor.Set(79, 80, 255)
                        Case 16
                            .FillColor.Set(255, 79, 79)
                        Case 17
                            .FillColor.Set(0, 254, 0)
                    End Select
                End With
            Next

            With MSChart1.Plot
                For j = 1 To SERIES_MAX

                    ' temp_max is a running sum down the months, and ShowLine is reset on every
                    ' row, so the final state follows the sum over all rows: a series summing to
                    ' 0, such as an unticked one, has no line drawn.
                    temp_max = 0
                    For i = 0 To hani - 1
                        temp_max = temp_max + CDbl(VALs(i, j))

                        If temp_max = 0 Then
                            .SeriesCollection(j).ShowLine = False
                        Else
                            .SeriesCollection(j).ShowLine = True
                        End If
                    Next
                Next
            End With

        Catch ex As Exception
            ' Any failure while building shows its message, leaving the chart as far as it got.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' mode picks the combo pair (10 In, 20 Out, 30 and 31 the ComboBox pairs, 40 Combo5); the
    ''' result is the selected month count, or -1 when the mode is unknown or no record dates exist.
    ''' </summary>
    Private Function makeYMcombo(ByVal mode As Integer) As Integer

        Dim TotalCombo As ComboBox
        Dim ToCombo As ComboBox

        Dim i As Integer


        Dim cnt As Integer

        Dim nearlyOlder_YearMonth As Date
        Dim lastest_YearMonth As Date
        Dim commit_combo As Boolean

        Dim startYear, startMonth, lastYear As Integer
        Dim lastMonth, kazu As Integer

        nearlyOlder_YearMonth = Nothing
        lastest_YearMonth = Nothing

        commit_combo = True


        TotalCombo = Nothing
        ToCombo = Nothing

        nearlyOlder_YearMonth = getMostOldDate()
        lastest_YearMonth = getMostNewDate()

        ' The saved first and last months are seeded from the data only while unset; later calls
        ' compare them with the data to detect months that are newly older or newer.
        If save_combo_startYM = Nothing Then
            save_combo_startYM =
                 nearlyOlder_YearMonth.Year.ToString + "/" +
                nearlyOlder_YearMonth.Month.ToString + "/1"
        End If

        If save_combo_lastYM = Nothing Then
            save_combo_lastYM =
                 lastest_YearMonth.Year.ToString + "/" +
                lastest_YearMonth.Month.ToString + "/1"
        End If


        ' An unknown mode returns -1 before any combo is cleared.
        If mode = 10 Then
            TotalCombo = ComboIn0
            ToCombo = ComboIn1
        ElseIf mode = 20 Then
            TotalCombo = ComboOut0
            ToCombo = ComboOut1
        ElseIf mode = 30 Then
            TotalCombo = ComboBox1
            ToCombo = ComboBox2
        ElseIf mode = 31 Then
            TotalCombo = ComboBox3
            ToCombo = ComboBox4
        ElseIf mode = 40 Then
            TotalCombo = Combo5_0
            ToCombo = Combo5_1
        End If
        If TotalCombo Is Nothing Then
            Return -1
        End If
        If ToCombo Is Nothing Then
            Return -1
        End If

        TotalCombo.Items.Clear()
        ToCombo.Items.Clear()

        ' With no record dates, both texts and all four saved selections are blanked so that a
        ' later call starts from the defaults.
        If nearlyOlder_YearMonth = Nothing Or lastest_YearMonth = Nothing Then
            TotalCombo.Text = ""
            ToCombo.Text = ""
            save_combo_multi_from = ""
            save_combo_multi_to = ""
            save_combo_one_from = ""
            save_combo_one_to = ""
            Return -1
        End If

        startYear = nearlyOlder_YearMonth.Year
        startMonth = nearlyOlder_YearMonth.Month
        lastYear = lastest_YearMonth.Year
        lastMonth = lastest_YearMonth.Month
        ' Months between the ends, for example 2019/11 to 2020/02 gives 24242 - 24239 = 3, so the
        ' loop adds 3 entries after the first, 4 in all.
        kazu = lastYear * 12 + lastMonth - (startYear * 12 + startMonth)

        Dim tmp_YM As Date
        Dim tmp_YM_next As Date
        Dim tmp_ym_str As String
        Dim tempY, tempM As Integer

        tempY = startYear
        tempM = startMonth
        ' Year 2020 and month 4 give "2020年04月"; saved selections are matched against this exact
        ' text.
        tmp_ym_str = Format(tempY, "0000") + "年" + Format(tempM, "00") + "月"
        TotalCombo.Items.Add(tmp_ym_str)
        ToCombo.Items.Add(tmp_ym_str)

        For i = 1 To kazu

            If tempM + 1 > 12 Then
                tempY = tempY + 1
                tempM = 1
            Else
                tempM = tempM + 1
            End If
            tmp_ym_str = Format(tempY, "0000") + "年" + Format(tempM, "00") + "月"
            TotalCombo.Items.Add(tmp_ym_str)
            ToCombo.Items.Add(tmp_ym_str)

        Next

        ' The first-of-month dates of the oldest and newest records, built from strings that
        ' Option Strict Off converts to Date.
        tmp_YM = nearlyOlder_YearMonth.Year.ToString + "/" +
            nearlyOlder_YearMonth.Month.ToString + "/1"

        tmp_YM_next = lastest_YearMonth.Year.ToString + "/" +
            lastest_YearMonth.Month.ToString + "/1"

        ' Mode 30 restores from the single-month one_* fields; every other mode shares the multi_*
        ' fields.
        If mode = 30 Then
            If save_combo_one_from <> "" And save_combo_one_to <> "" Then

                cnt = TotalCombo.Items.Count

                If cnt > 0 Then
                    ' Index 0 is preselected so that a saved string no longer in the list leaves
                    ' the first month selected.
                    TotalCombo.SelectedIndex = 0
                    ToCombo.SelectedIndex = 0

                    For i = 0 To cnt - 1
                        If TotalCombo.Items(i).ToString = save_combo_one_from Then
                            TotalCombo.SelectedIndex = i
                        End If
                        If ToCombo.Items(i).ToString = save_combo_one_to Then
                            ToCombo.SelectedIndex = i
                        End If
                    Next

                    commit_combo = False

                End If
            End If
        Else
            If save_combo_multi_from <> "" And save_combo_multi_to <> "" Then

                cnt = TotalCombo.Items.Count
                If cnt > 0 Then
                    TotalCombo.SelectedIndex = 0
                    ToCombo.SelectedIndex = 0

                    For i = 0 To cnt - 1
                        If TotalCombo.Items(i).ToString = save_combo_multi_from Then
                            TotalCombo.SelectedIndex = i
                        End If
                        If ToCombo.Items(i).ToString = save_combo_multi_to Then
                            ToCombo.SelectedIndex = i
                        End If
                    Next

                End If

                ' A saved start later than the current oldest month means older data now exists,
                ' so From moves to the first entry and that is saved.
                If save_combo_startYM.Ticks > nearlyOlder_YearMonth.Ticks Then
                    TotalCombo.SelectedIndex = 0
                    save_combo_multi_from = TotalCombo.SelectedItem.ToString
                End If

                ' Both sides are the first of their month, so To moves to the newest entry only
                ' when records in a newer month now exist.
                If save_combo_lastYM.Ticks < tmp_YM_next.Ticks Then
                    ToCombo.SelectedIndex = cnt - 1
                    save_combo_multi_to = ToCombo.SelectedItem.ToString
                End If
                ' A restored selection suppresses the default selection below.
                commit_combo = False
            End If
        End If
        ' Remembers the current bounds for the comparison on the next call.
        save_combo_startYM = tmp_YM
        save_combo_lastYM = tmp_YM_next

        ' Default when nothing was restored: To is the newest month and From is 11 entries
        ' earlier, for example 15 entries give To 14 and From 3; with 12 or fewer entries From is
        ' 0.
        If commit_combo Then
            ToCombo.SelectedIndex = ToCombo.Items.Count - 1
            If ToCombo.Items.Count > 12 Then
                TotalCombo.SelectedIndex = ToCombo.Items.Count - 12

            Else
                TotalCombo.SelectedIndex = 0
            End If


            If mode = 30 Then
                ' Mode 30 narrows From to the newest month and saves that month as both ends; To
                ' is already on the last entry.
                TotalCombo.SelectedIndex = TotalCombo.Items.Count - 1
                save_combo_one_from = TotalCombo.SelectedItem.ToString
                save_combo_one_to = TotalCombo.SelectedItem.ToString

            Else
                save_combo_multi_from = TotalCombo.SelectedItem.ToString
                save_combo_multi_to = ToCombo.SelectedItem.ToString

            End If

        End If

        ' Months spanned inclusively, for example 14 - 3 + 1 = 12; the value is 0 or negative when
        ' From lies after To.
        makeYMcombo = ToCombo.SelectedIndex - TotalCombo.SelectedIndex + 1

    End Function

    ''' <summary>
    ''' Returns True when val falls in the months from fromYM through the whole month of toYM.
    ''' </summary>
    Private Function isInYM(ByVal fromYM As String, ByVal toYM As String, ByVal val As String) As Boolean

        Dim true_false As Boolean
        true_false = False

        ' Exit Function returns the result's default, False.
        If Not IsDate(fromYM) Then
            Exit Function
        End If

        If Not IsDate(toYM) Then
            Exit Function
        End If
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtVal As Date

        dtFrom = CDate(fromYM)
        ' The upper bound is exclusive and one month past toYM, so "2020/06/01" admits
        ' "2020/06/30" but not "2020/07/01".
        dtTo = CDate(toYM).AddMonths(1)
        ' val is not checked with IsDate, so a non-date val makes CDate raise.
        dtVal = CDate(val)

        If dtFrom.Ticks <= dtVal.Ticks And
            dtVal.Ticks < dtTo.Ticks Then
            true_false = True
        End If

        isInYM = true_false
    End Function

    ''' <summary>
    ''' Stores the In pair's current selection as the shared multi-month range before recalculating.
    ''' </summary>
    Private Sub BtnReCalcIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReCalcIn.Click
        ' Only a filled list is read; otherwise the previously saved value stays.
        If ComboIn0.Items.Count > 0 Then
            save_combo_multi_from = ComboIn0.SelectedItem.ToString

        End If

        If ComboIn1.Items.Count > 0 Then
            save_combo_multi_to = ComboIn1.SelectedItem.ToString

        End If

        ' When swap_from_to returns True, the In pair is rebuilt, and makeYMcombo reapplies the
        ' save_combo_multi_* values.
        If swap_from_to() Then
            Call makeYMcombo(10)
        End If

        ' Runs whether or not the combos were rebuilt.
        sitanohako()


    End Sub

    ''' <summary>
    ''' Same steps as the In handler, writing the same multi-month fields from the Out pair and
    ''' rebuilding with mode 20.
    ''' </summary>
    Private Sub BtnReCalcOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReCalcOut.Click
        If ComboOut0.Items.Count > 0 Then
            save_combo_multi_from = ComboOut0.SelectedItem.ToString

        End If

        If ComboOut1.Items.Count > 0 Then
            save_combo_multi_to = ComboOut1.SelectedItem.ToString

        End If

        If swap_from_to() Then
            Call makeYMcombo(20)
        End If

        sitanohako()
    End Sub

End Class
