' Finds the earliest and latest dates in column 0 of two grids, builds the label for the start of
' a fiscal-year period, chooses face images for the centre picture boxes by comparing figures
' shown in labels, and handles two groups of category toggle buttons. Each toggle group keeps its
' last selected index in a field (oldInIndex, oldOutIndex) between clicks, so only the old and new
' buttons are redrawn. Bitmaps are loaded by name through getBMPfromRes. drawFace reads only label
' text, so the labels must already hold their figures when it runs.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DBの中で一番古い年月日 を返す
    ''' </summary>
    Public Function getMostOldDate() As DateTime
        Dim result As DateTime
        Dim i As Integer
        Dim rowCount As Integer
        Dim tmp As String
        ' The default DateTime value (what Nothing gives here) marks "no date found yet". If no
        ' cell holds a valid date, that default value is returned.
        Dim found As DateTime = Nothing

        ' The row count comes from dataTableIn, but the cells are read from MSFlexGrid1, so the
        ' two must cover the same rows. Reading them in reverse order does not change the minimum.
        rowCount = dataTableIn.Rows.Count
        For i = rowCount - 1 To 0 Step -1
            tmp = CStr(MSFlexGrid1(i, 0))
            ' Blank and unparseable cells are skipped, so CDate is called only on text that IsDate
            ' has accepted.
            If tmp <> "" AndAlso IsDate(tmp) Then
                ' The first valid date seeds the running minimum, and each later date replaces it
                ' only when it is strictly earlier.
                If found = Nothing Then
                    found = CDate(tmp)
                ElseIf found > CDate(tmp) Then
                    found = CDate(tmp)
                End If
            End If
        Next i

        ' The second pass continues from the minimum left by the first pass, so the result is the
        ' earliest date across both grids. Its rows are bounded by dataTableOut in the same way.
        rowCount = dataTableOut.Rows.Count
        For i = rowCount - 1 To 0 Step -1
            tmp = CStr(MSFlexGrid2(i, 0))
            If tmp <> "" AndAlso IsDate(tmp) Then
                If found = Nothing Then
                    found = CDate(tmp)
                ElseIf found > CDate(tmp) Then
                    found = CDate(tmp)
                End If
            End If
        Next i

        result = found
        getMostOldDate = result
    End Function

    ''' <summary>
    ''' DBの中で一番新しい年月日 を返す
    ''' </summary>
    Public Function getMostNewDate() As DateTime
        Dim result As DateTime
        Dim i As Integer
        Dim rowCount As Integer
        Dim tmp As String
        ' The same default-value sentinel is used as in getMostOldDate, and it is also the result
        ' when no valid date exists.
        Dim found As DateTime = Nothing

        rowCount = dataTableIn.Rows.Count
        For i = rowCount - 1 To 0 Step -1
            tmp = CStr(MSFlexGrid1(i, 0))
            If tmp <> "" AndAlso IsDate(tmp) Then
                If found = Nothing Then
                    found = CDate(tmp)
                ElseIf found < CDate(tmp) Then
                    found = CDate(tmp)
                End If
            End If
        Next i

        rowCount = dataTableOut.Rows.Count
        For i = rowCount - 1 To 0 Step -1
            tmp = CStr(MSFlexGrid2(i, 0))
            If tmp <> "" AndAlso IsDate(tmp) Then
                If found = Nothing Then
                    found = CDate(tmp)
                ElseIf found < CDate(tmp) Then
                    found = CDate(tmp)
                End If
            End If
        Next i

        result = found
        getMostNewDate = result
    End Function

    ''' <summary>
    ''' 年度の集計期間を返す
    ''' </summary>
    Private Function getNendoAtama(ByVal s_y As Integer, ByVal s_m As Integer, ByVal l_y As Integer, ByVal l_m As Integer) As String
        Dim hyouji As String

        ' The arguments are the start year and month (s_) and the latest year and month (l_). When
        ' the latest date is in a later year, the label is pinned to April. April of l_y is used
        ' if l_m is after March, otherwise April of the year before. For example, s_y=5, s_m=10,
        ' l_y=7, l_m=2 gives "0006年04月".
        If l_m > 3 And s_y < l_y Then
            hyouji = Format(l_y, "0000") & "年" & Format(4, "00") & "月"
        Else
            If l_m <= 3 And s_y < l_y Then
                hyouji = Format(l_y - 1, "0000") & "年" & Format(4, "00") & "月"
            Else
                hyouji = Format(s_y, "0000") & "年" & Format(s_m, "00") & "月"
            End If
        End If

        getNendoAtama = hyouji
    End Function

    ''' <summary>
    ''' 中央部の絵の描画
    ''' </summary>
    Private Sub drawFace()
        Dim i As Integer

        ' Each array has 21 slots, but only the slots the loop reads are filled. The tou1, sen0
        ' and rui0 sets fill indexes 0 to 16, the tou2, sen1 and rui1 sets fill 0 to 5 and 17 to
        ' 19, and the picture boxes fill 0 to 19.
        Dim Label_tou1(20) As Label

        Dim Label_tou2(20) As Label

        Dim Label_sen0(20) As Label
        Dim Label_sen1(20) As Label
        Dim Label_rui0(20) As Label
        Dim Label_rui1(20) As Label

        Dim Picture_sen(20) As PictureBox
        Dim Picture_hei(20) As PictureBox

        Dim tmp As String
        Dim tmp1 As String
        Dim tmp2 As String


        Label_tou1(0) = Label_tou1_0
        Label_tou1(1) = Label_tou1_1
        Label_tou1(2) = Label_tou1_2
        Label_tou1(3) = Label_tou1_3
        Label_tou1(4) = Label_tou1_4
        Label_tou1(5) = Label_tou1_5
        Label_tou1(6) = Label_tou1_6
        Label_tou1(7) = Label_tou1_7
        Label_tou1(8) = Label_tou1_8
        Label_tou1(9) = Label_tou1_9
        Label_tou1(10) = Label_tou1_10
        Label_tou1(11) = Label_tou1_11
        Label_tou1(12) = Label_tou1_12
        Label_tou1(13) = Label_tou1_13
        Label_tou1(14) = Label_tou1_14
        Label_tou1(15) = Label_tou1_15
        Label_tou1(16) = Label_tou1_16


        Label_tou2(0) = Label_tou2_0
        Label_tou2(1) = Label_tou2_1
        Label_tou2(2) = Label_tou2_2
        Label_tou2(3) = Label_tou2_3
        Label_tou2(4) = Label_tou2_4
        Label_tou2(5) = Label_tou2_5
        Label_tou2(17) = Label_tou2_17
        Label_tou2(18) = Label_tou2_18
        Label_tou2(19) = Label_tou2_19

        Label_sen0(0) = Label_sen0_0
        Label_sen0(1) = Label_sen0_1
        Label_sen0(2) = Label_sen0_2
        Label_sen0(3) = Label_sen0_3
        Label_sen0(4) = Label_sen0_4
        Label_sen0(5) = Label_sen0_5
        Label_sen0(6) = Label_sen0_6
        Label_sen0(7) = Label_sen0_7
        Label_sen0(8) = Label_sen0_8
        Label_sen0(9) = Label_sen0_9
        Label_sen0(10) = Label_sen0_10
        Label_sen0(11) = Label_sen0_11
        Label_sen0(12) = Label_sen0_12
        Label_sen0(13) = Label_sen0_13
        Label_sen0(14) = Label_sen0_14
        Label_sen0(15) = Label_sen0_15
        Label_sen0(16) = Label_sen0_16

        Label_sen1(0) = Label_sen1_0
        Label_sen1(1) = Label_sen1_1
        Label_sen1(2) = Label_sen1_2
        Label_sen1(3) = Label_sen1_3
        Label_sen1(4) = Label_sen1_4
        Label_sen1(5) = Label_sen1_5
        Label_sen1(17) = Label_sen1_17
        Label_sen1(18) = Label_sen1_18
        Label_sen1(19) = Label_sen1_19


        Label_rui0(0) = Label_rui0_0
        Label_rui0(1) = Label_rui0_1
        Label_rui0(2) = Label_rui0_2
        Label_rui0(3) = Label_rui0_3
        Label_rui0(4) = Label_rui0_4
        Label_rui0(5) = Label_rui0_5
        Label_rui0(6) = Label_rui0_6
        Label_rui0(7) = Label_rui0_7
        Label_rui0(8) = Label_rui0_8
        Label_rui0(9) = Label_rui0_9
        Label_rui0(10) = Label_rui0_10
        Label_rui0(11) = Label_rui0_11
        Label_rui0(12) = Label_rui0_12
        Label_rui0(13) = Label_rui0_13
        Label_rui0(14) = Label_rui0_14
        Label_rui0(15) = Label_rui0_15
        Label_rui0(16) = Label_rui0_16


        Label_rui1(0) = Label_rui1_0
        Label_rui1(1) = Label_rui1_1
        Label_rui1(2) = Label_rui1_2
        Label_rui1(3) = Label_rui1_3
        Label_rui1(4) = Label_rui1_4
        Label_rui1(5) = Label_rui1_5
        Label_rui1(17) = Label_rui1_17
        Label_rui1(18) = Label_rui1_18
        Label_rui1(19) = Label_rui1_19

        Picture_sen(0) = Picture_sen_0
        Picture_sen(1) = Picture_sen_1
        Picture_sen(2) = Picture_sen_2
        Picture_sen(3) = Picture_sen_3
        Picture_sen(4) = Picture_sen_4
        Picture_sen(5) = Picture_sen_5
        Picture_sen(6) = Picture_sen_6
        Picture_sen(7) = Picture_sen_7
        Picture_sen(8) = Picture_sen_8
        Picture_sen(9) = Picture_sen_9
        Picture_sen(10) = Picture_sen_10
        Picture_sen(11) = Picture_sen_11
        Picture_sen(12) = Picture_sen_12
        Picture_sen(13) = Picture_sen_13
        Picture_sen(14) = Picture_sen_14
        Picture_sen(15) = Picture_sen_15
        Picture_sen(16) = Picture_sen_16
        Picture_sen(17) = Picture_sen_17
        Picture_sen(18) = Picture_sen_18
        Picture_sen(19) = Picture_sen_19

        Picture_hei(0) = Picture_hei_0
        Picture_hei(1) = Picture_hei_1
        Picture_hei(2) = Picture_hei_2
        Picture_hei(3) = Picture_hei_3
        Picture_hei(4) = Picture_hei_4
        Picture_hei(5) = Picture_hei_5
        Picture_hei(6) = Picture_hei_6
        Picture_hei(7) = Picture_hei_7
        Picture_hei(8) = Picture_hei_8
        Picture_hei(9) = Picture_hei_9
        Picture_hei(10) = Picture_hei_10
        Picture_hei(11) = Picture_hei_11
        Picture_hei(12) = Picture_hei_12
        Picture_hei(13) = Picture_hei_13
        Picture_hei(14) = Picture_hei_14
        Picture_hei(15) = Picture_hei_15
        Picture_hei(16) = Picture_hei_16
        Picture_hei(17) = Picture_hei_17
        Picture_hei(18) = Picture_hei_18
        Picture_hei(19) = Picture_hei_19


        ' Indexes 0 to 16 compare labels from the first set, and indexes 17 to 19 compare labels
        ' from the second set. The second-set slots 6 to 16 are never read, so leaving them empty
        ' is harmless.
        For i = 0 To 19
            If i < 17 Then
                tmp1 = Label_sen0(i).Text
                ' Commas are removed before Val, because Val stops at the first comma.
                ' Val("1,200") is 1, while Val("1200") is 1200.
                tmp1 = Replace(tmp1, ",", "")

                tmp2 = Label_tou1(i).Text
                tmp2 = Replace(tmp2, ",", "")

                ' An empty label compares equal to Nothing. That case, a zero value and any
                ' non-numeric text (which Val turns into 0) all show face_none.
                If tmp1 = Nothing Then
                    Picture_sen(i).Image = getBMPfromRes("face_none.bmp")
                Else
                    If Val(tmp1) = 0 Then
                        Picture_sen(i).Image = getBMPfromRes("face_none.bmp")
                    Else
                        ' face_o is shown when the tou figure does not exceed the sen figure,
                        ' otherwise face_x. For example, sen "1,200" and tou "1,000" give 1000 <=
                        ' 1200, so face_o.
                        If Val(tmp2) <= Val(tmp1) Then
                            Picture_sen(i).Image = getBMPfromRes("face_o.bmp")
                        Else
                            Picture_sen(i).Image = getBMPfromRes("face_x.bmp")
                        End If
                    End If
                End If

                ' The hei picture uses the same rules, but compares the rui figure against the
                ' same tou value (tmp2) taken above for the sen picture.
                tmp = Label_rui0(i).Text
                tmp = Replace(tmp, ",", "")

                If tmp = Nothing Then
                    Picture_hei(i).Image = getBMPfromRes("face_none.bmp")
                Else
                    If Val(tmp) = 0 Then
                        Picture_hei(i).Image = getBMPfromRes("face_none.bmp")
                    Else
                        If Val(tmp2) <= Val(tmp) Then
                            Picture_hei(i).Image = getBMPfromRes("face_o.bmp")
                        Else
                            Picture_hei(i).Image = getBMPfromRes("face_x.bmp")
                        End If
                    End If
                End If
            Else
                ' Indexes 17 to 19 repeat the same three-way choice using the second-set labels
                ' (sen1, tou2, rui1).
                tmp1 = Label_sen1(i).Text
                tmp1 = Replace(tmp1, ",", "")

                tmp2 = Label_tou2(i).Text
                tmp2 = Replace(tmp2, ",", "")

                If tmp1 = Nothing Then
                    Picture_sen(i).Image = getBMPfromRes("face_none.bmp")
                Else
                    If Val(tmp1) = 0 Then
                        Picture_sen(i).Image = getBMPfromRes("face_none.bmp")
                    Else
                        If Val(tmp2) <= Val(tmp1) Then
                            Picture_sen(i).Image = getBMPfromRes("face_o.bmp")
                        Else
                            Picture_sen(i).Image = getBMPfromRes("face_x.bmp")
                        End If
                    End If
                End If

                ' As in the first branch, rui1 is compared against the tou2 value read just above.
                tmp = Label_rui1(i).Text
                tmp = Replace(tmp, ",", "")

                If tmp = Nothing Then
                    Picture_hei(i).Image = getBMPfromRes("face_none.bmp")
                Else
                    If Val(tmp) = 0 Then
                        Picture_hei(i).Image = getBMPfromRes("face_none.bmp")
                    Else
                        If Val(tmp2) <= Val(tmp) Then
                            Picture_hei(i).Image = getBMPfromRes("face_o.bmp")
                        Else
                            Picture_hei(i).Image = getBMPfromRes("face_x.bmp")
                        End If
                    End If
                End If
            End If
        Next i

    End Sub


    ''' <summary>
    ''' 入力、出力のボタンをおしてカテゴリーを選択した時の処理
    ''' </summary>
    Private Sub ToggleBtnIn_Click(ByVal Index As Integer)

        ' The arrays have 10 slots but only indexes 0 to 8 are filled, so Index must be 0 to 8.
        ' The resource name is a prefix plus "on.bmp" or "off.bmp".
        Dim ToggleBtnIn(9) As PictureBox
        Dim BMPFileIn(9) As String
        ToggleBtnIn(0) = ToggleButton0
        ToggleBtnIn(1) = ToggleButton1
        ToggleBtnIn(2) = ToggleButton2
        ToggleBtnIn(3) = ToggleButton3
        ToggleBtnIn(4) = ToggleButton4
        ToggleBtnIn(5) = ToggleButton5
        ToggleBtnIn(6) = ToggleInButton6
        ToggleBtnIn(7) = ToggleInButton7
        ToggleBtnIn(8) = ToggleInButton8
        BMPFileIn(0) = "031電気"
        BMPFileIn(1) = "031都市"
        BMPFileIn(2) = "031LP"
        BMPFileIn(3) = "031灯油"
        BMPFileIn(4) = "031ガソリン"
        BMPFileIn(5) = "031軽油"
        BMPFileIn(6) = "031水道"
        BMPFileIn(7) = "031コピー用紙"
        BMPFileIn(8) = "031帳票"

        Dim tmp As String

        ' oldInIndex must already hold a valid index before the first click, because its entry is
        ' read here. The old button gets its "on" bitmap back and the newly chosen one gets its
        ' "off" bitmap, so "off" marks the current choice. Clicking the current button skips the
        ' redraw.
        If oldInIndex <> Index Then
            tmp = BMPFileIn(oldInIndex) & "on.bmp"
            ToggleBtnIn(oldInIndex).Image = getBMPfromRes(tmp)
            oldInIndex = Index
            tmp = BMPFileIn(Index) & "off.bmp"
            ToggleBtnIn(Index).Image = getBMPfromRes(tmp)
        End If

        ' The category label is refreshed on every click, even when the selection did not change.
        ' Its text is getCategory applied to Get_IN(Index).
        Label_IN.Text = getCategory(Get_IN(Index))

    End Sub

    ''' <summary>
    ''' Each handler forwards the fixed position of its button. The handled control and the number
    ''' passed must stay in step with the ToggleBtnIn array order.
    ''' </summary>
    Private Sub ToggleBtnIn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton0.Click
        ToggleBtnIn_Click(0)
    End Sub

    Private Sub ToggleBtnIn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton1.Click
        ToggleBtnIn_Click(1)
    End Sub

    Private Sub ToggleBtnIn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton2.Click
        ToggleBtnIn_Click(2)
    End Sub

    Private Sub ToggleBtnIn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton3.Click
        ToggleBtnIn_Click(3)
    End Sub

    Private Sub ToggleBtnIn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton4.Click
        ToggleBtnIn_Click(4)
    End Sub

    Private Sub ToggleBtnIn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButton5.Click
        ToggleBtnIn_Click(5)
    End Sub

    Private Sub ToggleBtnIn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleInButton6.Click
        ToggleBtnIn_Click(6)
    End Sub

    Private Sub ToggleBtnIn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleInButton7.Click
        ToggleBtnIn_Click(7)
    End Sub

    Private Sub ToggleBtnIn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleInButton8.Click
        ToggleBtnIn_Click(8)
    End Sub

    Private Sub ToggleBtnOut_Click(ByVal Index As Integer)

        Dim tmp As String
        ' Nine slots are declared but only indexes 0 to 7 are filled, so Index must be 0 to 7.
        ' Bitmap names follow the same prefix plus "on.bmp" or "off.bmp" pattern as the input
        ' group.
        Dim ToggleBtnOut(8) As PictureBox
        Dim BMPFileOut(8) As String
        ToggleBtnOut(0) = OutToggleButton0
        ToggleBtnOut(1) = OutToggleButton1
        ToggleBtnOut(2) = OutToggleButton2
        ToggleBtnOut(3) = OutToggleButton3
        ToggleBtnOut(4) = OutToggleButton4
        ToggleBtnOut(5) = OutToggleButton5
        ToggleBtnOut(6) = OutToggleButton6
        ToggleBtnOut(7) = OutToggleButton7
        BMPFileOut(0) = "032不燃ごみ"
        BMPFileOut(1) = "032可燃ごみ"
        BMPFileOut(2) = "032アルミ"
        BMPFileOut(3) = "032スチール"
        BMPFileOut(4) = "032びん"
        BMPFileOut(5) = "032ペットボトル"
        BMPFileOut(6) = "032紙"
        BMPFileOut(7) = "032包装"

        ' oldOutIndex works like oldInIndex for this group. The previous button is redrawn with
        ' "on", the new one with "off", and nothing is redrawn when the same button is clicked
        ' again.
        If oldOutIndex <> Index Then
            tmp = BMPFileOut(oldOutIndex) & "on.bmp"
            ToggleBtnOut(oldOutIndex).Image = getBMPfromRes(tmp)
            oldOutIndex = Index
            tmp = BMPFileOut(Index) & "off.bmp"
            ToggleBtnOut(Index).Image = getBMPfromRes(tmp)
        End If

        ' Label_OUT is updated on every click from getCategory applied to Get_OUT(Index).
        Label_OUT.Text = getCategory(Get_OUT(Index))

    End Sub

    ''' <summary>
    ''' These handlers pass fixed positions 0 to 7, which must match the order of OutToggleButton0
    ''' to OutToggleButton7 in the ToggleBtnOut array.
    ''' </summary>
    Private Sub ToggleBtnOut_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton0.Click
        ToggleBtnOut_Click(0)
    End Sub

    Private Sub ToggleBtnOut_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton1.Click
        ToggleBtnOut_Click(1)
    End Sub

    Private Sub ToggleBtnOut_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton2.Click
        ToggleBtnOut_Click(2)
    End Sub

    Private Sub ToggleBtnOut_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton3.Click
        ToggleBtnOut_Click(3)
    End Sub

    Private Sub ToggleBtnOut_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton4.Click
        ToggleBtnOut_Click(4)
    End Sub

    Private Sub ToggleBtnOut_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton5.Click
        ToggleBtnOut_Click(5)
    End Sub

    Private Sub ToggleBtnOut_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton6.Click
        ToggleBtnOut_Click(6)
    End Sub

    Private Sub ToggleBtnOut_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutToggleButton7.Click
        ToggleBtnOut_Click(7)
    End Sub

End Class
