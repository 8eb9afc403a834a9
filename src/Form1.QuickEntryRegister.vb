Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------------------------------
    'かんたん入力確定
    '入力値チェック後にレポートへ反映
    '----------------------------------
    Private Function kantan_touroku() As Boolean
        ' Collects every problem so the user sees them in one message box. All validation finishes
        ' before the first write. A False return therefore leaves the ledger untouched, and True
        ' means all editable, positive rows were written and the period list refreshed.
        Dim msg As String = ""

        '年月チェック
        If Text1_0.Text = "" Or Text1_1.Text = "" Then
            ' An empty year or month stops the method at once with its own message, before any
            ' pairing is checked. These two failures are therefore never combined with the
            ' messages collected further down, and one message covers either gap.
            MsgBox("年・月の両方を入力する必要があります。")
            ' Returning here leaves every box as typed, so the user can correct the date and
            ' confirm again.
            Return False
        End If
        ' The year is tested before the month, and each failure returns on its own, so at most one
        ' of these two messages appears per call.
        If Not chk_y(Text1_0.Text) Then
            MsgBox("年の入力を確認してください")
            Return False
        End If
        ' Reached only when the year passed chk_y. The month text goes to chk_m as typed, and the
        ' same raw text is later handed to every write call.
        If Not chk_m(Text1_1.Text) Then
            MsgBox("月の入力を確認してください")
            Return False
        End If
        '数量金額チェック（全て入力チェック）
        If Text2_0.Text = "" And Text1_2.Text <> "" Then
            ' The separator goes before each later message, so the box has no leading blank line.
            If msg <> "" Then msg += vbCrLf
            ' The pairing test flags a row where exactly one of its two boxes is filled. With
            ' quantity empty and cost "3000", this branch asks for the quantity. With quantity
            ' "12" and cost empty, the Else branch asks for the cost. Both empty or both filled
            ' add nothing here.
            msg += "電気の数量を入力してください。"
        Else
            ' Reached only when the first test fails, so each row yields at most one pairing
            ' message.
            If Text2_0.Text <> "" And Text1_2.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "電気の金額を入力してください。"
            End If
        End If
        ' This pass does not look at ReadOnly. A half-filled read-only row is still reported here,
        ' even though the format check and the write step below skip it.
        If Text2_1.Text = "" And Text1_3.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "都市ガスの数量を入力してください。"
        Else
            If Text2_1.Text <> "" And Text1_3.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "都市ガスの金額を入力してください。"
            End If
        End If
        ' Each row pairs a Text2_ quantity box with the Text1_ cost box numbered two higher, e.g.
        ' Text2_2 with Text1_4 and Text2_8 with Text1_10.
        If Text2_2.Text = "" And Text1_4.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "ＬＰガスの数量を入力してください。"
        Else
            If Text2_2.Text <> "" And Text1_4.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "ＬＰガスの金額を入力してください。"
            End If
        End If
        If Text2_3.Text = "" And Text1_5.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "灯油の数量を入力してください。"
        Else
            If Text2_3.Text <> "" And Text1_5.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "灯油の金額を入力してください。"
            End If
        End If
        ' The rows are tested in Get_IN order, so the combined message lists problems from
        ' electricity down to 帳票.
        If Text2_4.Text = "" And Text1_6.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "ガソリンの数量を入力してください。"
        Else
            If Text2_4.Text <> "" And Text1_6.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "ガソリンの金額を入力してください。"
            End If
        End If
        If Text2_5.Text = "" And Text1_7.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "軽油の数量を入力してください。"
        Else
            If Text2_5.Text <> "" And Text1_7.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "軽油の金額を入力してください。"
            End If
        End If
        If Text2_6.Text = "" And Text1_8.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "水道(下水道)の数量を入力してください。"
        Else
            If Text2_6.Text <> "" And Text1_8.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "水道(下水道)の金額を入力してください。"
            End If
        End If
        If Text2_7.Text = "" And Text1_9.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "コピー用紙の数量を入力してください。"
        Else
            If Text2_7.Text <> "" And Text1_9.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "コピー用紙の金額を入力してください。"
            End If
        End If
        ' Last paired row. Text2_9 to Text2_16 have no cost box and take no part in this pass.
        If Text2_8.Text = "" And Text1_10.Text <> "" Then
            If msg <> "" Then msg += vbCrLf
            msg += "帳票の数量を入力してください。"
        Else
            If Text2_8.Text <> "" And Text1_10.Text = "" Then
                If msg <> "" Then msg += vbCrLf
                msg += "帳票の金額を入力してください。"
            End If
        End If

        'メッセージ表示後に中断
        If msg <> "" Then
            ' All pairing messages appear in one box, one per line. Format checks have not run
            ' yet, so a malformed number in a row is reported only after that row's pairing is
            ' fixed and the user confirms again.
            MsgBox(msg)
            ' False tells the caller nothing was saved. The method clears no box, so the text
            ' stays for correction.
            Return False
        End If

        '入力値が数量・金額として正しいかチェック
        If Text2_0.ReadOnly = False And Text1_2.ReadOnly = False Then
            ' Only pairs with both boxes filled reach here. Quantities go through chk_single and
            ' costs through chk_integer.
            If Text2_0.Text <> "" And Text1_2.Text <> "" Then
                ' This pass appends the line break after each message instead of before it, so the
                ' text ends with a trailing break.
                If chk_single(Text2_0.Text) = False Then msg += "電気の数量の入力を確認してください。" & vbCrLf
                ' Quantity and cost are checked separately, so one row can add two lines. For
                ' example, a bad quantity and a bad cost for electricity both appear.
                If chk_integer(Text1_2.Text) = False Then msg += "電気の金額の入力を確認してください。" & vbCrLf
            End If
        End If
        ' A row with either box read-only is skipped here and again in the write step, whatever
        ' text it holds.
        If Text2_1.ReadOnly = False And Text1_3.ReadOnly = False Then
            If Text2_1.Text <> "" And Text1_3.Text <> "" Then
                If chk_single(Text2_1.Text) = False Then msg += "都市ガスの数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_3.Text) = False Then msg += "都市ガスの金額の入力を確認してください。" & vbCrLf
            End If
        End If

        If Text2_2.ReadOnly = False And Text1_4.ReadOnly = False Then
            If Text2_2.Text <> "" And Text1_4.Text <> "" Then
                If chk_single(Text2_2.Text) = False Then msg += "LPガスの数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_4.Text) = False Then msg += "LPガスの金額の入力を確認してください。" & vbCrLf
            End If
        End If
        ' Only rows that were fully paired in the first pass, or left fully empty, get this far.
        ' The inner test skips the empty ones.
        If Text2_3.ReadOnly = False And Text1_5.ReadOnly = False Then
            If Text2_3.Text <> "" And Text1_5.Text <> "" Then
                If chk_single(Text2_3.Text) = False Then msg += "灯油の数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_5.Text) = False Then msg += "灯油の金額の入力を確認してください。" & vbCrLf
            End If
        End If

        If Text2_4.ReadOnly = False And Text1_6.ReadOnly = False Then
            If Text2_4.Text <> "" And Text1_6.Text <> "" Then
                If chk_single(Text2_4.Text) = False Then msg += "ガソリンの数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_6.Text) = False Then msg += "ガソリンの金額の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_5.ReadOnly = False And Text1_7.ReadOnly = False Then
            If Text2_5.Text <> "" And Text1_7.Text <> "" Then
                If chk_single(Text2_5.Text) = False Then msg += "軽油の数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_7.Text) = False Then msg += "軽油の金額の入力を確認してください。" & vbCrLf
            End If
        End If

        ' The water row follows the same rule as the fuel rows: a quantity checked by chk_single
        ' and a cost checked by chk_integer.
        If Text2_6.ReadOnly = False And Text1_8.ReadOnly = False Then
            If Text2_6.Text <> "" And Text1_8.Text <> "" Then
                If chk_single(Text2_6.Text) = False Then msg += "水道(下水道)の数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_8.Text) = False Then msg += "水道(下水道)の金額の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_7.ReadOnly = False And Text1_9.ReadOnly = False Then
            If Text2_7.Text <> "" And Text1_9.Text <> "" Then
                If chk_single(Text2_7.Text) = False Then msg += "コピー用紙の数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_9.Text) = False Then msg += "コピー用紙の金額の入力を確認してください。" & vbCrLf
            End If
        End If

        ' Last paired format check. From here on, only the waste quantities are tested.
        If Text2_8.ReadOnly = False And Text1_10.ReadOnly = False Then
            If Text2_8.Text <> "" And Text1_10.Text <> "" Then
                If chk_single(Text2_8.Text) = False Then msg += "帳票の数量の入力を確認してください。" & vbCrLf
                If chk_integer(Text1_10.Text) = False Then msg += "帳票の金額の入力を確認してください。" & vbCrLf
            End If
        End If
        ' Waste rows have a quantity only, so there is no pairing check. An empty box is allowed
        ' and is skipped.
        If Text2_9.ReadOnly = False Then
            If Text2_9.Text <> "" Then
                If chk_single(Text2_9.Text) = False Then msg += "不燃ごみの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        ' Each waste row is checked on its own, so several bad waste entries give several lines in
        ' the same box.
        If Text2_10.ReadOnly = False Then
            If Text2_10.Text <> "" Then
                If chk_single(Text2_10.Text) = False Then msg += "可燃ごみの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_11.ReadOnly = False Then
            If Text2_11.Text <> "" Then
                If chk_single(Text2_11.Text) = False Then msg += "アルミの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_12.ReadOnly = False Then
            If Text2_12.Text <> "" Then
                If chk_single(Text2_12.Text) = False Then msg += "スチールの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_13.ReadOnly = False Then
            If Text2_13.Text <> "" Then
                If chk_single(Text2_13.Text) = False Then msg += "びんの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_14.ReadOnly = False Then
            If Text2_14.Text <> "" Then
                If chk_single(Text2_14.Text) = False Then msg += "ペットボトルの数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_15.ReadOnly = False Then
            If Text2_15.Text <> "" Then
                If chk_single(Text2_15.Text) = False Then msg += "紙の数量の入力を確認してください。" & vbCrLf
            End If
        End If
        If Text2_16.ReadOnly = False Then
            If Text2_16.Text <> "" Then
                If chk_single(Text2_16.Text) = False Then msg += "包装・容器の数量の入力を確認してください。" & vbCrLf
            End If
        End If

        ' Second stop. Nothing has been written yet, so returning here leaves no partial month.
        If msg <> "" Then
            ' Format failures from paired rows and waste rows share this one box.
            MsgBox(msg)
            ' The ledger is still untouched at this point, so the caller can let the user edit and
            ' call again without undoing anything.
            Return False
        End If

        '------------------------------------------------------------------------------
        'かんたん入力値をセット
        '------------------------------------------------------------------------------
        'IN
        If Text2_0.ReadOnly = False And Text1_2.ReadOnly = False Then
            ' A row is written only when Val of both quantity and cost is above zero. Val("") is
            ' 0, so an empty pair is skipped. A pair such as "5" and "0" passes every check above
            ' but writes nothing, with no message.
            If Val(Text2_0.Text) > 0 And Val(Text1_2.Text) > 0 Then
                ' A count of 1 from kobetu_syukei_cnt selects replacing the month's entry. Any
                ' other count adds one, with the final argument True.
                If kobetu_syukei_cnt(Text2_0) = 1 Then
                    ' The Get_IN index follows the row order. 0 electricity, 1 city gas, 2 LP gas,
                    ' 3 kerosene, 4 gasoline, 5 diesel, 6 water, 7 copy paper, 8 帳票. Renumbering
                    ' either the boxes or these indexes breaks the pairing.
                    myRepDataIN(Get_IN(0), Val(Text2_0.Text), Val(Text1_2.Text), Text1_0.Text, Text1_1.Text)
                Else
                    ' The add call takes the same category, quantity, cost, year and month as the
                    ' replace call, plus True. Year and month go in as the raw box text, not as
                    ' numbers.
                    myAddDataIN(Get_IN(0), Val(Text2_0.Text), Val(Text1_2.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' Each row picks replace or add from its own count, so one call can replace some
        ' categories and add to others.
        If Text2_1.ReadOnly = False And Text1_3.ReadOnly = False Then
            If Val(Text2_1.Text) > 0 And Val(Text1_3.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_1) = 1 Then
                    myRepDataIN(Get_IN(1), Val(Text2_1.Text), Val(Text1_3.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(1), Val(Text2_1.Text), Val(Text1_3.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' The writes run one row at a time, in Get_IN order, each through its own call.
        If Text2_2.ReadOnly = False And Text1_4.ReadOnly = False Then
            If Val(Text2_2.Text) > 0 And Val(Text1_4.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_2) = 1 Then
                    myRepDataIN(Get_IN(2), Val(Text2_2.Text), Val(Text1_4.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(2), Val(Text2_2.Text), Val(Text1_4.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_3.ReadOnly = False And Text1_5.ReadOnly = False Then
            If Val(Text2_3.Text) > 0 And Val(Text1_5.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_3) = 1 Then
                    myRepDataIN(Get_IN(3), Val(Text2_3.Text), Val(Text1_5.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(3), Val(Text2_3.Text), Val(Text1_5.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_4.ReadOnly = False And Text1_6.ReadOnly = False Then
            If Val(Text2_4.Text) > 0 And Val(Text1_6.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_4) = 1 Then
                    myRepDataIN(Get_IN(4), Val(Text2_4.Text), Val(Text1_6.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(4), Val(Text2_4.Text), Val(Text1_6.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_5.ReadOnly = False And Text1_7.ReadOnly = False Then
            If Val(Text2_5.Text) > 0 And Val(Text1_7.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_5) = 1 Then
                    myRepDataIN(Get_IN(5), Val(Text2_5.Text), Val(Text1_7.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(5), Val(Text2_5.Text), Val(Text1_7.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If

        ' Val reads the leading number of the text, so "12kg" would count as 12 here. Text reaches
        ' this point only after chk_single or chk_integer accepted it above.
        If Text2_6.ReadOnly = False And Text1_8.ReadOnly = False Then
            If Val(Text2_6.Text) > 0 And Val(Text1_8.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_6) = 1 Then
                    myRepDataIN(Get_IN(6), Val(Text2_6.Text), Val(Text1_8.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(6), Val(Text2_6.Text), Val(Text1_8.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_7.ReadOnly = False And Text1_9.ReadOnly = False Then
            If Val(Text2_7.Text) > 0 And Val(Text1_9.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_7) = 1 Then
                    myRepDataIN(Get_IN(7), Val(Text2_7.Text), Val(Text1_9.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(7), Val(Text2_7.Text), Val(Text1_9.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' Val of the cost for 帳票 is compared with zero just like the other rows, so "0" here
        ' silently skips the row even with a positive quantity.
        If Text2_8.ReadOnly = False And Text1_10.ReadOnly = False Then
            If Val(Text2_8.Text) > 0 And Val(Text1_10.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_8) = 1 Then
                    myRepDataIN(Get_IN(8), Val(Text2_8.Text), Val(Text1_10.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataIN(Get_IN(8), Val(Text2_8.Text), Val(Text1_10.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        'OUT
        If Text2_9.ReadOnly = False Then
            ' As with the paired rows, a zero or empty quantity writes nothing and does not clear
            ' an existing entry.
            If Val(Text2_9.Text) > 0 Then
                ' Waste rows pass only the quantity with the year and month, since there is no
                ' cost box for them.
                If kobetu_syukei_cnt(Text2_9) = 1 Then
                    ' The Get_OUT index follows the waste row order. 0 non-burnable, 1 burnable, 2
                    ' aluminium, 3 steel, 4 bottles, 5 PET bottles, 6 paper, 7 packaging.
                    myRepDataOUT(Get_OUT(0), Val(Text2_9.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(0), Val(Text2_9.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' The burnable row uses Get_OUT(1), matching its place after the non-burnable row in the
        ' waste order.
        If Text2_10.ReadOnly = False Then
            If Val(Text2_10.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_10) = 1 Then
                    myRepDataOUT(Get_OUT(1), Val(Text2_10.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(1), Val(Text2_10.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_11.ReadOnly = False Then
            If Val(Text2_11.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_11) = 1 Then
                    myRepDataOUT(Get_OUT(2), Val(Text2_11.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(2), Val(Text2_11.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' Each waste row tests kobetu_syukei_cnt on its own quantity box, not on the text, exactly
        ' as the paired rows do.
        If Text2_12.ReadOnly = False Then
            If Val(Text2_12.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_12) = 1 Then
                    myRepDataOUT(Get_OUT(3), Val(Text2_12.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(3), Val(Text2_12.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_13.ReadOnly = False Then
            If Val(Text2_13.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_13) = 1 Then
                    myRepDataOUT(Get_OUT(4), Val(Text2_13.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(4), Val(Text2_13.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' A negative quantity fails the greater-than-zero test, like zero, and writes nothing.
        If Text2_14.ReadOnly = False Then
            If Val(Text2_14.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_14) = 1 Then
                    myRepDataOUT(Get_OUT(5), Val(Text2_14.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(5), Val(Text2_14.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        If Text2_15.ReadOnly = False Then
            If Val(Text2_15.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_15) = 1 Then
                    myRepDataOUT(Get_OUT(6), Val(Text2_15.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(6), Val(Text2_15.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If
        ' Last waste row written by this method.
        If Text2_16.ReadOnly = False Then
            If Val(Text2_16.Text) > 0 Then
                If kobetu_syukei_cnt(Text2_16) = 1 Then
                    myRepDataOUT(Get_OUT(7), Val(Text2_16.Text), Text1_0.Text, Text1_1.Text)
                Else
                    myAddDataOUT(Get_OUT(7), Val(Text2_16.Text), Text1_0.Text, Text1_1.Text, True)
                End If
            End If
        End If

        '年月combo再作成
        makeYMcombo(10)
        'かんたん入力値チェック用を更新
        beforeKantan()
        ' These run after makeYMcombo and after every write, so they work on the ledger with all
        ' rows of this call already applied.
        change_kantan_value()

        ' True is also returned when nothing was written, e.g. a valid year and month with every
        ' amount box empty. No pairing or format message arises in that case, and every write is
        ' skipped.
        Return True

    End Function

End Class
