' Lays out the main form's controls at fixed pixel positions with fonts derived from one family,
' works out which of the BASE0 to BASE5 panels is showing, draws a colored rule under the header
' in that page's color, and builds the two DataTables shown in MSFlexGrid1 and MSFlexGrid2.
' set_all_pos either passes each control, a font and fixed numbers to helper routines or sets
' Location and Size directly. draw_top_line relies on this_page_no, which scans the BASE panels in
' order. TableInDef and TableOutDef each create a fresh table in a form field, attach a column
' style set to the matching grid, bind it, and hook row events that unbind the grid while a first
' row enters an empty table.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control receives absolute coordinates; nothing here scales with the form size, so
    ''' changing one control's numbers can make it overlap neighbors placed in the same column or
    ''' row.
    ''' </summary>
    Public Sub set_all_pos()
        ' All seven fonts take their family from InputLabel0's current font, read here before
        ' InputLabel0 itself is given fobj_button_18 further down. Only size and boldness differ.
        ' Each Font object is shared by many controls, so none of them is disposed in this method.
        Dim fmy As New Font(InputLabel0.Font.FontFamily, 9, FontStyle.Regular)
        Dim fmb As New Font(InputLabel0.Font.FontFamily, 9, FontStyle.Bold)
        Dim fobj_item_10 As New Font(InputLabel0.Font.FontFamily, 10, FontStyle.Regular)
        Dim fobj_item_10b As New Font(InputLabel0.Font.FontFamily, 10, FontStyle.Bold)
        Dim fobj_item_12 As New Font(InputLabel0.Font.FontFamily, 12, FontStyle.Regular)
        Dim fobj_item_14b As New Font(InputLabel0.Font.FontFamily, 14, FontStyle.Bold)
        Dim fobj_button_18 As New Font(InputLabel0.Font.FontFamily, 18, FontStyle.Regular)

        ' The check boxes all use fmy and the same last two numbers (93, 16); only the first two
        ' vary. The second value steps by about 19 down the column, with larger gaps between
        ' Check1_0 and Check1_1 (83 to 127) and between Check1_9 and Check1_10 (282 to 311).
        set_font_xy_check(Check1_0, fmy, 21, 83, 93, 16)
        set_font_xy_check(Check1_1, fmy, 23, 127, 93, 16)
        set_font_xy_check(Check1_2, fmy, 23, 148, 93, 16)
        set_font_xy_check(Check1_3, fmy, 23, 167, 93, 16)
        set_font_xy_check(Check1_4, fmy, 23, 186, 93, 16)
        set_font_xy_check(Check1_5, fmy, 23, 205, 93, 16)
        set_font_xy_check(Check1_6, fmy, 23, 225, 93, 16)
        set_font_xy_check(Check1_7, fmy, 23, 244, 93, 16)
        set_font_xy_check(Check1_8, fmy, 23, 263, 93, 16)
        set_font_xy_check(Check1_9, fmy, 24, 282, 93, 16)
        set_font_xy_check(Check1_10, fmy, 24, 311, 93, 16)
        set_font_xy_check(Check1_11, fmy, 24, 329, 93, 16)
        set_font_xy_check(Check1_12, fmy, 24, 348, 93, 16)
        set_font_xy_check(Check1_13, fmy, 24, 367, 93, 16)
        set_font_xy_check(Check1_14, fmy, 24, 386, 93, 16)
        set_font_xy_check(Check1_15, fmy, 24, 405, 93, 16)
        set_font_xy_check(Check1_16, fmy, 24, 423, 93, 16)
        set_font_xy_check(Check1_17, fmy, 24, 443, 93, 16)

        ' The combo helper takes one number fewer than the other helpers. Combo5_0 and Combo5_1
        ' share the second value 18 and sit side by side at 6 and 113.
        Call set_font_xy_combo(Combo1, fmy, 377, 196, 102)
        Call set_font_xy_combo(Combo2, fmy, 378, 225, 102)
        Call set_font_xy_combo(Combo3, fmy, 558, 213, 94)
        Call set_font_xy_combo(Combo5_0, fmy, 6, 18, 92)
        Call set_font_xy_combo(Combo5_1, fmy, 113, 18, 90)

        ' Two rows of three buttons: Command3, Command4 and Command1 at 620, 672 and 724 on 464,
        ' and Command6, Command7 and Command5 at the same first values on 409. Each step of 52 is
        ' one more than the third argument of 51.
        Call set_xy_button(Command1, 724, 464, 51, 20)
        Call set_xy_button(Command3, 620, 464, 51, 20)
        Call set_xy_button(Command4, 672, 464, 51, 20)
        Call set_xy_button(Command5, 724, 409, 51, 20)
        Call set_xy_button(Command6, 620, 409, 51, 20)
        Call set_xy_button(Command7, 672, 409, 51, 20)
        Call set_xy_button(Command8, 218, 17, 83, 20)

        ' The position comes from EDIT_BUTTON_X and EDIT_BUTTON_Y instead of literals, so moving
        ' this button means changing those values.
        Call set_xy_button(Command_kantan_ok, EDIT_BUTTON_X, EDIT_BUTTON_Y, 160, 21)

        ' DTPicker1 and DTPicker2 get exactly the same rectangle (652, 59, 121 by 25), so they
        ' overlap on screen.
        DTPicker1.Font = New Font(DTPicker1.Font.FontFamily, 12, FontStyle.Regular)
        DTPicker1.Location = New Point(652, 59)
        DTPicker1.Size = New Size(121, 25)

        ' The family is read from DTPicker1's font, which was replaced just above but kept its
        ' family, so both pickers end up with the same 12-point face.
        DTPicker2.Font = New Font(DTPicker1.Font.FontFamily, 12, FontStyle.Regular)
        DTPicker2.Location = New Point(652, 59)
        DTPicker2.Size = New Size(121, 25)

        Frame3.Location = New Point(326, 10)
        Frame3.Size = New Size(420, 32)

        ' The labels come in an input set and an output set with the same first values (133, 256,
        ' 150, 276, 428, 536) and fonts; the second values of the output set are about 45 smaller.
        Call set_font_xy_label(InputLabel0, fobj_button_18, 133, 571, 250, 24)
        Call set_font_xy_label(InputLabel1, fobj_item_10, 256, 602, 126, 16)
        Call set_font_xy_label(InputLabel2, fobj_item_10, 256, 618, 126, 16)
        Call set_font_xy_label(InputLabel3, fobj_button_18, 150, 655, 230, 23)
        Call set_font_xy_label(InputLabel4, fobj_item_10, 276, 684, 106, 16)
        Call set_font_xy_label(InputLabel5, fobj_item_10, 276, 699, 106, 16)
        Call set_font_xy_label(InputLabel6, fobj_item_10b, 428, 585, 26, 16)
        Call set_font_xy_label(InputLabel7, fobj_item_14b, 536, 586, 215, 24)

        Call set_font_xy_label(LabelIn_8, fmb, 542, 707, 210, 14)

        Call set_font_xy_label(OutputLabel0, fobj_button_18, 133, 526, 250, 24)
        Call set_font_xy_label(OutputLabel1, fobj_item_10, 256, 555, 126, 16)
        Call set_font_xy_label(OutputLabel2, fobj_item_10, 256, 572, 126, 16)
        Call set_font_xy_label(OutputLabel3, fobj_button_18, 150, 610, 230, 24)
        Call set_font_xy_label(OutputLabel4, fobj_item_10, 276, 639, 116, 16)
        Call set_font_xy_label(OutputLabel5, fobj_item_10, 276, 654, 116, 16)
        Call set_font_xy_label(OutputLabel6, fobj_item_10b, 428, 540, 26, 16)
        Call set_font_xy_label(OutputLabel7, fobj_item_14b, 536, 542, 215, 24)

        Call set_font_xy_label(LabelOut_8, fmb, 540, 659, 213, 14)

        ' The totals block reuses the same font pattern: 18-point for the two main figures,
        ' 10-point for the four detail lines, bold 10 for the percentage and bold 14 for the
        ' reduction amount.
        Call set_font_xy_label(Label_total_yen, fobj_button_18, 133, 846, 250, 24)
        Call set_font_xy_label(Label_1_man_yen, fobj_item_10, 253, 872, 130, 16)
        Call set_font_xy_label(Label_1_tsubo_yen, fobj_item_10, 253, 888, 130, 16)
        Call set_font_xy_label(Label_total_co2, fobj_button_18, 151, 927, 230, 24)
        Call set_font_xy_label(Label_1_man_kg, fobj_item_10, 290, 957, 92, 16)
        Call set_font_xy_label(Label_1_tsubo_kg, fobj_item_10, 290, 972, 92, 16)
        Call set_font_xy_label(Label_Sakugen_per, fobj_item_10b, 414, 862, 45, 14)
        Call set_font_xy_label(Label_sakugen_yen, fobj_item_14b, 546, 863, 202, 24)

        Call set_font_xy_label(Label_CO2_HOME, fmb, 558, 984, 200, 14)

        ' Label_IN and Label_OUT share the first value 656 and differ by one in the second, so
        ' they occupy nearly the same spot.
        Call set_font_xy_label(Label_IN, fobj_item_12, 656, 88, 105, 22)
        Call set_font_xy_label(Label_OUT, fobj_item_12, 656, 87, 112, 22)
        Call set_font_xy_label(Label_total, fmy, 599, 185, 100, 16)
        Call set_font_xy_label(Label_kobetsu, fmy, 654, 220, 44, 15)
        Call set_font_xy_label(Label_per, fmy, 723, 220, 25, 15)
        ' TargetLabel is the only label given a large last value (435), unlike the 14 to 24 used
        ' by the others.
        Call set_font_xy_label(TargetLabel, fmy, 307, 334, 177, 435)


        ' Only the chart's font sizes are changed; the families are left as the chart control has
        ' them.
        MSChart1.Title.VtFont.Size = 9
        MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.VtFont.Size = 9
        MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.VtFont.Size = 9
        MSChart1.Location = New Point(140, 64)
        MSChart1.Size = New Size(636, 403)

        ' Both grids share the origin (16, 42) and width 591, so they overlap; MSFlexGrid2 is 45
        ' pixels shorter (389 against 434).
        MSFlexGrid1.Font = fmy
        MSFlexGrid1.Location = New Point(16, 42)
        MSFlexGrid1.Size = New Size(591, 434)

        MSFlexGrid2.Font = fmy
        MSFlexGrid2.Location = New Point(16, 42)
        MSFlexGrid2.Size = New Size(591, 389)

        Option1_0.Font = fmy
        Option1_1.Font = fmy
        Option1_2.Font = fmy

        ' The three option buttons sit in one row at 10, 150 and 280 on 11, each 17 high; the last
        ' one ends at 400.
        Option1_0.Location = New Point(10, 11)
        Option1_0.Size = New Size(110, 17)

        Option1_1.Location = New Point(150, 11)
        Option1_1.Size = New Size(110, 17)

        Option1_2.Location = New Point(280, 11)
        Option1_2.Size = New Size(120, 17)

        Picture1.Location = New Point(527, 245)
        Picture1.Size = New Size(244, 158)

        ' The tabs butt against each other: TabIn spans 11 to 128 and TabOut starts at 129.
        TabIn.Location = New Point(11, 13)
        TabIn.Size = New Size(117, 23)

        TabOut.Location = New Point(129, 13)
        TabOut.Size = New Size(117, 23)

        ' Text1_2 to Text1_10 form one column at 213 with width 73; Text2_0 to Text2_8 form a
        ' matching column at 68, their second values within two of the Text1 row they pair with.
        Call set_font_xy_text(Text1_0, fmy, 22, 33, 53, 19)
        Call set_font_xy_text(Text1_1, fmy, 100, 33, 36, 19)
        Call set_font_xy_text(Text1_2, fmy, 213, 181, 73, 18)
        Call set_font_xy_text(Text1_3, fmy, 213, 269, 73, 18)
        Call set_font_xy_text(Text1_4, fmy, 213, 319, 73, 18)
        Call set_font_xy_text(Text1_5, fmy, 213, 406, 73, 18)
        Call set_font_xy_text(Text1_6, fmy, 213, 455, 73, 18)
        Call set_font_xy_text(Text1_7, fmy, 213, 505, 73, 18)
        Call set_font_xy_text(Text1_8, fmy, 213, 598, 73, 18)
        Call set_font_xy_text(Text1_9, fmy, 213, 691, 73, 18)
        Call set_font_xy_text(Text1_10, fmy, 213, 741, 73, 18)
        Call set_font_xy_text(Text1_11, fmy, 380, 141, 46, 18)
        Call set_font_xy_text(Text1_12, fmy, 379, 168, 46, 18)
        Call set_font_xy_text(Text1_13, fmy, 379, 256, 45, 18)
        Call set_font_xy_text(Text1_20, fobj_item_12, 652, 422, 120, 22)

        Call set_font_xy_text(Text2_0, fmy, 68, 182, 53, 18)
        Call set_font_xy_text(Text2_1, fmy, 68, 269, 53, 18)
        Call set_font_xy_text(Text2_2, fmy, 68, 319, 53, 18)
        Call set_font_xy_text(Text2_3, fmy, 68, 407, 53, 18)
        Call set_font_xy_text(Text2_4, fmy, 68, 457, 53, 18)
        Call set_font_xy_text(Text2_5, fmy, 68, 507, 53, 18)
        Call set_font_xy_text(Text2_6, fmy, 68, 599, 53, 18)
        Call set_font_xy_text(Text2_7, fmy, 68, 692, 53, 18)
        Call set_font_xy_text(Text2_8, fmy, 68, 741, 53, 18)
        Call set_font_xy_text(Text2_9, fmy, 673, 449, 73, 18)
        Call set_font_xy_text(Text2_10, fmy, 673, 488, 73, 18)
        ' Text2_11 to Text2_16 form a narrow column at 711, each 32 wide, spaced about 30 apart.
        Call set_font_xy_text(Text2_11, fmy, 711, 573, 32, 18)
        Call set_font_xy_text(Text2_12, fmy, 711, 603, 32, 18)

        Call set_font_xy_text(Text2_13, fmy, 711, 633, 32, 18)
        Call set_font_xy_text(Text2_14, fmy, 711, 663, 32, 18)
        Call set_font_xy_text(Text2_15, fmy, 711, 694, 32, 18)
        Call set_font_xy_text(Text2_16, fmy, 711, 723, 32, 18)


        Call set_font_xy_text(Text2_17, fmy, 379, 282, 49, 18)
        Call set_font_xy_text(Text2_20, fobj_item_12, 652, 390, 119, 22)
        Call set_font_xy_text(Text2_21, fobj_item_12, 652, 368, 120, 20)

        ' The In toggle set has nine entries and the Out set eight, both at 652 starting at 115
        ' and stepping 30. The Out set uses 144 and 204 where the In set uses 145 and 205.
        Call set_xy_picture(ToggleButton0, 652, 115, 118, 24)
        Call set_xy_picture(ToggleButton1, 652, 145, 118, 24)
        Call set_xy_picture(ToggleButton2, 652, 175, 118, 24)
        Call set_xy_picture(ToggleButton3, 652, 205, 118, 24)
        Call set_xy_picture(ToggleButton4, 652, 235, 118, 24)
        Call set_xy_picture(ToggleButton5, 652, 265, 118, 24)
        Call set_xy_picture(ToggleInButton6, 652, 295, 118, 24)
        Call set_xy_picture(ToggleInButton7, 652, 325, 118, 24)
        Call set_xy_picture(ToggleInButton8, 652, 355, 118, 24)

        Call set_xy_picture(OutToggleButton0, 652, 115, 118, 24)
        Call set_xy_picture(OutToggleButton1, 652, 144, 118, 24)
        Call set_xy_picture(OutToggleButton2, 652, 175, 118, 24)
        Call set_xy_picture(OutToggleButton3, 652, 204, 118, 24)
        Call set_xy_picture(OutToggleButton4, 652, 235, 118, 24)
        Call set_xy_picture(OutToggleButton5, 652, 265, 118, 24)
        Call set_xy_picture(OutToggleButton6, 652, 295, 118, 24)
        Call set_xy_picture(OutToggleButton7, 652, 325, 118, 24)

        ' The top buttons step 110 apart with width 109, leaving a one-pixel gap between
        ' neighbors.
        Call set_xy_picture(TopBtn0, 209, 55, 109, 26)
        Call set_xy_picture(TopBtn1, 319, 55, 109, 26)
        Call set_xy_picture(TopBtn2, 429, 55, 109, 26)
        Call set_xy_picture(TopBtn3, 539, 55, 109, 26)
        Call set_xy_picture(TopBtn4, 649, 55, 109, 26)

    End Sub

    ''' <summary>
    ''' The checks run from BASE0 to BASE5 and each visible panel overwrites the result, so the
    ''' highest-numbered visible panel wins. If BASE1 and BASE3 are both visible, BASE3.Height is
    ''' returned; if none is visible, the result stays 600.
    ''' </summary>
    Private Function this_page_height() As Integer
        this_page_height = 600
        If BASE0.Visible Then this_page_height = BASE0.Height
        If BASE1.Visible Then this_page_height = BASE1.Height
        If BASE2.Visible Then this_page_height = BASE2.Height
        If BASE3.Visible Then this_page_height = BASE3.Height
        If BASE4.Visible Then this_page_height = BASE4.Height
        If BASE5.Visible Then this_page_height = BASE5.Height
    End Function

    ''' <summary>
    ''' Same last-visible-wins order as this_page_height. With no BASE panel visible it returns 0,
    ''' the same value as when BASE0 is showing, so callers cannot tell those cases apart.
    ''' </summary>
    Private Function this_page_no() As Integer
        this_page_no = 0
        If BASE0.Visible Then this_page_no = 0
        If BASE1.Visible Then this_page_no = 1
        If BASE2.Visible Then this_page_no = 2
        If BASE3.Visible Then this_page_no = 3
        If BASE4.Visible Then this_page_no = 4
        If BASE5.Visible Then this_page_no = 5
    End Function

    ''' <summary>
    ''' Picks a color from the current page number and draws a one-pixel horizontal rule at y = 84
    ''' across both PanelHead and the form.
    ''' </summary>
    Private Sub draw_top_line()
        Dim rgbColor As Color
        Dim sent_line As System.Drawing.Pen
        Dim DrawObj As Graphics
        Dim PageNo As Long
        PageNo = this_page_no()
        If PageNo = 0 Then
            rgbColor = Color.FromArgb(49, 99, 255)
        ElseIf PageNo = 1 Then
            rgbColor = Color.FromArgb(148, 113, 206)
        ElseIf PageNo = 2 Or PageNo = 3 Then
            rgbColor = Color.FromArgb(255, 0, 94)
        ElseIf PageNo = 4 Then
            rgbColor = Color.FromArgb(255, 88, 0)
        ElseIf PageNo = 5 Then
            rgbColor = Color.FromArgb(2, 156, 52)

        Else
            rgbColor = Color.FromArgb(0, 0, 0)
        End If
        ' The pen is built once and used for both lines, then disposed after both draws.
        sent_line = New System.Drawing.Pen(rgbColor)

        ' Lines drawn through CreateGraphics are not kept by the control, so they show only until
        ' it next repaints itself. Each Graphics object is disposed right after its single
        ' DrawLine.
        DrawObj = PanelHead.CreateGraphics
        DrawObj.DrawLine(sent_line, 0, 84, PanelHead.Width, 84)
        DrawObj.Dispose()

        DrawObj = Me.CreateGraphics
        DrawObj.DrawLine(sent_line, 0, 84, Me.Width, 84)
        DrawObj.Dispose()
        sent_line.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the seven-column In table, styles MSFlexGrid1 to match it, then binds the grid.
    ''' dataTableIn is replaced with a new table, and handlers are attached to that new instance
    ''' only.
    ''' </summary>
    Private Sub TableInDef()

        dataTableIn = New DataTable

        ' Columns are added in the order date, kind, item name, quantity, unit, unit price,
        ' amount; IDColumn5 is added before IDColumn4, so the variable numbers do not match the
        ' column positions. Quantity and unit price are Single and amount is Int32.
        Dim IDColumn0 As DataColumn = dataTableIn.Columns.Add("日付", System.Type.GetType("System.DateTime"))
        Dim IDColumn1 As DataColumn = dataTableIn.Columns.Add("種別", System.Type.GetType("System.String"))
        Dim IDColumn2 As DataColumn = dataTableIn.Columns.Add("品名", System.Type.GetType("System.String"))
        Dim IDColumn3 As DataColumn = dataTableIn.Columns.Add("数量", System.Type.GetType("System.Single"))
        Dim IDColumn5 As DataColumn = dataTableIn.Columns.Add("単位", System.Type.GetType("System.String"))
        Dim IDColumn4 As DataColumn = dataTableIn.Columns.Add("単価", System.Type.GetType("System.Single"))
        Dim IDColumn6 As DataColumn = dataTableIn.Columns.Add("金額", System.Type.GetType("System.Int32"))

        With MSFlexGrid1

            ' The style's MappingName is the table's own name, and the grid is later bound with
            ' that same name, which is how the grid picks this style instead of its default
            ' columns.
            Dim myGridTableStyle As New DataGridTableStyle()
            myGridTableStyle.MappingName = dataTableIn.TableName
            MSFlexGrid1.TableStyles.Add(myGridTableStyle)

            Dim dateColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim KindColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim nameColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim numColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim unitColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim unit_price_ColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim PriceColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()


            dateColumnStyle.MappingName = IDColumn0.ColumnName
            KindColumnStyle.MappingName = IDColumn1.ColumnName
            nameColumnStyle.MappingName = IDColumn2.ColumnName
            numColumnStyle.MappingName = IDColumn3.ColumnName
            unitColumnStyle.MappingName = IDColumn5.ColumnName
            unit_price_ColumnStyle.MappingName = IDColumn4.ColumnName
            PriceColumnStyle.MappingName = IDColumn6.ColumnName

            dateColumnStyle.HeaderText = "日付"
            KindColumnStyle.HeaderText = "種別"
            nameColumnStyle.HeaderText = "品名"
            numColumnStyle.HeaderText = "数量"
            unitColumnStyle.HeaderText = "単位"
            unit_price_ColumnStyle.HeaderText = "単価"
            PriceColumnStyle.HeaderText = "金額"

            ' The seven widths add up to 552 (90+84+104+60+56+60+98), which fits inside the
            ' 591-wide grid set in set_all_pos.
            dateColumnStyle.Width = 90
            KindColumnStyle.Width = 84
            nameColumnStyle.Width = 104
            numColumnStyle.Width = 60
            unitColumnStyle.Width = 56
            unit_price_ColumnStyle.Width = 60
            PriceColumnStyle.Width = 98

            dateColumnStyle.Alignment = HorizontalAlignment.Center
            KindColumnStyle.Alignment = HorizontalAlignment.Center
            nameColumnStyle.Alignment = HorizontalAlignment.Center
            numColumnStyle.Alignment = HorizontalAlignment.Center
            unitColumnStyle.Alignment = HorizontalAlignment.Center
            unit_price_ColumnStyle.Alignment = HorizontalAlignment.Center
            PriceColumnStyle.Alignment = HorizontalAlignment.Center

            ' GridColumnStyles are added in the same order as the table's columns, so the grid
            ' shows them left to right in that order.
            myGridTableStyle.GridColumnStyles.Add(dateColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(KindColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(nameColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(numColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(unitColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(unit_price_ColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(PriceColumnStyle)

        End With

        ' Binding happens only after the table style and its column styles exist, so the grid
        ' applies them from the first display.
        MSFlexGrid1.SetDataBinding(dataTableIn, dataTableIn.TableName)
        ' Mono の DataGrid は空の表に最初の行が入ると現在のセルを動かせなくなるので、その間だけ外しておく
        AddHandler dataTableIn.RowChanging, Sub(o, ev) If dataTableIn.Rows.Count = 0 Then MSFlexGrid1.SetDataBinding(Nothing, "")
        ' After any committed change this rebinds only if the previous handler left the grid
        ' unbound, so later row changes leave the binding alone.
        AddHandler dataTableIn.RowChanged, Sub(o, ev) If MSFlexGrid1.DataSource Is Nothing Then MSFlexGrid1.SetDataBinding(dataTableIn, dataTableIn.TableName)
        ' 読み取り専用の表に追加行はなく、空の表をクリックすると Mono の DataGrid が落ちるので、追加行を認めない
        dataTableIn.DefaultView.AllowNew = False

    End Sub

    ''' <summary>
    ''' Builds the Out table the same way as TableInDef but with only five columns (date, kind, item
    ''' name, quantity, unit), with no unit price or amount, and binds it to MSFlexGrid2.
    ''' </summary>
    Private Sub TableOutDef()

        dataTableOut = New DataTable

        Dim IDColumn0 As DataColumn = dataTableOut.Columns.Add("日付", System.Type.GetType("System.DateTime"))
        Dim IDColumn1 As DataColumn = dataTableOut.Columns.Add("種別", System.Type.GetType("System.String"))
        Dim IDColumn2 As DataColumn = dataTableOut.Columns.Add("品名", System.Type.GetType("System.String"))
        Dim IDColumn3 As DataColumn = dataTableOut.Columns.Add("数量", System.Type.GetType("System.Single"))
        Dim IDColumn5 As DataColumn = dataTableOut.Columns.Add("単位", System.Type.GetType("System.String"))
        With MSFlexGrid2

            Dim myGridTableStyle As New DataGridTableStyle()
            myGridTableStyle.MappingName = dataTableOut.TableName
            MSFlexGrid2.TableStyles.Add(myGridTableStyle)

            Dim dateColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim KindColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim nameColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim numColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()
            Dim unitColumnStyle As DataGridTextBoxColumn = New DataGridTextBoxColumn()

            dateColumnStyle.MappingName = IDColumn0.ColumnName
            KindColumnStyle.MappingName = IDColumn1.ColumnName
            nameColumnStyle.MappingName = IDColumn2.ColumnName
            numColumnStyle.MappingName = IDColumn3.ColumnName
            unitColumnStyle.MappingName = IDColumn5.ColumnName

            dateColumnStyle.HeaderText = "日付"
            KindColumnStyle.HeaderText = "種別"
            nameColumnStyle.HeaderText = "品名"
            numColumnStyle.HeaderText = "数量"
            unitColumnStyle.HeaderText = "単位"

            ' These widths also add up to 552 (102+116+192+80+62), spread over five columns in the
            ' same 591-wide grid area.
            dateColumnStyle.Width = 102
            KindColumnStyle.Width = 116
            nameColumnStyle.Width = 192
            numColumnStyle.Width = 80
            unitColumnStyle.Width = 62

            dateColumnStyle.Alignment = HorizontalAlignment.Center
            KindColumnStyle.Alignment = HorizontalAlignment.Center
            nameColumnStyle.Alignment = HorizontalAlignment.Center
            numColumnStyle.Alignment = HorizontalAlignment.Center
            unitColumnStyle.Alignment = HorizontalAlignment.Center

            myGridTableStyle.GridColumnStyles.Add(dateColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(KindColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(nameColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(numColumnStyle)
            myGridTableStyle.GridColumnStyles.Add(unitColumnStyle)

        End With

        ' Binding follows the styles for the same reason as in TableInDef, and the two handlers
        ' below work exactly like their In counterparts but for dataTableOut and MSFlexGrid2.
        MSFlexGrid2.SetDataBinding(dataTableOut, dataTableOut.TableName)
        ' Mono の DataGrid は空の表に最初の行が入ると現在のセルを動かせなくなるので、その間だけ外しておく
        AddHandler dataTableOut.RowChanging, Sub(o, ev) If dataTableOut.Rows.Count = 0 Then MSFlexGrid2.SetDataBinding(Nothing, "")
        AddHandler dataTableOut.RowChanged, Sub(o, ev) If MSFlexGrid2.DataSource Is Nothing Then MSFlexGrid2.SetDataBinding(dataTableOut, dataTableOut.TableName)
        ' 読み取り専用の表に追加行はなく、空の表をクリックすると Mono の DataGrid が落ちるので、追加行を認めない
        dataTableOut.DefaultView.AllowNew = False

    End Sub

End Class
