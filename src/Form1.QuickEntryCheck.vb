' Guards the quick-entry screen against losing typed values and confirms each registration. The
' check function scans the editable text boxes for any non-empty value. If it finds one, it asks
' whether to register first, calling kantan_touroku on Yes. It returns that call's result on Yes
' and True otherwise, so callers can decide whether to proceed. The OK button handler first
' restores the year or month box if it differs from now_kantan_Y or now_kantan_M, and registers
' only after a Yes confirmation once both match.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mode picks the prompt text: 0 for switching screens, 1 for selecting an office, 2 for
    ''' exiting.
    ''' </summary>
    Private Function check_kantan_input(ByVal mode As Integer) As Boolean
        Dim result As Boolean
        Dim change As Boolean = False
        Dim comment As String
        Dim yes_no As System.Windows.Forms.DialogResult

        '変更があるかどうかチェックする
        If Text2_0.ReadOnly = False And Text2_0.Text <> "" Then change = True
        ' Only a box that is editable and non-empty counts, and a single match sets change. A
        ' read-only box holding text is ignored, and Text1_0 and Text1_1 are not scanned.
        If Text1_2.ReadOnly = False And Text1_2.Text <> "" Then change = True
        If Text2_1.ReadOnly = False And Text2_1.Text <> "" Then change = True
        If Text1_3.ReadOnly = False And Text1_3.Text <> "" Then change = True
        If Text2_2.ReadOnly = False And Text2_2.Text <> "" Then change = True
        If Text1_4.ReadOnly = False And Text1_4.Text <> "" Then change = True
        If Text2_3.ReadOnly = False And Text2_3.Text <> "" Then change = True
        If Text1_5.ReadOnly = False And Text1_5.Text <> "" Then change = True
        If Text2_4.ReadOnly = False And Text2_4.Text <> "" Then change = True
        If Text1_6.ReadOnly = False And Text1_6.Text <> "" Then change = True
        If Text2_5.ReadOnly = False And Text2_5.Text <> "" Then change = True
        If Text1_7.ReadOnly = False And Text1_7.Text <> "" Then change = True
        If Text2_6.ReadOnly = False And Text2_6.Text <> "" Then change = True
        If Text1_8.ReadOnly = False And Text1_8.Text <> "" Then change = True
        If Text2_7.ReadOnly = False And Text2_7.Text <> "" Then change = True
        If Text1_9.ReadOnly = False And Text1_9.Text <> "" Then change = True
        If Text2_8.ReadOnly = False And Text2_8.Text <> "" Then change = True
        If Text1_10.ReadOnly = False And Text1_10.Text <> "" Then change = True
        If Text2_9.ReadOnly = False And Text2_9.Text <> "" Then change = True
        If Text2_10.ReadOnly = False And Text2_10.Text <> "" Then change = True
        If Text2_11.ReadOnly = False And Text2_11.Text <> "" Then change = True
        If Text2_12.ReadOnly = False And Text2_12.Text <> "" Then change = True
        If Text2_13.ReadOnly = False And Text2_13.Text <> "" Then change = True
        If Text2_14.ReadOnly = False And Text2_14.Text <> "" Then change = True
        If Text2_15.ReadOnly = False And Text2_15.Text <> "" Then change = True
        If Text2_16.ReadOnly = False And Text2_16.Text <> "" Then change = True

        If change = True Then

            If mode = 0 Then '画面を切り替え時

                comment = "編集中の値があります。入力してから、画面を切り替えますか？"

            ElseIf mode = 1 Then '事業所を選択時

                comment = "編集中の値があります。入力してから、事業所を選択しますか？"

            ElseIf mode = 2 Then '終了時

                comment = "編集中の値があります。入力してから、終了しますか？" + vbCrLf + "「いいえ」を選択すると入力せずに終了します。"

            End If

            yes_no = MessageBox.Show(comment, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            ' On No the result is True, so the caller carries on without registering. For mode 2
            ' the prompt tells the user that No exits without input.
            If yes_no = DialogResult.Yes Then
                result = kantan_touroku()
            Else
                result = True
            End If

        Else

            result = True

        End If

        check_kantan_input = result

    End Function

    '以下、コントロールイベント

    '登録ボタンクリック時
    Private Sub Command_kantan_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command_kantan_ok.Click

        Dim yes_no As System.Windows.Forms.DialogResult

        ' The year is compared before the month, so one click reports at most one mismatch. It
        ' then resets that box instead of registering, which means the user must click again.
        If Text1_0.Text <> now_kantan_Y Then
            MsgBox("編集対象の年が変更されています。元の年に戻します。")
            Text1_0.Text = now_kantan_Y
        ElseIf Text1_1.Text <> now_kantan_M Then
            MsgBox("編集対象の月が変更されています。元の月に戻します。")
            Text1_1.Text = now_kantan_M
        Else
            yes_no = MessageBox.Show("登録します。よろしいですか？", "簡単入力", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If yes_no = DialogResult.No Then
                Exit Sub
            End If

            ' This is reached only when both year and month still match and the user chose Yes.
            ' The Boolean returned by kantan_touroku is not used here.
            kantan_touroku()
        End If

    End Sub

End Class
