' Button and tab handlers for the main form, plus the data-file loader. Input and output records
' live in dataTableIn and dataTableOut and are shown through MSFlexGrid1 and MSFlexGrid2. The add,
' update and delete handlers edit those tables or their grid cells, then rerun makeYMcombo with
' codes 10 and 20 and call sitanohako. TopBtn_Click switches between five pages by showing one
' BASE panel, hiding the rest and swapping the button images, and it records the page in
' LastTabPage; the IN/OUT page also records its sub-tab in LastIOTabPage. loadDataFromFile fills
' the text boxes, combos, gas settings and both tables from a tab-separated Shift_JIS file.
Imports System.IO
Imports System.Drawing
Imports System.Text
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' Updates an input row in place from the date picker, the label, the item and the amount and
    ''' quantity boxes; with an empty table it does nothing.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        ' 入力更新
        If dataTableIn.Rows.Count < 1 Then Exit Sub

        ' Both boxes are checked before any cell is written, so a bad value leaves the row
        ' unchanged.
        If chk_integer((Text1_20.Text)) = False Then
            MsgBox("金額の入力を確認してください")
            Exit Sub
        End If
        If chk_single(Text2_20.Text) = False Then
            MsgBox("数量の入力を確認してください")
            Exit Sub
        End If
        Dim bindingManager As BindingManagerBase = MSFlexGrid1.BindingContext(MSFlexGrid1.DataSource, MSFlexGrid1.DataMember)
        Dim dataView As DataRowView = CType(bindingManager.Current, DataRowView)
        Dim dataRow As DataRow = dataView.Row

        Dim lrow As Int32
        Dim row As Int32
        Dim rowcount As Int32
        row = MSFlexGrid1.CurrentCell.RowNumber
        rowcount = dataTableIn.Rows.Count
        ' The second assignment wins, so rowcount is the binding manager's count of rows rather
        ' than the table's row count.
        rowcount = MSFlexGrid1.BindingContext(MSFlexGrid1.DataSource, MSFlexGrid1.DataMember).Count
        ' The loop bound is fixed at the current row when the loop starts, so the target becomes
        ' the last selected row above the cursor. For example, with the cursor on row 5 and rows 1
        ' and 3 selected, row 3 is updated; with nothing selected above the cursor, the current
        ' row is used.
        For lrow = 0 To row - 1
            If MSFlexGrid1.IsSelected(lrow) Then
                row = lrow
            End If
        Next
        If rowcount = 0 Then
            Exit Sub
        End If

        Dim dTime() As String
        ReDim dTime(4)
        ' The date is written as year/month/day without zero padding, for example 2024/3/5, the
        ' same form the other handlers here use.
        dTime(0) = DTPicker1.Value.Year.ToString
        dTime(1) = "/"
        dTime(2) = DTPicker1.Value.Month.ToString
        dTime(3) = "/"
        dTime(4) = DTPicker1.Value.Day.ToString
        Dim dstr As String
        dstr = String.Concat(dTime)
        MSFlexGrid1.Item(row, 0) = dstr
        MSFlexGrid1.Item(row, 1) = Label_IN.Text
        ' oldInIndex feeds both the item name and, through getUnit, its unit, so columns 2 and 4
        ' always describe the same item.
        MSFlexGrid1.Item(row, 2) = Get_IN(oldInIndex)
        MSFlexGrid1.Item(row, 3) = Format(CSng(Text2_20.Text), "0.00")
        MSFlexGrid1.Item(row, 4) = getUnit(Get_IN(oldInIndex))
        ' Column 5 is the amount divided by the quantity to one decimal, so 1500 and 4 give 375.0;
        ' column 6 keeps the amount as an integer.
        MSFlexGrid1.Item(row, 5) = Format(Val(Text1_20.Text) / Val(Text2_20.Text), "0.0")
        MSFlexGrid1.Item(row, 6) = CInt(Text1_20.Text)
        ' Mono の DataGrid は値を変えても描き直さない
        MSFlexGrid1.Invalidate()

        ' Every edit handler in this file ends with this same tail: makeYMcombo with codes 10 and
        ' 20, then sitanohako, both working from the edited data.
        Call makeYMcombo(10)
        Call makeYMcombo(20)
        sitanohako()
    End Sub
    ''' <summary>
    ''' Deletes the binding manager's current input row after a Yes/No confirmation that quotes the
    ''' row's date and label.
    ''' </summary>
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        ' 入力削除
        Dim row As Int32
        Dim rowcount As Int32
        ' The row quoted in the message comes from the current cell, while the removal below uses
        ' the binding position.
        row = MSFlexGrid1.CurrentCell.RowNumber
        rowcount = dataTableIn.Rows.Count
        If rowcount = 0 Then
            Exit Sub
        End If

        Dim msg As String = "選択したデータ" & vbCrLf & _
                            MSFlexGrid1.Item(row, 0) & "の" & MSFlexGrid1.Item(row, 1) & vbCrLf & _
                            "を削除します。" & vbCrLf & _
                            "よろしいですか。"
        ' Answering No leaves the table untouched.
        If MessageBox.Show(msg, _
                            "削除の確認", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Information) = DialogResult.No Then
            Exit Sub
        End If

        Dim bindingManager As BindingManagerBase = MSFlexGrid1.BindingContext(MSFlexGrid1.DataSource, MSFlexGrid1.DataMember)
        ' Only the binding manager's current row is removed; rows merely highlighted in the grid
        ' are ignored.
        ' Mono の DataGrid は消えた行に現在のセルが残ると落ちるので、一番下の行は先に 1 行上へ移る
        Dim pos As Integer = bindingManager.Position
        ' The pos > 0 test keeps the cursor from moving to row -1 when the only remaining row is
        ' deleted.
        If pos > 0 And pos = bindingManager.Count - 1 Then MSFlexGrid1.CurrentCell = New DataGridCell(pos - 1, 1)
        bindingManager.RemoveAt(pos)
        Call makeYMcombo(10)
        Call makeYMcombo(20)
        sitanohako()
    End Sub
    ''' <summary>
    ''' Appends a new output row; output rows carry no amount, so only the quantity is validated.
    ''' </summary>
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        ' 出力追加
        If chk_single((Text2_21.Text)) = False Then
            MsgBox("数量の入力を確認してください")
            Exit Sub
        End If
        Dim dTime As String
        Dim ary(4) As String
        ary(0) = DTPicker2.Value.Year.ToString
        ary(1) = "/"
        ary(2) = DTPicker2.Value.Month.ToString
        ary(3) = "/"
        ary(4) = DTPicker2.Value.Day.ToString
        dTime = String.Concat(ary)

        ' The five values follow the output table's column order: date, label, item, quantity with
        ' two decimals, and unit.
        dataTableOut.Rows.Add(New Object() {dTime, _
                                            Label_OUT.Text, _
                                            Get_OUT(oldOutIndex), _
                                            Format(CSng(Text2_21.Text), "0.00"), _
                                            getUnit(Get_OUT(oldOutIndex))})
        ' The cursor moves to the new last row, column 1, so the added record becomes the current
        ' one.
        MSFlexGrid2.CurrentCell = New DataGridCell(dataTableOut.Rows.Count - 1, 1)

        Call makeYMcombo(10)
        Call makeYMcombo(20)
        sitanohako()
    End Sub
    ''' <summary>
    ''' Overwrites the output row under the current cell; unlike the input update, it ignores which
    ''' rows are selected in the grid.
    ''' </summary>
    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        ' 出力更新
        If dataTableOut.Rows.Count < 1 Then Exit Sub
        If chk_single((Text2_21.Text)) = False Then
            MsgBox("数量の入力を確認してください")
            Exit Sub
        End If
        Dim dTime As String
        Dim ary(4) As String
        Dim row As Int32
        row = MSFlexGrid2.CurrentCell.RowNumber
        ary(0) = DTPicker2.Value.Year.ToString
        ary(1) = "/"
        ary(2) = DTPicker2.Value.Month.ToString
        ary(3) = "/"
        ary(4) = DTPicker2.Value.Day.ToString
        dTime = String.Concat(ary)

        MSFlexGrid2.Item(row, 0) = dTime
        MSFlexGrid2.Item(row, 1) = Label_OUT.Text
        MSFlexGrid2.Item(row, 2) = Get_OUT(oldOutIndex)
        MSFlexGrid2.Item(row, 3) = Format(CSng(Text2_21.Text), "0.00")
        MSFlexGrid2.Item(row, 4) = getUnit(Get_OUT(oldOutIndex))
        ' Invalidate repaints the grid after the direct cell writes, as in the input update.
        MSFlexGrid2.Invalidate()

        Call makeYMcombo(10)
        Call makeYMcombo(20)
        sitanohako()

    End Sub
    ''' <summary>
    ''' Deletes the current output row, using the same confirmation and the same last-row cursor
    ''' shift as the input delete.
    ''' </summary>
    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        ' 出力削除
        Dim row As Int32
        Dim rowcount As Int32
        row = MSFlexGrid2.CurrentCell.RowNumber
        rowcount = dataTableOut.Rows.Count
        If rowcount = 0 Then
            Exit Sub
        End If

        Dim msg As String = "選択したデータ" & vbCrLf & _
                            MSFlexGrid2.Item(row, 0) & "の" & MSFlexGrid2.Item(row, 1) & vbCrLf & _
                            "を削除します。" & vbCrLf & _
                            "よろしいですか。"
        If MessageBox.Show(msg, _
                            "削除の確認", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Information) = DialogResult.No Then
            Exit Sub
        End If

        Dim bindingManager As BindingManagerBase = MSFlexGrid2.BindingContext(MSFlexGrid2.DataSource, MSFlexGrid2.DataMember)
        Dim pos As Integer = bindingManager.Position
        ' Moving up before RemoveAt keeps the current cell on a row that still exists; when pos is
        ' 0, no move is made.
        If pos > 0 And pos = bindingManager.Count - 1 Then MSFlexGrid2.CurrentCell = New DataGridCell(pos - 1, 1)
        bindingManager.RemoveAt(pos)
        Call makeYMcombo(10)
        Call makeYMcombo(20)
        sitanohako()
    End Sub

    ''' <summary>
    ''' Redraws the graph for the range chosen in the two combos and for the selected option button.
    ''' </summary>
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        ' 表示

        Dim pos As Int32

        ' If either combo is empty there is no range to graph, so nothing changes.
        If Combo5_1.Items.Count = 0 Or Combo5_0.Items.Count = 0 Then
            Exit Sub
        End If
        ' The current selections are stored before swap_from_to runs; when it returns True,
        ' makeYMcombo(40) rebuilds the lists.
        save_combo_multi_from = Combo5_0.SelectedItem.ToString
        save_combo_multi_to = Combo5_1.SelectedItem.ToString
        If swap_from_to() Then
            Call makeYMcombo(40)
        End If
        Dim cnt As Int32
        cnt = 0
        ' Option1_0, Option1_1 and Option1_2 map to modes 0, 1 and 2; with none checked the mode
        ' stays 0.
        If Option1_0.Checked Then
            cnt = 0
        ElseIf Option1_1.Checked Then
            cnt = 1
        ElseIf Option1_2.Checked Then
            cnt = 2
        End If

        ' pos is the inclusive count of entries between the two selected indexes in either order,
        ' so indexes 2 and 5 give 4.
        If Combo5_1.SelectedIndex > Combo5_0.SelectedIndex Then
            pos = Combo5_1.SelectedIndex - Combo5_0.SelectedIndex + 1
        Else
            pos = Combo5_0.SelectedIndex - Combo5_1.SelectedIndex + 1
        End If
        If pos <> -1 Then
            MSChart1.Visible = True
            ' The graph is drawn with 0 as its first argument and the chosen mode as its second.
            Call myDrawGraph(0, cnt)
        Else
            MSChart1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the IN/OUT page to the input sub-tab and resets the state of its grid.
    ''' </summary>
    Private Sub TabIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabIn.Click
        ' IN-OUTタブのInをクリック
        Dim lrow As Int32
        swap_from_to()

        Call makeYMcombo(10)
        sitanohako()

        BASE2.Top = 0
        BASE2.Visible = True
        BASE3.Visible = False
        ' LastIOTabPage lets TopBtn_Click reopen this sub-tab when the IN/OUT page is entered
        ' again.
        LastIOTabPage = 0
        PanelBase.AutoScrollPosition = New Drawing.Point(0, 0)

        ' Every row is unselected and the cursor goes to row 0, column 1, so a later input update
        ' acts on the first row until the user picks another.
        If dataTableIn.Rows.Count > 0 Then
            For lrow = 0 To dataTableIn.Rows.Count - 1
                MSFlexGrid1.UnSelect(lrow)
            Next
            MSFlexGrid1.CurrentCell = New DataGridCell(0, 1)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TabIn_Click for the output sub-tab and records 1 in LastIOTabPage.
    ''' </summary>
    Private Sub TabOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabOut.Click
        ' IN-OUTタブのOutをクリック
        Dim lrow As Int32
        swap_from_to()

        Call makeYMcombo(20)
        sitanohako()

        BASE3.Top = 0
        BASE3.Visible = True
        BASE2.Visible = False
        LastIOTabPage = 1
        PanelBase.AutoScrollPosition = New Drawing.Point(0, 0)

        If dataTableOut.Rows.Count > 0 Then
            For lrow = 0 To dataTableOut.Rows.Count - 1
                MSFlexGrid2.UnSelect(lrow)
            Next
            MSFlexGrid2.CurrentCell = New DataGridCell(0, 1)
        End If
    End Sub

    ''' <summary>
    ''' Each top button passes its own index, from 0 to 4, to TopBtn_Click.
    ''' </summary>
    Private Sub TopBtn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopBtn0.Click
        TopBtn_Click(0)
    End Sub
    Private Sub TopBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopBtn1.Click
        TopBtn_Click(1)
    End Sub

    Private Sub TopBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopBtn2.Click
        TopBtn_Click(2)
    End Sub
    Private Sub TopBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopBtn3.Click
        TopBtn_Click(3)
    End Sub
    Private Sub TopBtn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopBtn4.Click
        TopBtn_Click(4)
    End Sub

    ''' <summary>
    ''' Shows page Index (0 top, 1 kantan, 2 IN/OUT, 3 syukei, 4 graph), prepares its contents and
    ''' hides every other page.
    ''' </summary>
    Private Sub TopBtn_Click(ByVal Index As Integer)

        Dim i As Long
        Dim lrow As Int32

        ' Clicking the page already shown does nothing, so that page's state is not rebuilt.
        If LastTabPage = Index Then
            Exit Sub
        End If
        ' Leaving page 1 requires check_kantan_input(0) to pass; if it fails, page 1 stays shown
        ' and nothing else changes.
        If LastTabPage = 1 Then
            If check_kantan_input(0) = False Then
                Exit Sub
            End If
        End If

        PanelBase.AutoScrollPosition = New Drawing.Point(0, 0)
        ' The print tooltip is reset here because page 3 replaces it; any page that needs other
        ' text sets it again below.
        ToolTip1.SetToolTip(PrintBtn, "画面の内容を印刷します")

        If Index = 0 Then
            '-------------- TOP
            BASE0.Top = 0
            BASE0.Visible = True
            lrow = Index
            TopBtn0.Image = getBMPfromRes("top01push.bmp")
            i = 5000
            PrintBtn.Visible = False
            ScrPrtBtn.Visible = False
        ElseIf Index = 1 Then
            '-------------- KANTAN
            Label_kobetsu.Text = "0.0"
            Label_per.Text = "0"
            BASE1.Top = 0
            BASE1.Visible = True

            lrow = Index
            TopBtn1.Image = getBMPfromRes("top02push.bmp")

            Call DrawEnGraph()

            Picture1.Invalidate()
            setNobeYuka()
            i = 1036
            PrintBtn.Visible = True
            ScrPrtBtn.Visible = False
            Call beforeKantan()
            change_kantan_value()
        ElseIf Index = 3 Then
            '-------------- SYUKEI
            swap_from_to_one()
            swap_from_to()
            Call makeYMcombo(30)
            Call makeYMcombo(31)

            Syukei(0, 0)
            Syukei(1, 1)
            Syukei(2, 2)

            BASE4.Top = 0
            BASE4.Visible = True
            lrow = 4
            TopBtn3.Image = getBMPfromRes("top04push.bmp")
            i = 752

            PrintBtn.Visible = True
            ScrPrtBtn.Visible = True
            ToolTip1.SetToolTip(PrintBtn, "1年分の集計を印刷します")
            ToolTip1.SetToolTip(ScrPrtBtn, "画面の内容を印刷します")
        ElseIf Index = 4 Then
            '-------------- GRAPH
            Dim pos As Int32
            swap_from_to()
            ' makeYMcombo(40) returns a position: -1 hides the chart, and any other value is
            ' passed to myDrawGraph.
            pos = makeYMcombo(40)
            If pos <> -1 Then
                MSChart1.Visible = True

                Dim cnt As Int32
                cnt = 0
                If Option1_0.Checked Then
                    cnt = 0
                ElseIf Option1_1.Checked Then
                    cnt = 1
                ElseIf Option1_2.Checked Then
                    cnt = 2
                Else
                    ' When no option is checked, the first one is checked, which matches the mode
                    ' 0 already held in cnt.
                    Option1_0.Checked = True
                End If
                myDrawGraph(pos, cnt)
            Else
                MSChart1.Visible = False
            End If

            BASE5.Top = 0
            BASE5.Visible = True

            lrow = 5
            TopBtn4.Image = getBMPfromRes("top05push.bmp")
            i = 589
            PrintBtn.Visible = True
            ScrPrtBtn.Visible = False
        Else
            '------------- IN・OUT part
            swap_from_to()

            Call makeYMcombo(10)
            Call makeYMcombo(20)
            sitanohako()

            If LastIOTabPage = 0 Then
                '-----------------IN
                BASE2.Top = 0
                BASE2.Visible = True
                lrow = 2
                i = 753
                If dataTableIn.Rows.Count > 0 Then
                    For lrow = 0 To dataTableIn.Rows.Count - 1
                        MSFlexGrid1.UnSelect(lrow)
                    Next
                    ' A cursor sitting at row 0, column 0 is moved to column 1, the same cell the
                    ' tab handlers use.
                    If MSFlexGrid1.CurrentCell.RowNumber = 0 And MSFlexGrid1.CurrentCell.ColumnNumber = 0 Then
                        MSFlexGrid1.CurrentCell = New DataGridCell(0, 1)
                    End If
                End If
            Else
                '-----------------OUT
                BASE3.Top = 0
                BASE3.Visible = True
                lrow = 3
                i = 708
                If dataTableOut.Rows.Count > 0 Then
                    For lrow = 0 To dataTableOut.Rows.Count - 1
                        MSFlexGrid2.UnSelect(lrow)
                    Next
                    If MSFlexGrid2.CurrentCell.RowNumber = 0 And MSFlexGrid2.CurrentCell.ColumnNumber = 0 Then
                        MSFlexGrid2.CurrentCell = New DataGridCell(0, 1)
                    End If
                End If
            End If
            TopBtn2.Image = getBMPfromRes("top03push.bmp")
            PrintBtn.Visible = False
            ScrPrtBtn.Visible = False
        End If
        ' Every button except the chosen one gets its normal image back, and every page except the
        ' chosen one is hidden; page 2 owns both BASE2 and BASE3.
        If Index <> 0 Then TopBtn0.Image = getBMPfromRes("top01btn.bmp")
        If Index <> 1 Then TopBtn1.Image = getBMPfromRes("top02btn.bmp")
        If Index <> 2 Then TopBtn2.Image = getBMPfromRes("top03btn.bmp")
        If Index <> 3 Then TopBtn3.Image = getBMPfromRes("top04btn.bmp")
        If Index <> 4 Then TopBtn4.Image = getBMPfromRes("top05btn.bmp")

        If Index <> 0 Then BASE0.Visible = False
        If Index <> 1 Then BASE1.Visible = False
        If Index <> 2 Then
            BASE2.Visible = False
            BASE3.Visible = False
        End If
        If Index <> 3 Then BASE4.Visible = False
        If Index <> 4 Then BASE5.Visible = False

        ' LastTabPage is updated only after the checks that can exit early, and draw_top_line runs
        ' after it.
        LastTabPage = Index
        Call draw_top_line()

    End Sub
    ''' <summary>
    ''' Loads an embedded bitmap whose manifest name is the fixed prefix followed by name; the name
    ''' must match the resource exactly, and each call builds a new Bitmap.
    ''' </summary>
    Private Function getBMPfromRes(ByVal name As String) As Image
        Dim resName As String = "環境大福帳."
        Dim Asm As System.Reflection.Assembly
        Dim image As Bitmap

        Asm = System.Reflection.Assembly.GetExecutingAssembly()
        resName = resName & name
        image = New Bitmap(Asm.GetManifestResourceStream(resName))
        getBMPfromRes = image

    End Function

    ''' <summary>
    ''' Fills the company boxes, the combos, the gas settings and both record tables from fname, and
    ''' returns True only when the whole file was read without an exception.
    ''' </summary>
    Private Function loadDataFromFile(ByVal fname As String) As Boolean
        Dim Total As Int32
        Dim sr As StreamReader
        Dim line As String = Nothing
        Dim ary(100) As String
        Dim j As Int32
        Dim pos As Int32

        ' The four company boxes are cleared first, so a failed load leaves them empty rather than
        ' showing the previous company.
        Text1_11.Text = ""
        Text1_12.Text = ""
        Text1_13.Text = ""
        Text2_17.Text = ""
        loadDataFromFile = False

        ' A missing file returns False without a message.
        If File.Exists(fname) = False Then
            Exit Function
        End If
        Dim ff As String
        ff = Path.GetFileName(fname)
        ' Unless gAppMode is OLD or the file is named datain.txt, the file must begin with the
        ' fixed header text, read as Shift_JIS characters; a file that is too short or starts with
        ' different text fails this check.
        If gAppMode <> "OLD" And ff <> "datain.txt" Then
            Try
                Dim header As String
                header = "環境大福帳企業データ"
                Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim br As New BinaryReader(fs, System.Text.Encoding.GetEncoding(932))
                Total = header.Length

                'テキストを読み込む
                line = New String(br.ReadChars(Total))
                br.Close()
                If line <> header Then
                    MsgBox("読み込もうとしているデータファイルは環境大福帳のデータでは無いようです。ご確認ください。")
                    Return False
                End If
            Catch ex As Exception
                ' Any error while the header is being read returns False without a message.
                Exit Function
            End Try
        End If


        Try
            ' Create an instance of StreamReader to read from a file.
            sr = New StreamReader(fname, System.Text.Encoding.GetEncoding(932))
            Dim cntIn As Int32
            Dim cntOut As Int32
            cntIn = 1
            cntOut = 1
            ' Each line is split on tabs and handled according to its first field; a line with any
            ' other first field is ignored.
            Do While sr.Peek() >= 0
                line = sr.ReadLine()

                ary = Split(line, vbTab)
                ' GAS and GASEDIT lines are read only when gAppMode is NEW.
                If gAppMode = "NEW" Then
                    If ary(0) = "GAS" Then
                        ' A four-field GAS line writes entry 0 and resets gGasCount to 1. Each
                        ' six-field line is stored at gGasCount with its year and month, so dated
                        ' entries read after a four-field line start at index 1. GAS lines of any
                        ' other length are ignored.
                        If ary.Length = 4 Then
                            gGasDatas(0).netsu = CInt(ary(1))
                            gGasDatas(0).tani = CInt(ary(2))
                            gGasDatas(0).value = CSng(ary(3))
                            gGasCount = 1
                        ElseIf ary.Length = 6 Then
                            gGasDatas(gGasCount).netsu = CInt(ary(1))
                            gGasDatas(gGasCount).tani = CInt(ary(2))
                            gGasDatas(gGasCount).value = CSng(ary(3))
                            gGasDatas(gGasCount).year = ary(4)
                            gGasDatas(gGasCount).month = ary(5)
                            gGasCount = gGasCount + 1
                        End If

                    ElseIf ary(0) = "GASEDIT" Then
                        gGasEdited = True
                    End If
                End If
                ' A COMPANY line needs at least seven fields: fields 1, 2, 5 and 6 go to the text
                ' boxes, and fields 3 and 4 select the matching Combo1 and Combo2 items, falling
                ' back to item 0 when nothing matches.
                If ary(0) = "COMPANY" Then
                    Text1_11.Text = ary(1)
                    Text1_12.Text = ary(2)
                    Text1_13.Text = ary(5)
                    Text2_17.Text = ary(6)
                    setNobeYuka()
                    Combo1.Text = ""
                    Combo1.SelectedIndex = 0
                    pos = Combo1.Items.Count
                    pos = pos - 1
                    For j = 0 To pos
                        Dim s As String
                        s = Combo1.Items.Item(j).ToString
                        If s = ary(3) Then
                            Combo1.SelectedIndex = j
                            Combo1.Text = s
                            Exit For
                        End If
                    Next
                    Combo2.Text = ""
                    Combo2.SelectedIndex = 0
                    pos = Combo2.Items.Count
                    pos = pos - 1
                    For j = 0 To pos
                        Dim s As String
                        s = Combo2.Items.Item(j).ToString
                        If s = ary(4) Then
                            Combo2.SelectedIndex = j
                            Combo2.Text = s
                            Exit For
                        End If
                    Next
                ElseIf ary(0) = "IN" Then
                    ' An IN line is kept only if field 1 is a date and fields 4, 6 and 7 are
                    ' numeric; And evaluates every test, so a line with fewer than eight fields
                    ' raises an error.
                    If IsDate(ary(1)) And IsNumeric(ary(4)) And IsNumeric(ary(6)) And IsNumeric(ary(7)) Then
                        ' Rows are appended as strings, and the tables are not cleared here, so a
                        ' load adds to whatever rows they already hold.
                        dataTableIn.Rows.Add(New Object() {ary(1), ary(2), ary(3), ary(4), ary(5), ary(6), ary(7)})
                        cntIn = cntIn + 1
                    End If
                ElseIf ary(0) = "OUT" Then
                    ' An OUT line needs a date in field 1 and a number in field 4; lines that fail
                    ' either test are dropped without a message.
                    If IsDate(ary(1)) And IsNumeric(ary(4)) Then
                        dataTableOut.Rows.Add(New Object() {ary(1), ary(2), ary(3), ary(4), ary(5)})
                        cntOut = cntOut + 1
                    End If
                End If
                Erase ary
            Loop
            sr.Close()
        Catch Ex As FileNotFoundException
            loadDataFromFile = False
            MsgBox("前回使用した" & gCompany & gJigyosyo & "のファイルが見つかりませんでした。")
            Exit Function
        Catch e As Exception
            ' Let the user know what went wrong.
            MsgBox(e.Message)
            Exit Function
        Finally
            ' Finally closes the reader whether the loop finished or an exception was caught.
            If sr IsNot Nothing Then sr.Close()
        End Try
        ' This line is reached only when the read loop ends without an exception.
        loadDataFromFile = True

    End Function
End Class
