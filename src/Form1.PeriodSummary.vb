' Sums amounts and weighted kilogram figures over a chosen month range and writes them, with
' per-unit splits, a reduction target and a household figure with a house picture, into paired
' Input and Output labels on Form1. sitanohako drives everything: it fixes the range from
' save_combo_multi_from and save_combo_multi_to, scans MSFlexGrid1 row by row, and filters each
' row through isInYM and the Get_IN categories. get_hani turns the range into an inclusive month
' count that scales the household figure, and get_house maps that figure to one of five house
' pictures. Every label and picture is rewritten on each call, so nothing from an earlier call
' remains on screen.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "変数定義"

#End Region

    ' ******************************************************
    ' 　   　機能：年間の出費
    ' 　       引数：なし
    ' 　       戻値：なし
    ' 　       備考：　
    ' ******************************************************
    Private Sub sitanohako()

        '２つのコンボボックスの日付を比較して、その間の期間のデータを合計する

        Dim comboDateFrom As String

        Dim comboDateTo As String

        Dim j As Integer

        Dim inymd As String

        Dim out_Kg As Double

        Dim inout_comment As String

        Dim denki_nen_iki As Long

        Dim denki_nen_iki_houkoku As Long

        Dim sakugenRatio As String

        Dim hani As Integer

        Dim house As Integer

        Dim setai As Double

        denki_nen_iki = 0
        denki_nen_iki_houkoku = 0

        out_Kg = 0.0#

        ' The range is set only when both combo boxes have items and both saved values are
        ' non-empty; otherwise comboDateFrom and comboDateTo stay Nothing.
        If ComboIn0.Items.Count > 0 And ComboIn1.Items.Count > 0 Then

            If save_combo_multi_from <> "" And save_combo_multi_to <> "" Then

                ' The saved values are compared as text and swapped if needed, so the two ends may
                ' be chosen in either order.
                If save_combo_multi_from <= save_combo_multi_to Then
                    comboDateFrom = save_combo_multi_from
                    comboDateTo = save_combo_multi_to
                Else
                    comboDateFrom = save_combo_multi_to
                    comboDateTo = save_combo_multi_from
                End If
            End If
        End If

        ' Rows are read from MSFlexGrid1 up to the row count of dataTableIn: column 0 is parsed as
        ' a date, column 2 is matched against categories, column 3 is weighted into kilograms and
        ' column 6 is summed as a whole number.
        For j = 0 To dataTableIn.Rows.Count - 1

            inymd = MSFlexGrid1(j, 0)

            inout_comment = MSFlexGrid1(j, 2)

            ' Blank or unparsable dates are skipped before isInYM sees them.
            If inymd <> "" And IsDate(inymd) Then

                If isInYM(comboDateFrom, comboDateTo, inymd) Then

                    ' Categories 6 to 8 are also in the 0 to 8 list below, so their amounts go
                    ' into both denki_nen_iki_houkoku and denki_nen_iki. The reduction target
                    ' later uses the difference, which leaves them out.
                    If (inout_comment = Get_IN(6)) Or (inout_comment = Get_IN(7)) Or (inout_comment = Get_IN(8)) Then

                        denki_nen_iki_houkoku = denki_nen_iki_houkoku + CLng(MSFlexGrid1(j, 6))

                    End If

                    If (inout_comment = Get_IN(0)) Or (inout_comment = Get_IN(1)) Or (inout_comment = Get_IN(2)) Or (inout_comment = Get_IN(3)) Or (inout_comment = Get_IN(4)) Or (inout_comment = Get_IN(5)) Or (inout_comment = Get_IN(6)) Or (inout_comment = Get_IN(7)) Or (inout_comment = Get_IN(8)) Then

                        ' Each row's kilograms are column 3 times the coefficient get_Keisu gives
                        ' for the category and the row's year and month. CLng and CDbl raise an
                        ' exception on a non-numeric cell, and that happens before any label is
                        ' updated.
                        out_Kg = out_Kg + (get_Keisu(inout_comment, CDate(inymd).Year.ToString, CDate(inymd).Month.ToString) * CDbl(MSFlexGrid1(j, 3)))

                        denki_nen_iki = denki_nen_iki + CLng(MSFlexGrid1(j, 6))

                    End If

                End If

            End If

        Next


        InputLabel0.Text = "\ " & Format(denki_nen_iki, "#,##0")

        InputLabel3.Text = Format(out_Kg, "#,##0.0") & " Kg"


        OutputLabel0.Text = "\ " & Format(denki_nen_iki, "#,##0")

        OutputLabel3.Text = Format(out_Kg, "#,##0.0") & " Kg"


        InputLabel1.Text = "\ 0"
        InputLabel2.Text = "\ 0"

        OutputLabel1.Text = "\ 0"
        OutputLabel2.Text = "\ 0"

        InputLabel4.Text = "0.0 Kg"
        InputLabel5.Text = "0.0 Kg"

        OutputLabel4.Text = "0.0 Kg"
        OutputLabel5.Text = "0.0 Kg"

        ' A divisor is used only when it is numeric and above zero, so there is no division by
        ' zero. Otherwise the zero texts set just above stay.
        If IsNumeric(Text1_11.Text) AndAlso Val(Text1_11.Text) > 0 Then

            InputLabel1.Text = "\ " & Format((denki_nen_iki / (Val(Text1_11.Text))), "#,##0")
            OutputLabel1.Text = "\ " & Format((denki_nen_iki / (Val(Text1_11.Text))), "#,##0")

            InputLabel4.Text = Format((out_Kg / (Val(Text1_11.Text))), "#,##0.0") & " Kg"
            OutputLabel4.Text = Format((out_Kg / (Val(Text1_11.Text))), "#,##0.0") & " Kg"

        End If

        If IsNumeric(Text2_17.Text) AndAlso Val(Text2_17.Text) > 0 Then

            InputLabel2.Text = "\ " & Format((denki_nen_iki / (Val(Text2_17.Text))), "#,##0")
            OutputLabel2.Text = "\ " & Format((denki_nen_iki / (Val(Text2_17.Text))), "#,##0")

            InputLabel5.Text = Format((out_Kg / (Val(Text2_17.Text))), "#,##0.0") & " Kg"
            OutputLabel5.Text = Format((out_Kg / (Val(Text2_17.Text))), "#,##0.0") & " Kg"

        End If

        sakugenRatio = gSakugenMokuhyo.ToString
        InputLabel6.Text = "5"
        ' The reduction target is (total minus categories 6 to 8) times the ratio divided by 100,
        ' with a default ratio of 5. For example, 120,000 and 20,000 give 100,000 × 5 / 100 =
        ' 5,000.
        InputLabel7.Text = "\ " & Format(((denki_nen_iki - denki_nen_iki_houkoku) * 5) / 100, "#,##0") & " の削減"

        OutputLabel6.Text = "5"
        OutputLabel7.Text = "\ " & Format(((denki_nen_iki - denki_nen_iki_houkoku) * 5) / 100, "#,##0") & " の削減"

        ' gSakugenMokuhyo replaces the default only when its text is numeric and not zero;
        ' otherwise the 5 stays.
        If IsNumeric(sakugenRatio) = True Then

            If Val(sakugenRatio) <> 0 Then

                InputLabel6.Text = sakugenRatio
                InputLabel7.Text = "\ " & Format((((denki_nen_iki - denki_nen_iki_houkoku) * Val(sakugenRatio))) / 100, "#,##0") & " の削減"

                OutputLabel6.Text = (sakugenRatio)
                OutputLabel7.Text = "\ " & Format((((denki_nen_iki - denki_nen_iki_houkoku) * Val(sakugenRatio))) / 100, "#,##0") & " の削減"

            End If

        End If

        ' All ten house pictures are reset to their off images first, so at most one In/Out pair
        ' is switched on below.
        PictureIn_1.Image = getBMPfromRes("house1_off.bmp")
        PictureIn_2.Image = getBMPfromRes("house2_off.bmp")
        PictureIn_3.Image = getBMPfromRes("house3_off.bmp")
        PictureIn_4.Image = getBMPfromRes("house4_off.bmp")
        PictureIn_5.Image = getBMPfromRes("house5_off.bmp")

        PictureOut_1.Image = getBMPfromRes("house1_off.bmp")
        PictureOut_2.Image = getBMPfromRes("house2_off.bmp")
        PictureOut_3.Image = getBMPfromRes("house3_off.bmp")
        PictureOut_4.Image = getBMPfromRes("house4_off.bmp")
        PictureOut_5.Image = getBMPfromRes("house5_off.bmp")
        LabelIn_8.Text = "0 世帯分"
        LabelOut_8.Text = "0 世帯分"

        ' If no range was chosen, both strings stay Nothing. Nothing compares equal to "", so the
        ' household figure stays 0 and every house stays off.
        If comboDateTo <> "" And comboDateFrom <> "" Then

            ' Arguments go in to-then-from order, matching get_hani's parameters.
            hani = get_hani(comboDateTo, comboDateFrom)

            If hani > 0 Then

                ' For example, out_Kg 2,522.7 over a 6-month range gives 2,522.7 / (420.45 × 6) =
                ' 1.0, which get_house maps to picture 2.
                setai = out_Kg / (420.45 * hani)

                LabelIn_8.Text = Format(setai, "#,##0.#") & " 世帯分"
                LabelOut_8.Text = Format(setai, "#,##0.#") & " 世帯分"

                house = get_house(setai)

                ' Only the pair matching house is switched on; a result of 0 leaves every picture
                ' off.
                If house = 1 Then
                    PictureIn_1.Image = getBMPfromRes("house1.bmp")
                    PictureOut_1.Image = getBMPfromRes("house1.bmp")
                ElseIf house = 2 Then
                    PictureOut_2.Image = getBMPfromRes("house2.bmp")
                    PictureIn_2.Image = getBMPfromRes("house2.bmp")
                ElseIf house = 3 Then
                    PictureOut_3.Image = getBMPfromRes("house3.bmp")
                    PictureIn_3.Image = getBMPfromRes("house3.bmp")
                ElseIf house = 4 Then
                    PictureOut_4.Image = getBMPfromRes("house4.bmp")
                    PictureIn_4.Image = getBMPfromRes("house4.bmp")
                ElseIf house = 5 Then
                    PictureOut_5.Image = getBMPfromRes("house5.bmp")
                    PictureIn_5.Image = getBMPfromRes("house5.bmp")
                End If

            End If

        End If

    End Sub

    '期間の月数を取得する関数
    Function get_hani(ByVal to_ym As String, ByVal from_ym As String) As Integer

        ' Any missing, empty or non-date end returns 0, which the caller's hani > 0 check treats
        ' as no range.
        If to_ym Is Nothing Then Return 0

        If (to_ym = "") Then Return 0

        If (IsDate(to_ym) = False) Then Return 0

        If from_ym Is Nothing Then Return 0

        If (from_ym = "") Then Return 0

        If (IsDate(from_ym) = False) Then Return 0

        '月ではなく日にちが付加されていても、そこだけはスルーする

        Dim get_dd1 As Date

        Dim get_dd2 As Date

        ' With Option Strict Off the strings convert to Date implicitly; the IsDate checks above
        ' have already confirmed they parse.
        get_dd1 = from_ym

        get_dd2 = to_ym

        ' Counting starts at 1 and adds one for each monthly step that still lands on or before
        ' to_ym, so the count is inclusive: 15 Jan to 15 Mar steps through 15 Feb and 15 Mar,
        ' giving 3. When from_ym is later than to_ym the result is 1.
        get_hani = 1

        While (True)

            get_dd1 = get_dd1.AddMonths(1)

            If get_dd1 > get_dd2 Then
                Exit While
            End If

            get_hani = get_hani + 1

        End While

    End Function

    'ガス代などの量（Kg）から、何世帯分？という計算をする

    Function get_house(ByVal setai As Double) As Integer

        ' Exactly zero gives 0, meaning no house. Anything else below 1, including negatives,
        ' gives 1, and each further bucket is ten times wider: 0.5 gives 1, 1.0 gives 2, 250 gives
        ' 4, and 1,000 or more gives 5.
        If (setai = 0.0#) Then Return 0

        If setai < 1.0# Then Return 1

        If setai < 10.0# Then Return 2

        If setai < 100.0# Then Return 3

        If setai < 1000.0# Then Return 4

        Return 5

    End Function

End Class
