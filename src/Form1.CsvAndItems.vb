' Exports the entered data to a Shift_JIS CSV file, edits or switches the company record behind
' the form, and holds the item tables the rest of the form uses to name, classify and weigh its
' inputs. Get_IN (nine input items) and Get_OUT (eight output items) supply the item name strings;
' getCategory, getUnit, hinmei_IO and get_Keisu all compare against those exact strings, so
' editing a name there changes every lookup. The CSV export and hinmei_co2 go through get_Keisu,
' which for city gas asks get_GasHosei for a heat value from the shared gGasDatas table. The
' company handlers save the current state to a file named from gCompany and gJigyosyo before
' changing either, then replay the last tab through TopBtn_Click.
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "CSV出力"
    ''' <summary>
    ''' Builds the CSV in five blocks: header fields, monthly quantities with totals, monthly CO2
    ''' for the first six input items, monthly money for the nine input items, and the city gas heat
    ''' value table. Each monthly block walks every month from getMostOldDate to getMostNewDate
    ''' inclusive. Any exception while writing is shown in a message box and ends the export at that
    ''' point.
    ''' </summary>
    Private Sub CVSBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVSBtn.Click
        Dim strBuf As String
        Dim i As Int32
        Dim j As Int32
        Dim strTemp As String
        Dim str_from As String
        Dim iRtn As Int32

        'メッセージボックス
        iRtn = MessageBox.Show("現在の情報をCSV形式で出力します。", _
                               "ファイル出力", _
                               System.Windows.Forms.MessageBoxButtons.YesNo, _
                               System.Windows.Forms.MessageBoxIcon.Information)
        'ボタン情報の取得
        If iRtn = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            str_from = SaveFileDialog1.FileName
            Try
                ' Code page 932 is Shift_JIS; passing False overwrites an existing file instead of
                ' appending to it.
                Dim fs As New System.IO.StreamWriter(str_from, False, System.Text.Encoding.GetEncoding(932))

                ' Text fields are wrapped in double quotes so that commas inside a name stay
                ' within one CSV field.
                strBuf = "会社名," & Chr(&H22) & gCompany & Chr(&H22)
                fs.WriteLine(strBuf)
                strBuf = "事業所名," & Chr(&H22) & gJigyosyo & Chr(&H22)
                fs.WriteLine(strBuf)
                strBuf = "目標," & Chr(&H22) & gSakugenMokuhyo & "%" & Chr(&H22)
                fs.WriteLine(strBuf)
                ' All three line break forms are stripped, CR+LF first, so a multi-line policy
                ' stays on a single CSV record.
                strTemp = gHousin
                strTemp = Replace(strTemp, vbCrLf, "") '改行コード(CR+LF)を取り除く
                strTemp = Replace(strTemp, Chr(13), "") '改行コード(CR)を取り除く
                strTemp = Replace(strTemp, Chr(10), "") '改行コード(LF)を取り除く
                strBuf = "方針," & Chr(&H22) & strTemp & Chr(&H22)
                fs.WriteLine(strBuf)
                fs.WriteLine("")
                strBuf = "入力データ"
                fs.WriteLine(strBuf)
                ' dblSum holds running totals for the nine input items and dblSum2 for the eight
                ' output items; VB array sizes are upper bounds, so (8) gives nine slots.
                Dim dblSum(8) As Double
                Dim dblSum2(7) As Double
                For j = 0 To 8
                    dblSum(j) = 0
                Next j
                For j = 0 To 7
                    dblSum2(j) = 0
                Next j

                ' The seventeen columns follow Get_IN indexes 0 to 8 and then Get_OUT indexes 0 to
                ' 7, so this header must change together with those functions.
                strBuf = "項目,電気(kWh),都市ガス(m3),LPガス(m3),灯油(l),ガソリン(l),軽油(l),水道(m3),コピー用紙(kg),帳票・その他(kg),不燃ごみ(Kg),可燃ごみ(Kg),アルミ(Kg),スチール(Kg),びん(Kg),ペットボトル(Kg),紙(Kg),包装・容器類(Kg)"
                fs.WriteLine(strBuf)
                Dim oldDate As DateTime
                Dim newDate As DateTime
                oldDate = getMostOldDate()
                newDate = getMostNewDate()

                Dim syear As Int32
                Dim smonth As Int32
                Dim eyear As Int32
                Dim emonth As Int32
                Dim sum2 As Double
                ' Only year and month are used, so the day part of both dates plays no role.
                syear = oldDate.Year
                smonth = oldDate.Month
                eyear = newDate.Year
                emonth = newDate.Month
                sum2 = 0
                ' Do...Loop Until tests at the end, so at least one row is written even when the
                ' oldest and newest dates fall in the same month. Example: oldest in November and
                ' newest in February of the next year gives November, December, January and
                ' February, four rows.
                Do
                    strBuf = syear & "年" & smonth & "月"

                    For j = 0 To 8
                        strBuf = strBuf & ","
                        ' Format "0.##" prints at most two decimals and drops trailing zeros, e.g.
                        ' 3.456 prints as 3.46 and 3 as 3; the totals add the unrounded value, not
                        ' the printed one.
                        strBuf = strBuf & Format(kobetu_syukei(syear, smonth, Get_IN(j), 0), "0.##")
                        dblSum(j) = dblSum(j) + kobetu_syukei(syear, smonth, Get_IN(j), 0)
                    Next j

                    For j = 0 To 7
                        strBuf = strBuf & ","
                        strBuf = strBuf & Format(kobetu_syukei(syear, smonth, Get_OUT(j), 0), "0.##")
                        dblSum2(j) = dblSum2(j) + kobetu_syukei(syear, smonth, Get_OUT(j), 0)
                    Next j

                    fs.WriteLine(strBuf)
                    smonth = smonth + 1
                    ' After December the year increments and the month returns to 1; the CO2 and
                    ' money loops below use the same step.
                    If smonth > 12 Then
                        syear = syear + 1
                        smonth = 1
                    End If
                Loop Until syear > eyear Or (syear = eyear And smonth > emonth)
                strBuf = "合計"
                sum2 = 0
                For j = 0 To 8
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(dblSum(j), "0.##")
                Next j
                For j = 0 To 7
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(dblSum2(j), "0.##")
                Next j
                fs.WriteLine(strBuf)
                fs.WriteLine("")
                strBuf = "CO2排出量"

                ' Only indexes 0 to 5 get CO2 columns; get_Keisu returns 0 for the remaining input
                ' items anyway.
                Dim CO2Sum(5) As Double
                For j = 0 To 5
                    CO2Sum(j) = 0
                Next j
                fs.WriteLine(strBuf)
                strBuf = "項目,電気(kWh),都市ガス(m3),LPガス(m3),灯油(l),ガソリン(l),軽油(l),合計"
                fs.WriteLine(strBuf)

                ' Only the start month is reset; eyear and emonth still hold the newest month from
                ' the first block.
                syear = oldDate.Year
                smonth = oldDate.Month

                Do
                    sum2 = 0
                    For j = 0 To 5
                        ' Each cell is that month's coefficient times that month's quantity; sum2
                        ' collects the row total and CO2Sum the column totals. Example: the
                        ' electricity coefficient 0.378 and a quantity of 100 give 37.8.
                        sum2 = sum2 + (get_Keisu(Get_IN(j), syear.ToString, smonth.ToString) * kobetu_syukei(syear, smonth, Get_IN(j), 0))
                        CO2Sum(j) = CO2Sum(j) + (get_Keisu(Get_IN(j), syear.ToString, smonth.ToString) * kobetu_syukei(syear, smonth, Get_IN(j), 0))
                    Next j

                    strBuf = syear & "年" & smonth & "月"
                    For j = 0 To 5
                        strBuf = strBuf & ","
                        strBuf = strBuf & Format((get_Keisu(Get_IN(j), syear.ToString, smonth.ToString) * kobetu_syukei(syear, smonth, Get_IN(j), 0)), "0.##")
                    Next j
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(sum2, "0.##")
                    fs.WriteLine(strBuf)
                    smonth = smonth + 1
                    If smonth > 12 Then
                        syear = syear + 1
                        smonth = 1
                    End If

                Loop Until syear > eyear Or (syear = eyear And smonth > emonth)

                ' The grand total is the sum of the six column totals.
                strBuf = "合計"
                sum2 = 0
                For j = 0 To 5
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(CO2Sum(j), "0.##")
                    sum2 = sum2 + CO2Sum(j)
                Next j

                strBuf = strBuf & ","
                strBuf = strBuf & Format(sum2, "0.##")
                fs.WriteLine(strBuf)

                fs.WriteLine("")
                strBuf = "金額"
                fs.WriteLine(strBuf)
                strBuf = "項目,電気,都市ガス,LPガス,灯油,ガソリン,軽油,水道,コピー用紙,帳票・その他,合計"
                fs.WriteLine(strBuf)

                ' Dates are read again and eyear/emonth refreshed, so this block spans the same
                ' month range as the earlier ones.
                oldDate = getMostOldDate()
                newDate = getMostNewDate()

                syear = oldDate.Year
                smonth = oldDate.Month
                eyear = newDate.Year
                emonth = newDate.Month


                ' Money totals are integers: each value goes through CInt, which rounds to the
                ' nearest whole number with halves going to even, before it is added.
                Dim KingakuSum(8) As Int32
                For j = 0 To 8
                    KingakuSum(j) = 0
                Next j

                Do
                    sum2 = 0
                    For j = 0 To 8
                        KingakuSum(j) = KingakuSum(j) + CInt(kobetu_syukei(syear, smonth, Get_IN(j), 1))
                        sum2 = sum2 + CInt(kobetu_syukei(syear, smonth, Get_IN(j), 1))
                    Next j
                    strBuf = syear & "年" & smonth & "月"
                    For j = 0 To 8
                        strBuf = strBuf & ","
                        ' Cells print the raw value with format "0", while the row and column
                        ' totals add the CInt-rounded values.
                        strBuf = strBuf & Format(kobetu_syukei(syear, smonth, Get_IN(j), 1), "0")
                    Next j
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(sum2, "0")
                    fs.WriteLine(strBuf)
                    smonth = smonth + 1
                    If smonth > 12 Then
                        syear = syear + 1
                        smonth = 1
                    End If

                Loop Until syear > eyear Or (syear = eyear And smonth > emonth)

                strBuf = "合計"
                sum2 = 0
                For j = 0 To 8
                    strBuf = strBuf & ","
                    strBuf = strBuf & Format(KingakuSum(j), "0")
                    sum2 = sum2 + KingakuSum(j)
                Next j

                strBuf = strBuf & ","
                strBuf = strBuf & Format(sum2, "0")
                fs.WriteLine(strBuf)
                fs.WriteLine("")

                strBuf = "都市ガスについて"
                fs.WriteLine(strBuf)
                ' With a single gas entry only entry 0 is written. With more, entries 1 to
                ' gGasCount-1 are listed as values valid up to their year and month, then entry 0
                ' as the value for later months, matching how get_GasHosei chooses.
                If gGasCount = 1 Then
                    strBuf = "単位発熱量,"
                    ' netsu 0 writes the fixed 41.1 MJ/m3; netsu 1 writes the stored value,
                    ' labelled kcal/m3 when tani is 0 and MJ/m3 otherwise; any other netsu leaves
                    ' only the label text.
                    If gGasDatas(0).netsu = 0 Then
                        strBuf = strBuf & "41.1" & " MJ/m3"
                    ElseIf gGasDatas(0).netsu = 1 Then
                        If gGasDatas(0).tani = 0 Then
                            ' Str puts a leading space before non-negative numbers, so the cell
                            ' reads like " 45 kcal/m3".
                            strBuf = strBuf & Str(gGasDatas(0).value) & " kcal/m3"
                        Else
                            strBuf = strBuf & Str(gGasDatas(0).value) & " MJ/m3"
                        End If
                    End If
                    fs.WriteLine(strBuf)
                Else
                    For i = 1 To gGasCount - 1
                        strBuf = "単位発熱量," & gGasDatas(i).year & "年" & gGasDatas(i).month & "月" & "迄,"
                        If gGasDatas(i).netsu = 0 Then
                            strBuf = strBuf & "41.1" & " MJ/m3"
                        ElseIf gGasDatas(i).netsu = 1 Then
                            If gGasDatas(i).tani = 0 Then
                                strBuf = strBuf & Str(gGasDatas(i).value) & " kcal/m3"
                            Else
                                strBuf = strBuf & Str(gGasDatas(i).value) & " MJ/m3"
                            End If
                        End If
                        fs.WriteLine(strBuf)
                    Next
                    strBuf = "単位発熱量,上記以降,"
                    If gGasDatas(0).netsu = 0 Then
                        strBuf = strBuf & "41.1" & " MJ/m3"
                    ElseIf gGasDatas(0).netsu = 1 Then
                        If gGasDatas(0).tani = 0 Then
                            strBuf = strBuf & Str(gGasDatas(0).value) & " kcal/m3"
                        Else
                            strBuf = strBuf & Str(gGasDatas(0).value) & " MJ/m3"
                        End If
                    End If
                    fs.WriteLine(strBuf)
                End If
                fs.WriteLine("")

                fs.Close()
            Catch er As Exception
                MsgBox(er.Message)
            End Try

        End If

    End Sub
#End Region

#Region "会社情報の変更"
    ''' <summary>
    ''' Edits the current company's name, office, policy and target through dialog1 in mode 1,
    ''' refreshes the labels and tab, then saves under the possibly new file name and renames the
    ''' old file to .bak when the name changed.
    ''' </summary>
    Private Sub InfoBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoBtn.Click
        Dim iRtn As Int32
        Dim dlg As New dialog1
        Dim strF As String
        Dim strNewF As String

        ' The old file name is built before the dialog can change gCompany or gJigyosyo, so the
        ' rename below still finds the previous file. Example: company A with office B gives
        ' A_B.txt; an empty office gives A.txt.
        If gJigyosyo <> "" Then
            strF = gCompany & "_" & gJigyosyo & ".txt"
        Else
            strF = gCompany & ".txt"
        End If

        dlg.CompanyName = gCompany
        dlg.OfficeName = gJigyosyo
        dlg.Housin = gHousin
        dlg.SakugenMokuhyo = gSakugenMokuhyo
        dlg.DLGMode = 1

        ' The dialog result is not checked, so whatever the dialog properties hold afterwards is
        ' copied back.
        dlg.ShowDialog()


        gCompany = dlg.CompanyName
        gJigyosyo = dlg.OfficeName
        gHousin = dlg.Housin
        gSakugenMokuhyo = dlg.SakugenMokuhyo
        ' A target of 0 or above 100 is replaced by 5.
        If gSakugenMokuhyo = 0 Or gSakugenMokuhyo > 100 Then
            gSakugenMokuhyo = 5
        End If

        Label_Kigyo.Text = gCompany
        Label_Jigyosyo.Text = gJigyosyo
        TargetLabel.Text = gHousin
        Dim strTemp As String
        strTemp = gHousin
        strTemp = Replace(strTemp, vbCrLf, Chr(9)) '改行コード(CR+LF)をタブに置き換える

        strTemp = Replace(strTemp, Chr(13), Chr(9)) '改行コード(CR)をタブに置き換える

        strTemp = gSakugenMokuhyo
        strTemp = Replace(strTemp, Chr(10), Chr(9)) '改行コード(LF)をタブに置き換える

        dlg.Dispose()
        ' The current tab index is kept and LastTabPage cleared to -1 before TopBtn_Click is
        ' called with it; LastTabPage is read again after the call, so the value TopBtn_Click
        ' leaves decides whether sitanohako runs.
        iRtn = LastTabPage
        LastTabPage = -1
        TopBtn_Click(iRtn)
        If LastTabPage = 2 Then
            sitanohako()
        End If

        If gJigyosyo <> "" Then
            strNewF = gCompany & "_" & gJigyosyo & ".txt"
        Else
            strNewF = gCompany & ".txt"
        End If
        ' Data is written under the new name first; only then is the old file, if it exists and
        ' its name differs, renamed to name.txt.bak. When the names match, the save has already
        ' replaced that file and nothing is renamed.
        saveDataToFile(dataFilePath & strNewF)
        If System.IO.File.Exists(dataFilePath & strF) Then
            If strNewF <> strF Then
                'rename file
                Try
                    ' Any rename failure is ignored; the new file has already been written at this
                    ' point.
                    Rename(dataFilePath & strF, dataFilePath & strF & ".bak")
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub
#End Region

#Region "ファイル設定"
    ''' <summary>
    ''' Switches the working company through company_chg: Cancel does nothing, OK opens an existing
    ''' data file, and any other result creates a new company via dialog1 in mode 0. Both paths
    ''' first save the current company to its own file, then clear the data tables and the
    ''' save_combo_* state and replay the last tab.
    ''' </summary>
    Private Sub FileBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileBtn.Click
        Dim iRtn As Int32
        Dim strF As String
        Dim dlg As New company_chg
        Dim dlg2 As New dialog1

        ' On tab 1 the input must pass check_kantan_input(1) before anything is switched.
        If LastTabPage = 1 Then
            If check_kantan_input(1) = False Then
                Exit Sub
            End If
        End If
        'ダイアログボックス表示
        iRtn = dlg.ShowDialog()
        ' Only the dialog result is needed afterwards, so the dialog is disposed right away.
        dlg.Dispose()

        If iRtn = System.Windows.Forms.DialogResult.Cancel Then
            '取り消しが押されたときの処理
            Exit Sub
        ElseIf iRtn = System.Windows.Forms.DialogResult.OK Then
            '読み込むボタンが押された場合

            OpenFileDialog1.FileName = ""
            OpenFileDialog1.InitialDirectory = dataFilePath
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' In Visual Basic a String compared with Nothing is equal when empty, so this is
                ' the same empty-office test used in InfoBtn_Click.
                If gJigyosyo <> Nothing Then
                    strF = gCompany & "_" & gJigyosyo & ".txt"
                Else
                    strF = gCompany & ".txt"
                End If
                ' The current data is saved before loading; if loadDataFromFile_Company fails, the
                ' handler exits before the tables are cleared or the folder changes.
                saveDataToFile(dataFilePath & strF) '今の状況を保存

                strF = OpenFileDialog1.FileName
                If loadDataFromFile_Company(strF) = False Then Exit Sub
                '読み込んだファイルのフォルダを保存
                dataFilePath = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                If Microsoft.VisualBasic.Right(dataFilePath, 1) <> "\" Then
                    dataFilePath = dataFilePath & "\"
                End If

                Label_Kigyo.Text = gCompany
                Label_Jigyosyo.Text = gJigyosyo
                TargetLabel.Text = gHousin

                ' Tables are emptied before loadDataFromFile fills them from the same file, so
                ' rows from the previous company do not remain.
                dataTableIn.Clear()
                dataTableOut.Clear()

                If loadDataFromFile(strF) = False Then
                End If

                ' The saved combo selections and month range are reset so they do not carry over
                ' from the previous company.
                save_combo_one_from = ""
                save_combo_one_to = ""
                save_combo_multi_from = ""
                save_combo_multi_to = ""
                save_combo_startYM = Nothing
                save_combo_lastYM = Nothing


                iRtn = LastTabPage
                LastTabPage = -1
                TopBtn_Click(iRtn)
            End If

        Else
            '新規作成ボタンが押された場合
            If gJigyosyo <> Nothing Then
                strF = gCompany & "_" & gJigyosyo & ".txt"
            Else
                strF = gCompany & ".txt"
            End If
            saveDataToFile(dataFilePath & strF) '今の状況を保存

            ' Mode 0 with blank fields opens the dialog for a new company.
            dlg2.CompanyName = ""
            dlg2.OfficeName = ""
            dlg2.Housin = ""
            dlg2.SakugenMokuhyo = 0
            dlg2.DLGMode = 0
            dlg2.ShowDialog()

            If gCompany = dlg2.CompanyName And gJigyosyo = dlg2.OfficeName Then

            Else
                If dlg2.OfficeName <> Nothing Then
                    strF = dlg2.CompanyName & "_" & dlg2.OfficeName & ".txt"
                Else
                    strF = dlg2.CompanyName & ".txt"
                End If
            End If

            gCompany = dlg2.CompanyName
            gJigyosyo = dlg2.OfficeName
            gHousin = dlg2.Housin
            gSakugenMokuhyo = dlg2.SakugenMokuhyo
            ' Here the target must be 1 to 100; anything else, including the preset 0 when left
            ' unchanged, becomes 5.
            If gSakugenMokuhyo < 1 Or gSakugenMokuhyo > 100 Then
                gSakugenMokuhyo = 5
            End If
            dlg2.Dispose()

            Label_Kigyo.Text = gCompany
            Label_Jigyosyo.Text = gJigyosyo
            TargetLabel.Text = gHousin

            ' Input boxes are emptied and the three combos set to their first item with the prompt
            ' text shown.
            Text1_11.Text = ""
            Text1_12.Text = ""
            Text1_13.Text = ""
            Text2_17.Text = ""
            Combo1.SelectedIndex = 0
            Combo1.Text = "選択してください"
            Combo2.SelectedIndex = 0
            Combo2.Text = "選択してください"
            Combo3.SelectedIndex = 0
            Combo3.Text = "選択してください"
            dataTableIn.Clear()
            dataTableOut.Clear()

            save_combo_one_from = ""
            save_combo_one_to = ""
            save_combo_multi_from = ""
            save_combo_multi_to = ""
            save_combo_startYM = Nothing
            save_combo_lastYM = Nothing


            iRtn = LastTabPage
            LastTabPage = -1
            TopBtn_Click(iRtn)
            ' Here the saved index iRtn, not LastTabPage after the call, decides whether
            ' sitanohako runs.
            If iRtn = 2 Then
                sitanohako()
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Maps input index 0 to 8 to the item name used as the key throughout; any other index returns
    ''' an empty string. Index 2 uses full-width ＬＰ letters, so callers must match that exact text.
    ''' </summary>
    Public Shared Function Get_IN(ByVal Index As Integer) As String
        Get_IN = ""
        Select Case Index
            Case 0
                Get_IN = "電気"
            Case 1
                Get_IN = "都市ガス"
            Case 2
                Get_IN = "ＬＰガス"
            Case 3
                Get_IN = "灯油"
            Case 4
                Get_IN = "ガソリン"
            Case 5
                Get_IN = "軽油"
            Case 6
                Get_IN = "水道"
            Case 7
                Get_IN = "コピー用紙"
            Case 8
                Get_IN = "帳票・その他"
        End Select
    End Function

    ''' <summary>
    ''' Output item names for indexes 0 to 7; any other index returns an empty string.
    ''' </summary>
    Public Shared Function Get_OUT(ByVal Index As Integer) As String
        Get_OUT = ""
        Select Case Index
            Case 0
                Get_OUT = "不燃ごみ"
            Case 1
                Get_OUT = "可燃ごみ"
            Case 2
                Get_OUT = "アルミ"
            Case 3
                Get_OUT = "スチール"
            Case 4
                Get_OUT = "びん"
            Case 5
                Get_OUT = "ペットボトル"
            Case 6
                Get_OUT = "紙"
            Case 7
                Get_OUT = "包装・容器類"
        End Select
    End Function

#Region "商品名から区分を求める"
    ''' <summary>
    ''' Groups an item name by comparing it with the Get_IN/Get_OUT strings; any name matching none
    ''' of the listed ones, including Get_OUT 2 to 7, an empty string or an unknown name, falls into
    ''' the last, catch-all category.
    ''' </summary>
    Public Shared Function getCategory(ByVal hinmei As String) As String
        getCategory = ""
        If hinmei = Get_IN(0) Then
            getCategory = "電気"
        ElseIf hinmei = Get_IN(1) Or hinmei = Get_IN(2) Then
            getCategory = "ガス"
        ElseIf hinmei = Get_IN(3) Or hinmei = Get_IN(4) Or hinmei = Get_IN(5) Then
            getCategory = "油"
        ElseIf hinmei = Get_IN(6) Then
            getCategory = "水"
        ElseIf hinmei = Get_IN(7) Or hinmei = Get_IN(8) Then
            getCategory = "紙"
        ElseIf hinmei = Get_OUT(0) Then
            getCategory = "不燃ごみ"
        ElseIf hinmei = Get_OUT(1) Then
            getCategory = "可燃ごみ"
        Else
            getCategory = "リサイクル"
        End If
    End Function
#End Region

#Region "単位をもとめる"
    ''' <summary>
    ''' Unit label per item name; anything not an input item, including every output item and
    ''' unknown names, gets Kg.
    ''' </summary>
    Public Shared Function getUnit(ByVal hinmei As String) As String
        getUnit = ""
        If hinmei = Get_IN(0) Then
            getUnit = "kwh"
        ElseIf hinmei = Get_IN(1) Or hinmei = Get_IN(2) Then
            getUnit = "m3"
        ElseIf hinmei = Get_IN(3) Or hinmei = Get_IN(4) Or hinmei = Get_IN(5) Then
            getUnit = "Ｌ"
        ElseIf hinmei = Get_IN(6) Then
            getUnit = "m3"
        ElseIf hinmei = Get_IN(7) Or hinmei = Get_IN(8) Then
            getUnit = "Kg"
        Else
            getUnit = "Kg"
        End If
    End Function
#End Region

#Region "品名のINかOUTか"
    ''' <summary>
    ''' Returns "IN" or "OUT" depending on which list holds the name, checking inputs first, and an
    ''' empty string when neither does.
    ''' </summary>
    Public Shared Function hinmei_IO(ByVal hinmei As String) As String
        Dim i As Integer
        hinmei_IO = ""
        For i = 0 To 8
            If Get_IN(i) = hinmei Then
                hinmei_IO = "IN"
                Exit Function
            End If
        Next
        For i = 0 To 7
            If Get_OUT(i) = hinmei Then
                hinmei_IO = "OUT"
                Exit Function
            End If
        Next

    End Function
#End Region

#Region "CO2量は"
    ''' <summary>
    ''' CO2 for one item is the quantity times get_Keisu; the year and month strings only matter for
    ''' city gas.
    ''' </summary>
    Public Function hinmei_co2(ByVal hinmei As String, ByVal ryou As Double, ByVal gasY As String, ByVal gasM As String) As Double
        hinmei_co2 = 0

        hinmei_co2 = ryou * get_Keisu(hinmei, gasY, gasM)
    End Function
#End Region

    ''' <summary>
    ''' Returns the city gas heat value for a year and month from gGasDatas. Entry 0 is used when it
    ''' is the only entry or when the month is after the last entry's date; otherwise entries 1
    ''' onward are scanned in index order and the first whose year/month is on or after the month
    ''' wins. Example: with entry 1 at month M1 and a later entry 2 at M2, a month after M1 but not
    ''' after M2 takes entry 2.
    ''' </summary>
    Private Function get_GasHosei(ByVal y As String, ByVal m As String) As Double
        Dim i As Integer
        Dim gasDate As DateTime
        get_GasHosei = 0.0
        Try
            ' The string is converted to a date; if y or m do not form a valid date, the current
            ' kantan year and month are used instead.
            gasDate = y & "/" & m & "/01"
        Catch ex As Exception
            gasDate = now_kantan_Y & "/" & now_kantan_M & "/1"
        End Try
        ' netsu 0 gives the fixed 41.1; netsu 1 with tani 0 multiplies the stored value by
        ' 0.004186, otherwise uses it as is; any other netsu leaves 0, which makes the city gas
        ' coefficient 0.
        If gGasCount = 1 Then
            If gGasDatas(0).netsu = 0 Then
                get_GasHosei = 41.1
            ElseIf gGasDatas(0).netsu = 1 Then
                If gGasDatas(0).tani = 0 Then
                    get_GasHosei = gGasDatas(0).value * 0.004186
                Else
                    get_GasHosei = gGasDatas(0).value
                End If
            End If
        Else
            Dim gasMod As DateTime
            gasMod = gGasDatas(gGasCount - 1).year & "/" & gGasDatas(gGasCount - 1).month & "/01"
            ' Comparing Ticks is a plain date comparison of the two month starts.
            If gasDate.Ticks > gasMod.Ticks Then
                If gGasDatas(0).netsu = 0 Then
                    get_GasHosei = 41.1
                ElseIf gGasDatas(0).netsu = 1 Then
                    If gGasDatas(0).tani = 0 Then
                        get_GasHosei = gGasDatas(0).value * 0.004186
                    Else
                        get_GasHosei = gGasDatas(0).value
                    End If
                End If
            Else
                For i = 1 To gGasCount - 1
                    gasMod = gGasDatas(i).year & "/" & gGasDatas(i).month & "/01"
                    If gasDate.Ticks <= gasMod.Ticks Then
                        If gGasDatas(i).netsu = 0 Then
                            get_GasHosei = 41.1
                            Exit Function
                        ElseIf gGasDatas(i).netsu = 1 Then
                            If gGasDatas(i).tani = 0 Then
                                get_GasHosei = gGasDatas(i).value * 0.004186
                            Else
                                get_GasHosei = gGasDatas(i).value
                            End If
                        End If
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function

#Region "係数を求める"
    ''' <summary>
    ''' Per-item CO2 coefficient by exact name match; names in neither list also return 0. For city
    ''' gas it is 0.0513 times the heat value, e.g. 0.0513 × 41.1 = 2.10843 with the default.
    ''' </summary>
    Private Function get_Keisu(ByVal hinmei As String, ByVal gasY As String, ByVal gasM As String) As Double
        get_Keisu = 0
        If hinmei = Get_IN(0) Then
            get_Keisu = 0.378
        ElseIf hinmei = Get_IN(1) Then
            '都市ガスは 13A以外の特別な指定のない限り 1nm3=41.1mjが一般的
            get_Keisu = 0.0513 * get_GasHosei(gasY, gasM)
        ElseIf hinmei = Get_IN(2) Then
            get_Keisu = 6.214057199999999
        ElseIf hinmei = Get_IN(3) Then
            get_Keisu = 2.4919300000000004
        ElseIf hinmei = Get_IN(4) Then
            get_Keisu = 2.3216600000000005
        ElseIf hinmei = Get_IN(5) Then
            get_Keisu = 2.62434
        ElseIf hinmei = Get_IN(6) Then
            ' Water, paper and every output item have a zero coefficient, so they add nothing to
            ' CO2.
            get_Keisu = 0
        ElseIf hinmei = Get_IN(7) Then
            get_Keisu = 0
        ElseIf hinmei = Get_IN(8) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(0) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(1) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(2) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(3) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(4) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(5) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(6) Then
            get_Keisu = 0
        ElseIf hinmei = Get_OUT(7) Then
            get_Keisu = 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Color for a chart series index 0 to 16, with 99 giving black; any other index returns the
    ''' default Color value because no case assigns it.
    ''' </summary>
    Public Shared Function getColor(ByVal Index As Integer) As System.Drawing.Color
        Select Case Index
            Case 0
                getColor = Color.FromArgb(255, 0, 254)
            Case 1
                getColor = Color.FromArgb(0, 0, 254)
            Case 2
                getColor = Color.FromArgb(254, 128, 129)
            Case 3
                getColor = Color.FromArgb(0, 254, 0)
            Case 4
                getColor = Color.FromArgb(160, 254, 254)
            Case 5
                getColor = Color.FromArgb(255, 160, 254)
            Case 6
                getColor = Color.FromArgb(255, 255, 0)
            Case 7
                getColor = Color.FromArgb(255, 254, 161)
            Case 8
                getColor = Color.FromArgb(160, 160, 255)
            Case 9
                getColor = Color.FromArgb(255, 159, 160)
            Case 10
                getColor = Color.FromArgb(159, 254, 160)
            Case 11
                getColor = Color.FromArgb(80, 254, 253)
            Case 12
                getColor = Color.FromArgb(254, 80, 255)
            Case 13
                getColor = Color.FromArgb(255, 255, 81)
            Case 14
                getColor = Color.FromArgb(79, 80, 255)
            Case 15
                getColor = Color.FromArgb(255, 79, 79)
            Case 16
                getColor = Color.FromArgb(0, 254, 0)
            Case 99
                getColor = Color.FromArgb(0, 0, 0)

        End Select
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each start produce a single tick, after which focus moves to
        ' Text2_20.
        Timer1.Stop()

        Text2_20.Focus()

    End Sub

End Class
