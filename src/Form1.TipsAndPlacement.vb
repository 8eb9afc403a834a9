' Sets up hover help and control placement for the form. setTips configures the form's single
' ToolTip component's timing and then attaches a message to each control. Item-specific messages
' are built by prefixing the strings returned by Get_IN and Get_OUT. SetToolTip stores the
' finished string, so those messages reflect what Get_IN and Get_OUT return at the moment setTips
' runs, and setTips must run again after those values change. The remaining helpers each take a
' control plus pixel coordinates and sizes and apply font, location and size in one call, so
' layout code can position many controls the same way.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Attaches one message per control; calling it again replaces each control's previous message
    ''' instead of adding to it, so repeated calls are harmless.
    ''' </summary>
    Public Sub setTips()

        ' Delays are in milliseconds: a tip appears after the pointer rests 1000 ms on a control
        ' and stays for 3000 ms. When the pointer moves to another control, the next tip appears
        ' after 500 ms.
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 500

        ' Shows tips even when the form is not the active window, so hovering still works while
        ' another window has focus.
        Me.ToolTip1.ShowAlways = True


        ' The five top buttons and the two tabs get navigation hints; PrintBtn and ScrPrtBtn share
        ' the same message.
        Me.ToolTip1.SetToolTip(TopBtn0, "簡易ヘルプへ移動します")
        Me.ToolTip1.SetToolTip(TopBtn1, "簡単入力へ移動します")
        Me.ToolTip1.SetToolTip(TopBtn2, "データ入力へ移動します")
        Me.ToolTip1.SetToolTip(TopBtn3, "月間比較へ移動します")
        Me.ToolTip1.SetToolTip(TopBtn4, "グラフへ移動します")
        Me.ToolTip1.SetToolTip(TabOut, "資源への排出へ移動します")
        Me.ToolTip1.SetToolTip(TabIn, "資源の投入へ移動します")
        Me.ToolTip1.SetToolTip(CVSBtn, "CVS形式のファイルを出力します")
        Me.ToolTip1.SetToolTip(InfoBtn, "会社名・事業所名・方針・目標値の修正を行います")
        Me.ToolTip1.SetToolTip(FileBtn, "新規作成や、別の会社・事業所の編集をします")
        Me.ToolTip1.SetToolTip(PrintBtn, "画面の内容を印刷します")
        Me.ToolTip1.SetToolTip(ScrPrtBtn, "画面の内容を印刷します")
        Me.ToolTip1.SetToolTip(Text1_0, "入力する年を入力してください")
        Me.ToolTip1.SetToolTip(Text1_1, "入力する月を入力してください")
        Me.ToolTip1.SetToolTip(Button_search, "指定されている年月のデータを表示します")
        Me.ToolTip1.SetToolTip(Button_GAS, "都市ガスの単位発熱量に関する情報を入力します")
        ' Input items are paired by index: for Get_IN(n), with n from 0 to 8, the quantity box is
        ' Text2_n and the amount box is Text1_(n+2). For example, Get_IN(3) labels Text2_3 and
        ' Text1_5, and Get_IN(8) labels Text2_8 and Text1_10.
        Me.ToolTip1.SetToolTip(Text2_0, Get_IN(0) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_2, Get_IN(0) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_1, Get_IN(1) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_3, Get_IN(1) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_2, Get_IN(2) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_4, Get_IN(2) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_3, Get_IN(3) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_5, Get_IN(3) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_4, Get_IN(4) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_6, Get_IN(4) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_5, Get_IN(5) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_7, Get_IN(5) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_6, Get_IN(6) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_8, Get_IN(6) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_7, Get_IN(7) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_9, Get_IN(7) + "の金額を入力してください")
        Me.ToolTip1.SetToolTip(Text2_8, Get_IN(8) + "の投入量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_10, Get_IN(8) + "の金額を入力してください")
        ' Text1_11 to Text1_13 continue the Text1 numbering right after the last item amount box,
        ' Text1_10, and carry fixed messages that name no item.
        Me.ToolTip1.SetToolTip(Text1_11, "従業員数を入力してください")
        Me.ToolTip1.SetToolTip(Text1_12, "売上高を入力してください")
        Me.ToolTip1.SetToolTip(Text1_13, "社用車数を入力してください")
        Me.ToolTip1.SetToolTip(Text2_17, "延床面積を入力してください")
        Me.ToolTip1.SetToolTip(Combo1, "所在地を選択してください")
        Me.ToolTip1.SetToolTip(Combo2, "業種を選択してください")
        Me.ToolTip1.SetToolTip(Combo3, "CO2排出量を見たい品名を選択してください")
        ' Output items have only a quantity box: Get_OUT(n), with n from 0 to 7, goes to
        ' Text2_(n+9). So Get_OUT(0) labels Text2_9 and Get_OUT(7) labels Text2_16.
        Me.ToolTip1.SetToolTip(Text2_9, Get_OUT(0) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_10, Get_OUT(1) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_11, Get_OUT(2) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_12, Get_OUT(3) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_13, Get_OUT(4) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_14, Get_OUT(5) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_15, Get_OUT(6) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Text2_16, Get_OUT(7) + "の排出量を入力してください")
        Me.ToolTip1.SetToolTip(Command_kantan_ok, "画面に入力されたデータを登録いたします")
        Me.ToolTip1.SetToolTip(MSFlexGrid1, "選択して修正・削除をおこなうことができます")
        Me.ToolTip1.SetToolTip(DTPicker1, "該当の年月日を入力します。 クリックするとカレンダーから選択できます")


        ' The toggle buttons map index for index to Get_IN(0) through Get_IN(8), but their names
        ' switch from ToggleButton to ToggleInButton at index 6. A loop over one name pattern
        ' would therefore miss the last three.
        Me.ToolTip1.SetToolTip(ToggleButton0, Get_IN(0) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleButton1, Get_IN(1) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleButton2, Get_IN(2) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleButton3, Get_IN(3) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleButton4, Get_IN(4) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleButton5, Get_IN(5) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleInButton6, Get_IN(6) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleInButton7, Get_IN(7) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(ToggleInButton8, Get_IN(8) + "の入力を行う時にクリックしてください")
        ' Text2_20 and Text1_20 get generic text with no item name, unlike the per-item boxes
        ' above.
        Me.ToolTip1.SetToolTip(Text2_20, "投入した数量を入力してください")
        Me.ToolTip1.SetToolTip(Text1_20, "金額を入力してください")

        ' Command1, Command3 and Command4 serve the input side; Command5 to Command7 below get the
        ' same three messages for the output side.
        Me.ToolTip1.SetToolTip(Command1, "データを登録する場合にクリックしてください")
        Me.ToolTip1.SetToolTip(Command3, "データを修正する場合にクリックしてください")
        Me.ToolTip1.SetToolTip(Command4, "データを削除する場合にクリックしてください")

        ' Both ends of the range share one message; the input range uses ComboIn0 and ComboIn1,
        ' and the output range uses ComboOut0 and ComboOut1.
        Me.ToolTip1.SetToolTip(ComboIn0, "集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(ComboIn1, "集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(BtnReCalcIn, "再計算して表示しなおします")
        Me.ToolTip1.SetToolTip(MSFlexGrid2, "選択して修正・削除をおこなうことができます")
        Me.ToolTip1.SetToolTip(DTPicker2, "該当の年月日を入力します。 クリックするとカレンダーから選択できます")

        ' The output toggle buttons keep a single naming pattern, OutToggleButtonN for Get_OUT(N),
        ' with N from 0 to 7.
        Me.ToolTip1.SetToolTip(OutToggleButton0, Get_OUT(0) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton1, Get_OUT(1) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton2, Get_OUT(2) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton3, Get_OUT(3) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton4, Get_OUT(4) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton5, Get_OUT(5) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton6, Get_OUT(6) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(OutToggleButton7, Get_OUT(7) + "の入力を行う時にクリックしてください")
        Me.ToolTip1.SetToolTip(Text2_21, "排出した数量を入力してください")


        Me.ToolTip1.SetToolTip(Command5, "データを登録する場合にクリックしてください")
        Me.ToolTip1.SetToolTip(Command6, "データを修正する場合にクリックしてください")
        Me.ToolTip1.SetToolTip(Command7, "データを削除する場合にクリックしてください")

        Me.ToolTip1.SetToolTip(ComboOut0, "集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(ComboOut1, "集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(BtnReCalcOut, "再計算して表示しなおします")


        ' Twenty picture boxes, _0 to _19, all get the same message. It tells the user that a
        ' smiling face appears when the value is equal to or lower than the compared month's.
        Me.ToolTip1.SetToolTip(Picture_sen_0, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_1, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_2, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_3, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_4, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_5, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_6, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_7, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_8, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_9, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_10, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_11, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_12, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_13, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_14, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_15, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_16, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_17, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_18, "対象月と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_sen_19, "対象月と比較して同じか減少していれば、笑顔で表示されます")

        ' The second set of twenty, _0 to _19, states the same rule, with the average taking the
        ' place of the compared month.
        Me.ToolTip1.SetToolTip(Picture_hei_0, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_1, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_2, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_3, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_4, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_5, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_6, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_7, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_8, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_9, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_10, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_11, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_12, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_13, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_14, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_15, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_16, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_17, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_18, "平均と比較して同じか減少していれば、笑顔で表示されます")
        Me.ToolTip1.SetToolTip(Picture_hei_19, "平均と比較して同じか減少していれば、笑顔で表示されます")

        ' ComboBox1, ComboBox2 and Button1 belong to the check period, while ComboBox3, ComboBox4
        ' and Button2 belong to the target period. The two groups' messages differ only in that
        ' leading period word.
        Me.ToolTip1.SetToolTip(ComboBox1, "確認期間を集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(ComboBox2, "確認期間を集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(Button1, "確認期間を再計算して表示しなおします")

        Me.ToolTip1.SetToolTip(ComboBox3, "対象期間を集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(ComboBox4, "対象期間を集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(Button2, "対象期間を再計算して表示しなおします")

        Me.ToolTip1.SetToolTip(Combo5_0, "グラフ集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(Combo5_1, "グラフ集計をする年月の範囲を選択してください")
        Me.ToolTip1.SetToolTip(Command8, "グラフ表示条件を変更した場合はこのボタンをクリックして再表示してください")

        ' Option1_0 to Option1_2 describe the three graph modes: CO2 emissions, input cost and
        ' weight, each per item.
        Me.ToolTip1.SetToolTip(Option1_0, "品名ごとのCO2排出量の推移")
        Me.ToolTip1.SetToolTip(Option1_1, "品名ごとの資源投入金額の推移")
        Me.ToolTip1.SetToolTip(Option1_2, "品名ごとの重量の推移")


        ' Check1_0 stands for the total, and the rest follow the items: Check1_(n+1) for Get_IN(n)
        ' with n from 0 to 8, and Check1_(n+10) for Get_OUT(n) with n from 0 to 7. So Check1_9 is
        ' the last input item and Check1_10 the first output item.
        Me.ToolTip1.SetToolTip(Check1_0, "総計を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_1, Get_IN(0) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_2, Get_IN(1) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_3, Get_IN(2) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_4, Get_IN(3) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_5, Get_IN(4) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_6, Get_IN(5) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_7, Get_IN(6) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_8, Get_IN(7) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_9, Get_IN(8) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_10, Get_OUT(0) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_11, Get_OUT(1) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_12, Get_OUT(2) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_13, Get_OUT(3) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_14, Get_OUT(4) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_15, Get_OUT(5) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_16, Get_OUT(6) + "を表示する場合はチェックしてください")
        Me.ToolTip1.SetToolTip(Check1_17, Get_OUT(7) + "を表示する場合はチェックしてください")


    End Sub


    ''' <summary>
    ''' Applies font, position and size to a check box; the size is used exactly as given, with no
    ''' minimum height like the one the label helper enforces.
    ''' </summary>
    Public Sub set_font_xy_check(ByVal chk As System.Windows.Forms.CheckBox, ByVal ft As System.Drawing.Font, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        chk.Font = ft
        chk.Location = New System.Drawing.Point(x, y)
        chk.Size = New System.Drawing.Size(w, h)

    End Sub

    ''' <summary>
    ''' Sets a combo box's font, position and width but leaves its height unchanged.
    ''' </summary>
    Public Sub set_font_xy_combo(ByVal cmb As ComboBox, ByVal ft As Font, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer)

        cmb.Font = ft
        cmb.Location = New Point(x, y)
        cmb.Width = w

    End Sub



    ''' <summary>
    ''' Places and sizes a button without touching its font, so the button keeps whatever font it
    ''' already has.
    ''' </summary>
    Public Sub set_xy_button(ByVal btn As System.Windows.Forms.Button, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        btn.Location = New System.Drawing.Point(x, y)
        btn.Size = New System.Drawing.Size(w, h)
    End Sub


    ''' <summary>
    ''' Only this helper raises the height. With a font whose Height is 12 and an h of 10, the label
    ''' becomes 14 pixels tall; with an h of 20, it stays 20. The width is always used as given.
    ''' </summary>
    Public Sub set_font_xy_label(ByVal lbl As System.Windows.Forms.Label, ByVal ft As System.Drawing.Font, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        lbl.Font = ft
        lbl.Location = New System.Drawing.Point(x, y)
        ' Mono の Label は高さがフォントの行の高さ + 2 に満たないと文字を描かない
        lbl.Size = New System.Drawing.Size(w, Math.Max(h, ft.Height + 2))

    End Sub

    ''' <summary>
    ''' Sets a text box's font, position and size as given; a single-line WinForms text box may
    ''' still take its height from the font rather than from h.
    ''' </summary>
    Public Sub set_font_xy_text(ByVal txt As System.Windows.Forms.TextBox, ByVal ft As System.Drawing.Font, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        txt.Font = ft
        txt.Location = New System.Drawing.Point(x, y)
        txt.Size = New System.Drawing.Size(w, h)

    End Sub

    ''' <summary>
    ''' Places and sizes a picture box; no font is passed, so only its bounds change.
    ''' </summary>
    Public Sub set_xy_picture(ByVal pic As System.Windows.Forms.PictureBox, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        pic.Location = New System.Drawing.Point(x, y)
        pic.Size = New System.Drawing.Size(w, h)


    End Sub

#End Region

End Class
