' Runs the quick-entry screen for one month at a time. The year and month chosen in Text1_0 and
' Text1_1 are checked and kept in now_kantan_Y and now_kantan_M. makeKantanScreen then fills nine
' paired in-boxes and eight out-boxes from kobetu_syukei totals, and locks any box that already
' holds data. Clicking a locked box either unlocks it for direct editing or jumps to the
' data-entry screen with the matching grid row selected, depending on how many records
' kobetu_syukei_cnt reports. The box handlers first put the year and month boxes back to the kept
' values, so edits always go to the month last loaded. The gas buttons edit the shared gGasDatas
' and gGasCount through dialogs, then refresh the screen.
Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' Shared by the quick-entry gas button and BtnInGAS; the sender's Name decides whether the
    ''' year and month are restored first, which date a new entry gets, and which refresh runs at
    ''' the end.
    ''' </summary>
    Private Sub Button_GAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GAS.Click, BtnInGAS.Click
        Dim result As DialogResult

        Dim frm2 As New GasInputDialog
        Dim frm3 As GasCountDialog
        Dim gasnetsu, gastani As Integer
        Dim gasvalue As Single
        Dim err_msg As String

        err_msg = ""

        ' Only the quick-entry button restores the year and month boxes. It shows one combined
        ' message and then carries on rather than returning.
        If CType(sender, Button).Name = "Button_GAS" Then

            If Text1_0.Text <> now_kantan_Y Then
                Text1_0.Text = now_kantan_Y
                err_msg = "編集対象の年が変更されています。元の年に戻します。" & vbCrLf
            End If

            If Text1_1.Text <> now_kantan_M Then
                Text1_1.Text = now_kantan_M
                err_msg = err_msg & "編集対象の月が変更されています。元の月に戻します。"
            End If
            If err_msg <> "" Then
                MsgBox(err_msg)
            End If

        End If

        ' With several entries the whole list is edited in GasCountDialog. Exactly five elements
        ' are copied each way, so both arrays need at least five slots. A Cancel leaves gGasDatas
        ' untouched but still reaches the refresh and the gGasEdited = True at the end.
        If gGasCount > 1 Then
            frm3 = New GasCountDialog
            Array.Copy(gGasDatas, frm3.myGasData, 5)
            frm3.GasCount = gGasCount
            result = frm3.ShowDialog() '第二引数に親フォーム??なし
            If result = DialogResult.OK Then
                Array.Copy(frm3.myGasData, gGasDatas, 5)
                gGasCount = frm3.GasCount
            End If
            frm3.Dispose()
            frm2.Dispose()
        Else
            frm2.GasNetsu = gGasDatas(0).netsu
            frm2.GasTani = gGasDatas(0).tani
            frm2.GasValue = gGasDatas(0).value
            result = frm2.ShowDialog() '第二引数に親フォーム??なし
            ' Cancel returns before the refresh, so gGasEdited stays as it was.
            If result = DialogResult.Cancel Then
                frm2.Dispose()
                Return
            End If
            gasnetsu = frm2.GasNetsu
            gastani = frm2.GasTani
            gasvalue = frm2.GasValue
            frm2.Dispose()

            ' In this branch gGasCount is at most 1, so in practice this tests gGasEdited. The
            ' first gas edit skips the question and just overwrites slot 0.
            If gGasCount > 1 Or gGasEdited Then

                Dim fq As HeatValueDialog
                Dim tempDate As Date
                Dim i As Integer
                Dim oldYear, oldMonth As String
                fq = New HeatValueDialog
                ' The text shown in HeatValueDialog: netsu 0 gives the fixed "41.1MJ/m3".
                ' Otherwise the value is shown with a unit picked by tani (0 gives Kcal, anything
                ' else MJ); for example, value 10000 with tani 0 shows "10000Kcal/m3".
                If gasnetsu = 0 Then
                    fq.heatValue = "41.1MJ/m3"
                Else
                    If gastani = 0 Then
                        fq.heatValue = gasvalue & "Kcal/m3"
                    Else
                        fq.heatValue = gasvalue & "MJ/m3"
                    End If
                End If
                result = fq.ShowDialog()
                fq.Dispose()
                ' A No answer keeps the old figures as a separate entry and puts the new ones in
                ' front. Any other answer replaces the single entry in place.
                If result = DialogResult.No Then
                    If CType(sender, Button).Name = "BtnInGAS" Then
                        tempDate = DTPicker1.Value
                    Else
                        If chk_y(now_kantan_Y) And chk_m(now_kantan_M) Then
                            tempDate = CDate(now_kantan_Y & "/" & now_kantan_M & "/1")
                        Else
                            tempDate = Now.AddMonths(-1)
                        End If
                    End If

                    ' The base date is moved back one month: month 5 becomes month 4, and month 1
                    ' becomes month 12 of the year before. On the fallback path Now was already
                    ' moved back one month, so the result is two months back.
                    tempDate = tempDate.AddMonths(-1)

                    ' The old year and month are saved so that a Cancel in GasCountDialog can undo
                    ' this step exactly.
                    oldYear = gGasDatas(0).year
                    oldMonth = gGasDatas(0).month
                    gGasDatas(0).year = tempDate.Year.ToString
                    gGasDatas(0).month = tempDate.Month.ToString
                    ' There is no Step, so the loop counts upward. With gGasCount = 1 it runs once
                    ' (i = 0). It copies slot 0, which already holds the new year and month, into
                    ' slot 1 together with the old netsu, tani and value; slot 0 then gets the new
                    ' figures below.
                    For i = gGasCount - 1 To 0
                        gGasDatas(i + 1).year = gGasDatas(i).year
                        gGasDatas(i + 1).month = gGasDatas(i).month
                        gGasDatas(i + 1).netsu = gGasDatas(i).netsu
                        gGasDatas(i + 1).tani = gGasDatas(i).tani
                        gGasDatas(i + 1).value = gGasDatas(i).value
                    Next
                    gGasDatas(0).netsu = gasnetsu
                    gGasDatas(0).tani = gastani
                    gGasDatas(0).value = gasvalue
                    ' The list now has two entries and is shown in GasCountDialog for
                    ' confirmation.
                    gGasCount = gGasCount + 1

                    frm3 = New GasCountDialog
                    Array.Copy(gGasDatas, frm3.myGasData, 5)
                    frm3.GasCount = gGasCount
                    result = frm3.ShowDialog()
                    If result = DialogResult.OK Then
                        Array.Copy(frm3.myGasData, gGasDatas, 5)
                        gGasCount = frm3.GasCount
                    Else
                        ' Undo on Cancel. With gGasCount = 2 this runs once (i = 1) and copies
                        ' slot 1's old figures back into slot 0. Slot 0's year and month are then
                        ' restored, slot 1 is cleared, and the count drops back to 1.
                        For i = gGasCount - 1 To 1
                            gGasDatas(i - 1).year = gGasDatas(i).year
                            gGasDatas(i - 1).month = gGasDatas(i).month
                            gGasDatas(i - 1).netsu = gGasDatas(i).netsu
                            gGasDatas(i - 1).tani = gGasDatas(i).tani
                            gGasDatas(i - 1).value = gGasDatas(i).value
                        Next
                        gGasDatas(0).year = oldYear
                        gGasDatas(0).month = oldMonth
                        gGasDatas(gGasCount - 1).year = ""
                        gGasDatas(gGasCount - 1).month = ""
                        gGasDatas(gGasCount - 1).netsu = 0
                        gGasDatas(gGasCount - 1).tani = 0
                        gGasDatas(gGasCount - 1).value = 0
                        gGasCount = gGasCount - 1
                    End If
                    frm3.Dispose()
                Else
                    ' The single entry is replaced in place and the count is forced to 1.
                    gGasDatas(0).netsu = gasnetsu
                    gGasDatas(0).tani = gastani
                    gGasDatas(0).value = gasvalue
                    gGasCount = 1
                End If
            Else
                gGasDatas(0).netsu = gasnetsu
                gGasDatas(0).tani = gastani
                gGasDatas(0).value = gasvalue
                gGasCount = 1
            End If
        End If
        ' BtnInGAS refreshes through sitanohako; the quick-entry button refreshes through
        ' change_kantan_value.
        If CType(sender, Button).Name = "BtnInGAS" Then
            sitanohako()
        Else
            change_kantan_value()
        End If
        ' Set on every path that gets here, so from now on a single-entry edit asks
        ' HeatValueDialog before replacing the figures.
        gGasEdited = True
    End Sub

    ''' <summary>
    ''' Checks the year, then the month. A failure shows a message and returns, leaving
    ''' now_kantan_Y, now_kantan_M and the screen unchanged.
    ''' </summary>
    Private Sub Button_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_search.Click
        Dim year_ok As Boolean = True
        Dim month_ok As Boolean = True
        Dim disp_y, disp_m As Integer

        year_ok = chk_y(Text1_0.Text)
        If Not year_ok Then
            MsgBox("年の入力を確認してください。")
            Return
        End If
        disp_y = CInt(Text1_0.Text)

        month_ok = chk_m(Text1_1.Text)
        If Not month_ok Then
            MsgBox("月の入力を確認してください。" & vbCrLf & "「1」から「12」の間で入力してください。")
            Return
        End If
        disp_m = CInt(Text1_1.Text)

        ' These are stored only after both checks pass. The other handlers compare the year and
        ' month boxes against these strings, so the boxes are given the same text ("04" becomes
        ' "4").
        now_kantan_Y = disp_y.ToString
        now_kantan_M = disp_m.ToString
        Text1_0.Text = now_kantan_Y
        Text1_1.Text = now_kantan_M

        ' The boxes are rebuilt for the new month before change_kantan_value runs.
        makeKantanScreen(disp_y, disp_m)
        change_kantan_value()
    End Sub

    ''' <summary>
    ''' Goes through row indices 0 to dataTableIn.Rows.Count - 1, reading MSFlexGrid1 column 0 as a
    ''' date and column 2 as the item name. So the grid's rows are expected to line up with
    ''' dataTableIn. The first row that matches on year, month and name becomes the current cell
    ''' (column 2) and the selected row. With no match the grid selection is left as it was.
    ''' </summary>
    Private Sub search_from_in_and_select(ByVal y As Integer, ByVal m As Integer, ByVal hinmei As String)

        Dim i As Integer
        Dim tempDate As Date
        Dim temp_cell As DataGridCell

        For i = 0 To dataTableIn.Rows.Count - 1
            tempDate = CType(MSFlexGrid1.Item(i, 0), Date)
            If tempDate.Year = y And tempDate.Month = m Then
                If CStr(MSFlexGrid1.Item(i, 2)) = hinmei Then
                    temp_cell = New DataGridCell(i, 2)
                    MSFlexGrid1.CurrentCell = temp_cell
                    MSFlexGrid1.Select(i)
                    Exit For
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same search as the in-grid version, over dataTableOut and MSFlexGrid2.
    ''' </summary>
    Private Sub search_from_out_and_select(ByVal y As Integer, ByVal m As Integer, ByVal hinmei As String)

        Dim i As Integer
        Dim tempDate As Date
        Dim temp_cell As DataGridCell

        For i = 0 To dataTableOut.Rows.Count - 1
            tempDate = CType(MSFlexGrid2.Item(i, 0), Date)
            If tempDate.Year = y And tempDate.Month = m Then
                If CStr(MSFlexGrid2.Item(i, 2)) = hinmei Then
                    temp_cell = New DataGridCell(i, 2)
                    MSFlexGrid2.CurrentCell = temp_cell
                    MSFlexGrid2.Select(i)
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps a box to its item name. Both boxes of an in-pair give the same Get_IN index; for
    ''' example, Text2_2 and Text1_4 both give Get_IN(2). Text2_9 to Text2_16 give Get_OUT(0) to
    ''' Get_OUT(7), and any other name gives "".
    ''' </summary>
    Private Function search_hinmei_from_textbox(ByVal tb As TextBox) As String
        Dim ret As String = ""

        If tb.Name = "Text2_0" Or tb.Name = "Text1_2" Then
            ret = Get_IN(0)
        ElseIf tb.Name = "Text2_1" Or tb.Name = "Text1_3" Then
            ret = Get_IN(1)
        ElseIf tb.Name = "Text2_2" Or tb.Name = "Text1_4" Then
            ret = Get_IN(2)
        ElseIf tb.Name = "Text2_3" Or tb.Name = "Text1_5" Then
            ret = Get_IN(3)
        ElseIf tb.Name = "Text2_4" Or tb.Name = "Text1_6" Then
            ret = Get_IN(4)
        ElseIf tb.Name = "Text2_5" Or tb.Name = "Text1_7" Then
            ret = Get_IN(5)
        ElseIf tb.Name = "Text2_6" Or tb.Name = "Text1_8" Then
            ret = Get_IN(6)
        ElseIf tb.Name = "Text2_7" Or tb.Name = "Text1_9" Then
            ret = Get_IN(7)
        ElseIf tb.Name = "Text2_8" Or tb.Name = "Text1_10" Then
            ret = Get_IN(8)
        ElseIf tb.Name = "Text2_9" Then
            ret = Get_OUT(0)
        ElseIf tb.Name = "Text2_10" Then
            ret = Get_OUT(1)
        ElseIf tb.Name = "Text2_11" Then
            ret = Get_OUT(2)
        ElseIf tb.Name = "Text2_12" Then
            ret = Get_OUT(3)
        ElseIf tb.Name = "Text2_13" Then
            ret = Get_OUT(4)
        ElseIf tb.Name = "Text2_14" Then
            ret = Get_OUT(5)
        ElseIf tb.Name = "Text2_15" Then
            ret = Get_OUT(6)
        ElseIf tb.Name = "Text2_16" Then
            ret = Get_OUT(7)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Because of the ElseIf, at most one box is restored and one message shown per focus. If both
    ''' were changed, the month is fixed on the next focus. Focus itself is not blocked.
    ''' </summary>
    Private Sub kantan_text_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2_1.GotFocus, Text2_0.GotFocus, Text2_2.GotFocus, Text1_2.GotFocus, Text1_3.GotFocus, Text1_4.GotFocus, Text2_3.GotFocus, Text2_4.GotFocus, Text2_5.GotFocus, Text2_6.GotFocus, Text2_7.GotFocus, Text2_8.GotFocus, Text1_5.GotFocus, Text1_6.GotFocus, Text1_7.GotFocus, Text1_8.GotFocus, Text1_9.GotFocus, Text1_10.GotFocus, Text2_9.GotFocus, Text2_10.GotFocus, Text2_11.GotFocus, Text2_12.GotFocus, Text2_13.GotFocus, Text2_14.GotFocus, Text2_15.GotFocus, Text2_16.GotFocus
        Dim mes As String

        If Text1_0.Text <> now_kantan_Y Then
            Text1_0.Text = now_kantan_Y
            mes = "編集対象の年が変更されています。元の年に戻します。"
            MsgBox(mes)
        ElseIf Text1_1.Text <> now_kantan_M Then
            Text1_1.Text = now_kantan_M
            mes = "編集対象の月が変更されています。元の月に戻します。"
            MsgBox(mes)
        End If

    End Sub

    ''' <summary>
    ''' Click handler for the in-boxes. The ReadOnly state set by manageKantanTextIn tells it
    ''' whether the month already has data for this item.
    ''' </summary>
    Private Sub kantan_text_IN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2_1.Click, Text2_0.Click, Text2_2.Click, Text1_2.Click, Text1_3.Click, Text1_4.Click, Text2_3.Click, Text2_4.Click, Text2_5.Click, Text2_6.Click, Text2_7.Click, Text2_8.Click, Text1_5.Click, Text1_6.Click, Text1_7.Click, Text1_8.Click, Text1_9.Click, Text1_10.Click

        Dim c As Integer
        Dim hinmei As String
        Dim res As DialogResult
        Dim tb As TextBox
        Dim mes As String

        tb = CType(sender, TextBox)

        ' After restoring, the click returns and does nothing else; the user has to click again.
        If Text1_0.Text <> now_kantan_Y Then
            Text1_0.Text = now_kantan_Y
            mes = "編集対象の年が変更されています。元の年に戻します。"
            MsgBox(mes)
            Return
        ElseIf Text1_1.Text <> now_kantan_M Then
            Text1_1.Text = now_kantan_M
            mes = "編集対象の月が変更されています。元の月に戻します。"
            MsgBox(mes)
            Return
        End If

        ' A box that is already editable has no stored data to protect, so the click is left
        ' alone.
        If Not tb.ReadOnly Then
            Return
        End If

        If Not chk_y(Text1_0.Text) Or Not chk_m(Text1_1.Text) Then
            mes = "年・月の入力を確認してください。"
            MsgBox(mes)
            Return
        End If

        ' c is the number of stored records behind this box for the current year and month.
        c = kobetu_syukei_cnt(tb)

        ' Exactly one record: kantan_ask decides. No goes to the data-entry screen, Cancel does
        ' nothing, and any other result unlocks both boxes of the pair.
        If c = 1 Then
            Dim kantan_ask1 As New kantan_ask
            res = kantan_ask1.ShowDialog
            If res = DialogResult.No Then
                kantan_ask1.Dispose()
                ' LastIOTabPage 0 picks the in side, the matching row is selected, and
                ' TopBtn_Click(2) switches screens.
                LastIOTabPage = 0
                hinmei = search_hinmei_from_textbox(tb)
                search_from_in_and_select(CInt(Text1_0.Text), CInt(Text1_1.Text), hinmei)
                TopBtn_Click(2)
            ElseIf res = DialogResult.Cancel Then
                kantan_ask1.Dispose()
                Return
            Else
                kantan_ask1.Dispose()
                setReadOnly(tb, False)
            End If
        ElseIf c = 0 Then
            ' With no records only the clicked box is unlocked; its partner keeps its own ReadOnly
            ' state.
            tb.ReadOnly = False
        Else
            ' Any other count, such as several records, never allows direct editing. Only OK moves
            ' to the data-entry screen.
            mes = "同年同月で複数件数入力されている項目です。編集を行う場合は「データ入力」画面に移動します。" & vbCrLf & "よろしいですか。"
            res = MessageBox.Show(mes, "編集の確認", MessageBoxButtons.OKCancel)
            If res = DialogResult.OK Then
                LastIOTabPage = 0
                hinmei = search_hinmei_from_textbox(tb)
                search_from_in_and_select(CInt(Text1_0.Text), CInt(Text1_1.Text), hinmei)
                TopBtn_Click(2)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the in handler, with three differences: LastIOTabPage 1, the out grid, and a single
    ''' box. Here the message is shown before the box text is restored.
    ''' </summary>
    Private Sub kantan_text_OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2_9.Click, Text2_10.Click, Text2_11.Click, Text2_12.Click, Text2_13.Click, Text2_14.Click, Text2_15.Click, Text2_16.Click
        Dim c As Integer
        Dim hinmei As String
        Dim res As DialogResult
        Dim tb As TextBox
        Dim mes As String

        tb = CType(sender, TextBox)

        If Text1_0.Text <> now_kantan_Y Then
            mes = "編集対象の年が変更されています。元の年に戻します。"
            MsgBox(mes)
            Text1_0.Text = now_kantan_Y
            Return
        ElseIf Text1_1.Text <> now_kantan_M Then
            mes = "編集対象の月が変更されています。元の月に戻します。"
            MsgBox(mes)
            Text1_1.Text = now_kantan_M
            Return
        End If

        If Not tb.ReadOnly Then
            Return
        End If

        If Not chk_y(Text1_0.Text) Or Not chk_m(Text1_1.Text) Then
            mes = "年・月の入力を確認してください。"
            MsgBox(mes)
            Return
        End If

        c = kobetu_syukei_cnt(tb)

        If c = 1 Then
            Dim kantan_ask1 As New kantan_ask
            res = kantan_ask1.ShowDialog
            If res = DialogResult.No Then
                kantan_ask1.Dispose()
                LastIOTabPage = 1
                hinmei = search_hinmei_from_textbox(tb)
                search_from_out_and_select(CInt(Text1_0.Text), CInt(Text1_1.Text), hinmei)
                TopBtn_Click(2)
            ElseIf res = DialogResult.Cancel Then
                kantan_ask1.Dispose()
                Return
            Else
                kantan_ask1.Dispose()
                setReadOnly(tb, False)
            End If
        ElseIf c = 0 Then
            tb.ReadOnly = False
        Else
            mes = "同年同月で複数件数入力されている項目です。編集を行う場合は「データ入力」画面に移動します。" & vbCrLf & "よろしいですか。"
            res = MessageBox.Show(mes, "編集の確認", MessageBoxButtons.OKCancel)
            If res = DialogResult.OK Then
                LastIOTabPage = 1
                hinmei = search_hinmei_from_textbox(tb)
                search_from_out_and_select(CInt(Text1_0.Text), CInt(Text1_1.Text), hinmei)
                TopBtn_Click(2)
            End If
        End If


    End Sub

    ''' <summary>
    ''' In-pairs are locked or unlocked together, whichever box of the pair is passed; for example,
    ''' Text1_4 sets both Text2_2 and Text1_4. Any other box is set on its own.
    ''' </summary>
    Private Sub setReadOnly(ByVal tb As TextBox, ByVal flag As Boolean)

        If tb.Name = "Text2_0" Or tb.Name = "Text1_2" Then
            Text2_0.ReadOnly = flag
            Text1_2.ReadOnly = flag
        ElseIf tb.Name = "Text2_1" Or tb.Name = "Text1_3" Then
            Text2_1.ReadOnly = flag
            Text1_3.ReadOnly = flag
        ElseIf tb.Name = "Text2_2" Or tb.Name = "Text1_4" Then
            Text2_2.ReadOnly = flag
            Text1_4.ReadOnly = flag
        ElseIf tb.Name = "Text2_3" Or tb.Name = "Text1_5" Then
            Text2_3.ReadOnly = flag
            Text1_5.ReadOnly = flag
        ElseIf tb.Name = "Text2_4" Or tb.Name = "Text1_6" Then
            Text2_4.ReadOnly = flag
            Text1_6.ReadOnly = flag
        ElseIf tb.Name = "Text2_5" Or tb.Name = "Text1_7" Then
            Text2_5.ReadOnly = flag
            Text1_7.ReadOnly = flag
        ElseIf tb.Name = "Text2_6" Or tb.Name = "Text1_8" Then
            Text2_6.ReadOnly = flag
            Text1_8.ReadOnly = flag
        ElseIf tb.Name = "Text2_7" Or tb.Name = "Text1_9" Then
            Text2_7.ReadOnly = flag
            Text1_9.ReadOnly = flag
        ElseIf tb.Name = "Text2_8" Or tb.Name = "Text1_10" Then
            Text2_8.ReadOnly = flag
            Text1_10.ReadOnly = flag
        Else
            tb.ReadOnly = flag
        End If

    End Sub

    ''' <summary>
    ''' If either box fails its check, both fall back to today's year and month. now_kantan_Y and
    ''' now_kantan_M take the box text as it stands, so valid text is not normalised here as it is
    ''' in Button_search_Click.
    ''' </summary>
    Private Sub beforeKantan()

        Dim result As Boolean
        Dim tmp_y, tmp_m As Integer

        result = chk_y(Text1_0.Text)
        If result Then result = chk_m(Text1_1.Text)
        If result Then
            tmp_y = CInt(Text1_0.Text)
            tmp_m = CInt(Text1_1.Text)
        Else
            tmp_y = Today.Year
            tmp_m = Today.Month
            Text1_0.Text = tmp_y.ToString
            Text1_1.Text = tmp_m.ToString
        End If

        now_kantan_Y = Text1_0.Text
        now_kantan_M = Text1_1.Text

        makeKantanScreen(tmp_y, tmp_m)

    End Sub

    ''' <summary>
    ''' Each in-item fills a value box and a quantity box from Get_IN(0..8); each out-item fills one
    ''' box from Get_OUT(0..7).
    ''' </summary>
    Private Sub makeKantanScreen(ByVal y As Integer, ByVal m As Integer)

        manageKantanTextIn(y, m, Get_IN(0), Text2_0, Text1_2)
        manageKantanTextIn(y, m, Get_IN(1), Text2_1, Text1_3)
        manageKantanTextIn(y, m, Get_IN(2), Text2_2, Text1_4)
        manageKantanTextIn(y, m, Get_IN(3), Text2_3, Text1_5)
        manageKantanTextIn(y, m, Get_IN(4), Text2_4, Text1_6)
        manageKantanTextIn(y, m, Get_IN(5), Text2_5, Text1_7)
        manageKantanTextIn(y, m, Get_IN(6), Text2_6, Text1_8)
        manageKantanTextIn(y, m, Get_IN(7), Text2_7, Text1_9)
        manageKantanTextIn(y, m, Get_IN(8), Text2_8, Text1_10)

        manageKantanTextOut(y, m, Get_OUT(0), Text2_9)
        manageKantanTextOut(y, m, Get_OUT(1), Text2_10)
        manageKantanTextOut(y, m, Get_OUT(2), Text2_11)
        manageKantanTextOut(y, m, Get_OUT(3), Text2_12)
        manageKantanTextOut(y, m, Get_OUT(4), Text2_13)
        manageKantanTextOut(y, m, Get_OUT(5), Text2_14)
        manageKantanTextOut(y, m, Get_OUT(6), Text2_15)
        manageKantanTextOut(y, m, Get_OUT(7), Text2_16)

    End Sub

    ''' <summary>
    ''' The boxes are filled and locked only when both totals (kind 0 and kind 1) are nonzero. If
    ''' either is zero, both are cleared and unlocked. Format "0.##" turns 1234.567 into "1234.57"
    ''' and 12 into "12". CInt rounds halves to even, so a quantity of 2.5 shows "2".
    ''' </summary>
    Private Sub manageKantanTextIn(ByVal y As Integer, ByVal m As Integer, ByVal name As String, ByVal t1 As TextBox, ByVal t2 As TextBox)
        Dim keijyou, suuryou As Double

        keijyou = kobetu_syukei(y, m, name, 0)
        suuryou = kobetu_syukei(y, m, name, 1)

        If keijyou <> 0 And suuryou <> 0 Then

            t1.Text = Format(keijyou, "0.##")
            t2.Text = CStr(CInt(suuryou))

            t1.ReadOnly = True
            t2.ReadOnly = True
        Else
            t1.Text = ""
            t2.Text = ""

            t1.ReadOnly = False
            t2.ReadOnly = False
        End If

    End Sub
    ''' <summary>
    ''' Out-items use only the kind 0 total. Nonzero fills and locks the box; zero clears and
    ''' unlocks it.
    ''' </summary>
    Private Sub manageKantanTextOut(ByVal y As Integer, ByVal m As Integer, ByVal name As String, ByVal t1 As TextBox)

        Dim keijyou As Double

        keijyou = kobetu_syukei(y, m, name, 0)

        If keijyou <> 0 Then

            t1.Text = Format(keijyou, "0.##")

            t1.ReadOnly = True
        Else
            t1.Text = ""

            t1.ReadOnly = False
        End If


    End Sub

End Class
