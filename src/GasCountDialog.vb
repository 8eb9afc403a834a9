''' <summary>
''' Edits up to five gas readings in a modal form: index 0 is a single undated entry shown in the
''' fifth set of controls, and indexes 1 to 4 are dated rows shown in the controls numbered 1 to 4.
''' The caller sets myGasData and GasCount before showing the form, and the Load handler copies that
''' many records into the controls. On OK, Button1 validates every row, builds fresh records, sorts
''' the dated ones by year and month and rejects duplicate months. It then stores the records,
''' removes rows that are marked for deletion or left blank, and recounts GasCount after each
''' change. The average checkboxes switch a row between a fixed, locked value and a typed value with
''' a chosen unit.
''' </summary>
Public Class GasCountDialog
    Inherits System.Windows.Forms.Form

#Region "アクセス用関数"
    ''' <summary>
    ''' Holds five records: index 0 is the undated entry and 1 to 4 are the dated rows. The
    ''' constructor creates the elements, and the myGasData setter writes into them rather than
    ''' replacing them.
    ''' </summary>
    Private GasDatas(4) As GasData
    ''' <summary>
    ''' Number of records in use: index 0 plus one for each dated row that has a year. Load reads it
    ''' to choose which rows to fill, so a count of 3 fills rows 2 and 1 and the undated entry.
    ''' </summary>
    Private GasDataCount As Integer
    ''' <summary>
    ''' Get returns the internal array itself, so a caller that reads it after OK sees the stored,
    ''' sorted records.
    ''' </summary>
    Public Property myGasData() As GasData()
        Get
            Return GasDatas
        End Get
        Set(ByVal Value As GasData())
            Dim n As Integer
            ' Copies field by field into the existing elements, so Value needs at least five
            ' entries or the indexing fails. The del field is not copied.
            For n = 0 To 4
                GasDatas(n).year = Value(n).year
                GasDatas(n).month = Value(n).month
                GasDatas(n).netsu = Value(n).netsu
                GasDatas(n).tani = Value(n).tani
                GasDatas(n).value = Value(n).value
            Next
        End Set
    End Property
    ''' <summary>
    ''' Set by the caller before the form loads, and rewritten by the recount helpers when OK
    ''' succeeds, so after OK it matches the stored rows.
    ''' </summary>
    Public Property GasCount() As Integer
        Get
            Return GasDataCount
        End Get
        Set(ByVal Value As Integer)
            GasDataCount = Value
        End Set
    End Property
#End Region

#Region "イベント"
    ''' <summary>
    ''' Clears every input, fills each unit combo with the same two entries and creates the five
    ''' records that the myGasData setter later fills.
    ''' </summary>
    Public Sub New()
        '
        ' Windows フォーム デザイナで必要です。
        '
        InitializeComponent()
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' フォームコントロールの初期化
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'テキストボックス
        TB_Y_1.Text = ""
        TB_Y_2.Text = ""
        TB_Y_3.Text = ""
        TB_Y_4.Text = ""
        TB_M_1.Text = ""
        TB_M_2.Text = ""
        TB_M_3.Text = ""
        TB_M_4.Text = ""
        TB_V_1.Text = ""
        TB_V_2.Text = ""
        TB_V_3.Text = ""
        TB_V_4.Text = ""
        TB_V_5.Text = ""

        'コンボボックス
        ComboBox1.Items.Add("Kcal/m3")
        ComboBox1.Items.Add("MJ/m3")
        ComboBox2.Items.Add("Kcal/m3")
        ComboBox2.Items.Add("MJ/m3")
        ComboBox3.Items.Add("Kcal/m3")
        ComboBox3.Items.Add("MJ/m3")
        ComboBox4.Items.Add("Kcal/m3")
        ComboBox4.Items.Add("MJ/m3")
        ComboBox5.Items.Add("Kcal/m3")
        ComboBox5.Items.Add("MJ/m3")

        'チェックボックス
        CB_AVG_1.Checked = False
        CB_AVG_2.Checked = False
        CB_AVG_3.Checked = False
        CB_AVG_4.Checked = False
        CB_AVG_5.Checked = False
        ' Delete flags start cleared. Button1 copies each one into the matching record's del
        ' field, which delete_one_line reads.
        CB_DEL_1.Checked = False
        CB_DEL_2.Checked = False
        CB_DEL_3.Checked = False
        CB_DEL_4.Checked = False

        GasDataCount = 0

        Dim c As Integer
        For c = 0 To 4
            GasDatas(c) = New GasData
        Next

    End Sub

    ''' <summary>
    ''' Fills the controls from the supplied records, from row 4 down to the undated entry, and
    ''' GasDataCount decides how many: 5 fills every row and 1 fills only the undated entry. netsu 0
    ''' means the row uses the average, so its checkbox is ticked and its value and unit are locked.
    ''' Otherwise tani picks the unit index and value is shown as stored.
    ''' </summary>
    Private Sub GasCountDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GasDataCount = 5 Then
            TB_Y_4.Text = GasDatas(4).year
            TB_M_4.Text = GasDatas(4).month
            If GasDatas(4).netsu = 0 Then
                ' Checking the box also runs CB_AVG_4_CheckedChanged, which applies the same fixed
                ' value, unit and lock as the lines below.
                CB_AVG_4.Checked = True
                ComboBox4.SelectedIndex = 1
                TB_V_4.Text = "41.1"
                TB_V_4.ReadOnly = True
                ComboBox4.Enabled = False
            Else
                CB_AVG_4.Checked = False
                If GasDatas(4).tani = 0 Then
                    ComboBox4.SelectedIndex = 0
                Else
                    ComboBox4.SelectedIndex = 1
                End If
                TB_V_4.Text = GasDatas(4).value
            End If
        End If

        If GasDataCount >= 4 Then
            TB_Y_3.Text = GasDatas(3).year
            TB_M_3.Text = GasDatas(3).month
            If GasDatas(3).netsu = 0 Then
                CB_AVG_3.Checked = True
                ComboBox3.SelectedIndex = 1
                TB_V_3.Text = "41.1"
                TB_V_3.ReadOnly = True
                ComboBox3.Enabled = False
            Else
                CB_AVG_3.Checked = False
                If GasDatas(3).tani = 0 Then
                    ComboBox3.SelectedIndex = 0
                Else
                    ComboBox3.SelectedIndex = 1
                End If
                TB_V_3.Text = GasDatas(3).value
            End If
        End If

        If GasDataCount >= 3 Then
            TB_Y_2.Text = GasDatas(2).year
            TB_M_2.Text = GasDatas(2).month
            If GasDatas(2).netsu = 0 Then
                CB_AVG_2.Checked = True
                ComboBox2.SelectedIndex = 1
                TB_V_2.Text = "41.1"
                TB_V_2.ReadOnly = True
                ComboBox2.Enabled = False
            Else
                CB_AVG_2.Checked = False
                If GasDatas(2).tani = 0 Then
                    ComboBox2.SelectedIndex = 0
                Else
                    ComboBox2.SelectedIndex = 1
                End If
                TB_V_2.Text = GasDatas(2).value
            End If
        End If

        If GasDataCount >= 2 Then
            TB_Y_1.Text = GasDatas(1).year
            TB_M_1.Text = GasDatas(1).month
            If GasDatas(1).netsu = 0 Then
                CB_AVG_1.Checked = True
                ComboBox1.SelectedIndex = 1
                TB_V_1.Text = "41.1"
                TB_V_1.ReadOnly = True
                ComboBox1.Enabled = False
            Else
                CB_AVG_1.Checked = False
                If GasDatas(1).tani = 0 Then
                    ComboBox1.SelectedIndex = 0
                Else
                    ComboBox1.SelectedIndex = 1
                End If
                TB_V_1.Text = GasDatas(1).value
            End If
        End If

        ' Index 0 has no year or month, so only its value side is restored.
        If GasDataCount > 0 Then
            ' For the undated entry only the checkbox is set. Its CheckedChanged handler supplies
            ' the fixed value, unit index 1 and the lock that the dated rows set explicitly.
            If GasDatas(0).netsu = 0 Then
                CB_AVG_5.Checked = True
            Else
                CB_AVG_5.Checked = False
                If GasDatas(0).tani = 0 Then
                    ComboBox5.SelectedIndex = 0
                Else
                    ComboBox5.SelectedIndex = 1
                End If
                TB_V_5.Text = GasDatas(0).value
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the whole OK path: validate, rebuild records from the controls, sort, check for
    ''' duplicates, store, then compact. Any failure leaves DialogResult at None and returns before
    ''' GasDatas is touched, so the stored records change only when every check passes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Date1 As Date
        Dim Date2 As Date
        Dim ErrStr As String
        Dim ErrFlg As Boolean = False

        Dim cnt As Integer
        Dim tmpGasData As GasData
        Dim newGasData(4) As GasData

        tmpGasData = New GasData
        ErrStr = ""
        For cnt = 0 To 4
            newGasData(cnt) = New GasData
        Next

        ' ErrFlg True means the input is valid so far. Each later row is checked only while it
        ' stays True, so the first bad row stops further checks. Rows are tested from 4 down to 1,
        ' then the undated value.
        ErrFlg = chk_val(TB_Y_4.Text, TB_M_4.Text, CB_AVG_4.Checked, TB_V_4.Text)
        If ErrFlg Then ErrFlg = chk_val(TB_Y_3.Text, TB_M_3.Text, CB_AVG_3.Checked, TB_V_3.Text)
        If ErrFlg Then ErrFlg = chk_val(TB_Y_2.Text, TB_M_2.Text, CB_AVG_2.Checked, TB_V_2.Text)
        If ErrFlg Then ErrFlg = chk_val(TB_Y_1.Text, TB_M_1.Text, CB_AVG_1.Checked, TB_V_1.Text)
        If ErrFlg Then
            ' The undated value has no year or month, so unlike chk_val it may not be left blank.
            ' Unless its average box is ticked, it must be numeric, at most six characters and
            ' greater than zero: 0 and 1234567 are both rejected.
            If Not CB_AVG_5.Checked Then
                If TB_V_5.Text = "" Then
                    ErrFlg = False
                ElseIf Not IsNumeric(TB_V_5.Text) Then
                    ErrFlg = False
                ElseIf TB_V_5.Text.Length > 6 Then
                    ErrFlg = False
                Else
                    Try
                        ' Any exception from the conversion is treated as invalid input rather
                        ' than propagating.
                        If CType(TB_V_5.Text, Single) <= 0 Then ErrFlg = False
                    Catch ex As Exception
                        ErrFlg = False
                    End Try
                End If
            End If
        End If

        If Not ErrFlg Then
            MsgBox("年・月・数値の入力を確認してください。")
            ' Only the success path below sets DialogResult, so the dialog stays open and the user
            ' can correct the input.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' A dated row is kept only when both year and month are filled; otherwise its new record
        ' is left as constructed. An averaged row stores netsu 0 with tani and value zeroed. A
        ' typed row stores netsu 1, the combo index as tani and the text as value.
        If TB_Y_4.Text <> "" And TB_M_4.Text <> "" Then
            newGasData(4).year = TB_Y_4.Text
            newGasData(4).month = TB_M_4.Text
            If CB_AVG_4.Checked Then
                newGasData(4).netsu = 0
                newGasData(4).tani = 0
                newGasData(4).value = 0.0

            Else
                newGasData(4).netsu = 1
                newGasData(4).tani = ComboBox4.SelectedIndex
                newGasData(4).value = TB_V_4.Text
            End If
            newGasData(4).del = CB_DEL_4.Checked
        End If

        If TB_Y_3.Text <> "" And TB_M_3.Text <> "" Then
            newGasData(3).year = TB_Y_3.Text
            newGasData(3).month = TB_M_3.Text
            If CB_AVG_3.Checked Then
                newGasData(3).netsu = 0
                newGasData(3).tani = 0
                newGasData(3).value = 0.0
            Else
                newGasData(3).netsu = 1
                newGasData(3).tani = ComboBox3.SelectedIndex
                newGasData(3).value = TB_V_3.Text
            End If
            newGasData(3).del = CB_DEL_3.Checked
        End If

        If TB_Y_2.Text <> "" And TB_M_2.Text <> "" Then
            newGasData(2).year = TB_Y_2.Text
            newGasData(2).month = TB_M_2.Text
            If CB_AVG_2.Checked Then
                newGasData(2).netsu = 0
                newGasData(2).tani = 0
                newGasData(2).value = 0.0
            Else
                newGasData(2).netsu = 1
                newGasData(2).tani = ComboBox2.SelectedIndex
                newGasData(2).value = TB_V_2.Text
            End If
            newGasData(2).del = CB_DEL_2.Checked
        End If

        If TB_Y_1.Text <> "" And TB_M_1.Text <> "" Then
            newGasData(1).year = TB_Y_1.Text
            newGasData(1).month = TB_M_1.Text
            If CB_AVG_1.Checked Then
                newGasData(1).netsu = 0
                newGasData(1).tani = 0
                newGasData(1).value = 0.0
            Else
                newGasData(1).netsu = 1
                newGasData(1).tani = ComboBox1.SelectedIndex
                newGasData(1).value = TB_V_1.Text
            End If
            newGasData(1).del = CB_DEL_1.Checked
        End If

        ' The undated entry is always written, because validation above already required a value
        ' unless the average box is ticked.
        If CB_AVG_5.Checked Then
            newGasData(0).netsu = 0
            newGasData(0).tani = 0
            newGasData(0).value = 0.0
        Else
            newGasData(0).netsu = 1
            newGasData(0).tani = ComboBox5.SelectedIndex
            newGasData(0).value = TB_V_5.Text
        End If

        ''年月から昇順
        Dim swapflg As Boolean
        ' Bubble sort over indexes 1 to 4 by year and month; index 0 never moves. A row missing
        ' its year or month compares as the latest possible date, so blank rows sink to the end.
        ' Example: row 1 at month 7, row 2 blank and row 3 at month 2 of the same year become
        ' month 2, month 7, blank after two passes. The loop repeats until a pass makes no swap.
        Do
            swapflg = False
            For c As Integer = 1 To 3
                If newGasData(c).year = "" Or newGasData(c).month = "" Then
                    Date1 = "9999/12/31"
                Else
                    ' Builds a first-of-month date from the typed text, so comparing Ticks orders
                    ' rows by year and then month.
                    Date1 = newGasData(c).year & "/" & newGasData(c).month & "/01"
                End If

                If newGasData(c + 1).year = "" Or newGasData(c + 1).month = "" Then
                    Date2 = "9999/12/31"
                Else
                    Date2 = newGasData(c + 1).year & "/" & newGasData(c + 1).month & "/01"
                End If

                ' Swaps the six fields through tmpGasData rather than swapping the array elements.
                If Date1.Ticks > Date2.Ticks Then
                    tmpGasData.year = newGasData(c + 1).year
                    tmpGasData.month = newGasData(c + 1).month
                    tmpGasData.netsu = newGasData(c + 1).netsu
                    tmpGasData.value = newGasData(c + 1).value
                    tmpGasData.tani = newGasData(c + 1).tani
                    tmpGasData.del = newGasData(c + 1).del

                    newGasData(c + 1).year = newGasData(c).year
                    newGasData(c + 1).month = newGasData(c).month
                    newGasData(c + 1).netsu = newGasData(c).netsu
                    newGasData(c + 1).value = newGasData(c).value
                    newGasData(c + 1).tani = newGasData(c).tani
                    newGasData(c + 1).del = newGasData(c).del

                    newGasData(c).year = tmpGasData.year
                    newGasData(c).month = tmpGasData.month
                    newGasData(c).netsu = tmpGasData.netsu
                    newGasData(c).value = tmpGasData.value
                    newGasData(c).tani = tmpGasData.tani
                    newGasData(c).del = tmpGasData.del

                    swapflg = True
                End If
            Next
        Loop While swapflg

        ''年月の重複をチェック
        Call Count_GasCount()

        ' Count_GasCount has just counted the filled year boxes, so GasCount above 2 means at
        ' least two dated rows. Comparing a String with Nothing treats Nothing as empty, so these
        ' tests require both rows to have a year and a month. Each matching pair adds a message,
        ' and this block and the two below cover all six pairs among rows 1 to 4.
        If GasCount > 2 _
            AndAlso newGasData(1).year <> Nothing _
            And newGasData(1).month <> Nothing _
            And newGasData(2).year <> Nothing _
            And newGasData(2).month <> Nothing Then
            If newGasData(1).year = newGasData(2).year _
                And newGasData(1).month = newGasData(2).month Then

                ErrStr = ErrStr & newGasData(1).year & "年" _
                    & newGasData(1).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
            If newGasData(1).year = newGasData(3).year _
                And newGasData(1).month = newGasData(3).month Then

                ErrStr = ErrStr & newGasData(1).year & "年" _
                    & newGasData(1).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
            If newGasData(1).year = newGasData(4).year _
                And newGasData(1).month = newGasData(4).month Then

                ErrStr = ErrStr & newGasData(1).year & "年" _
                    & newGasData(1).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
        End If

        ' Needs at least three dated rows and checks row 2 against rows 3 and 4, the pairs not
        ' already covered above.
        If GasCount > 3 _
            AndAlso newGasData(2).year <> Nothing _
            And newGasData(2).month <> Nothing _
            And newGasData(3).year <> Nothing _
            And newGasData(3).month <> Nothing Then

            If newGasData(2).year = newGasData(3).year _
                And newGasData(2).month = newGasData(3).month Then

                ErrStr = ErrStr & newGasData(2).year & "年" _
                    & newGasData(2).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
            If newGasData(2).year = newGasData(4).year _
                And newGasData(2).month = newGasData(4).month Then

                ErrStr = ErrStr & newGasData(2).year & "年" _
                    & newGasData(2).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
        End If

        ' Needs all four dated rows and checks the last remaining pair, rows 3 and 4.
        If GasCount > 4 _
            AndAlso newGasData(3).year <> Nothing _
            And newGasData(3).month <> Nothing _
            And newGasData(4).year <> Nothing _
            And newGasData(4).month <> Nothing Then

            If newGasData(3).year = newGasData(4).year _
                And newGasData(3).month = newGasData(4).month Then

                ErrStr = ErrStr & newGasData(3).year & "年" _
                    & newGasData(3).month & "月の情報が重複しています。" & vbCrLf _
                    & "確認してください。" & vbCrLf
            End If
        End If

        ' Duplicates keep the dialog open and leave GasDatas unchanged, and every duplicate found
        ' is listed in one message.
        If ErrStr <> "" Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            MsgBox(ErrStr)
            Exit Sub
        End If

        ' Only now, after every check has passed, do the new records replace the stored five.
        Array.Copy(newGasData, GasDatas, 5)

        ' Recounts from the stored records so that delete_one_line works out the right last index.
        Call Count_GasCount2()

        ' Deletes run from row 4 down. Removing a row only moves rows with higher indexes, which
        ' have already been visited, so no unvisited row changes position.
        Call delete_one_line(4)
        Call delete_one_line(3)
        Call delete_one_line(2)
        Call delete_one_line(1)

        ' Setting the result closes the dialog with OK. (Mono closes a modal form as soon as a
        ' button's DialogResult is set, so Button1 carries none.)
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Closing a modal form with Close reports DialogResult.Cancel to the caller, and GasDatas and
    ''' GasCount keep whatever they held.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
#End Region

#Region "関数"

    Public Sub delete_one_line(ByVal line As Integer)
        Dim i As Integer
        Dim i_delete As Boolean = False
        Dim year As String
        Dim month As String
        Dim val As String
        Dim netsu As Integer
        Dim del_flg As Boolean

        year = GasDatas(line).year
        month = GasDatas(line).month
        val = GasDatas(line).value
        netsu = GasDatas(line).netsu
        del_flg = GasDatas(line).del
        If year = "" And month = "" Then
            If netsu = 0 Or netsu = 1 And val = "" Then
                i_delete = True
            End If
        End If

        If Not (del_flg Or i_delete) Then
            Exit Sub
        End If

        Dim LastRecord As Integer
        ' GasCount must be current here. Button1 recounts before the first call and this method
        ' recounts at its end, so successive calls stay consistent. If line is past the last used
        ' index, the loop changes nothing.
        LastRecord = GasCount - 1

        For i = 0 To LastRecord
            If i >= line Then
                If i = LastRecord Then
                    ' The top used slot is emptied because its contents have moved one index
                    ' lower.
                    GasDatas(i).year = ""
                    GasDatas(i).month = ""
                    GasDatas(i).netsu = 0
                    GasDatas(i).tani = 0
                    GasDatas(i).value = 0.0
                Else
                    GasDatas(i).year = GasDatas(i + 1).year
                    GasDatas(i).month = GasDatas(i + 1).month
                    GasDatas(i).netsu = GasDatas(i + 1).netsu
                    GasDatas(i).tani = GasDatas(i + 1).tani
                    GasDatas(i).value = GasDatas(i + 1).value
                End If
            End If
        Next

        ' Recounting from the stored years reflects the cleared slot.
        Call Count_GasCount2()
    End Sub

    ''' <summary>
    ''' Validates one dated row and returns True when it is acceptable; with no As clause it returns
    ''' Object, which Button1 converts to Boolean. A row with empty year and month passes when its
    ''' average box is ticked or its value is blank, so unused rows never block OK. Otherwise year
    ''' and month must pass Form1.chk_y and Form1.chk_m, and a typed value must pass
    ''' Form1.chk_single and be at most six characters: 12.345 passes the length test and 12.3456
    ''' does not.
    ''' </summary>
    Public Function chk_val(ByVal _y As String, ByVal _m As String, _
                            ByVal _avg As Boolean, ByVal _v As String)
        If (_y = "" And _m = "") AndAlso (_avg Or (Not _avg And _v = "")) Then
            Return True
        End If

        If Not Form1.chk_y(_y) Then
            Return False
        End If

        If Not Form1.chk_m(_m) Then
            Return False
        End If

        ' An averaged row skips the value checks, since its box holds a fixed value.
        If Not _avg Then
            If Form1.chk_single(_v) Then
                If _v.Length > 6 Then
                    Return False
                End If
            Else
                Return False
            End If
        Else
            _v = ""
        End If

        Return True

    End Function

    ''' <summary>
    ''' Maps a record index to its average checkbox, value box and unit combo. Index 0 maps to the
    ''' fifth set of controls, matching how Load and Button1 pair them. Any other index leaves the
    ''' ByRef arguments unchanged.
    ''' </summary>
    Private Sub getControl(ByVal n As Integer, ByRef avg As CheckBox, _
       ByRef val As TextBox, ByRef tani As ComboBox)

        If n = 0 Then
            avg = CB_AVG_5
            val = TB_V_5
            tani = ComboBox5
        ElseIf n = 1 Then
            avg = CB_AVG_1
            val = TB_V_1
            tani = ComboBox1
        ElseIf n = 2 Then
            avg = CB_AVG_2
            val = TB_V_2
            tani = ComboBox2
        ElseIf n = 3 Then
            avg = CB_AVG_3
            val = TB_V_3
            tani = ComboBox3
        ElseIf n = 4 Then
            avg = CB_AVG_4
            val = TB_V_4
            tani = ComboBox4
        End If

    End Sub

    ''' <summary>
    ''' Compares the controls, not GasDatas. Two rows match when both are averaged, or when neither
    ''' is and their unit index and value text are equal. Example: two unchecked MJ/m3 rows holding
    ''' 40 match, but 40 against 40.0 does not, because the text is compared.
    ''' </summary>
    Private Function gasEqual(ByVal n1 As Integer, ByVal n2 As Integer) As Boolean
        Dim avg1 As CheckBox, avg2 As CheckBox
        Dim val1 As TextBox, val2 As TextBox
        Dim tani1 As ComboBox, tani2 As ComboBox
        getControl(n1, avg1, val1, tani1)
        getControl(n2, avg2, val2, tani2)

        If avg1.Checked = avg2.Checked Then
            If avg1.Checked Then
                gasEqual = True
            ElseIf tani1.SelectedIndex = tani2.SelectedIndex _
                And val1.Text = val2.Text Then
                gasEqual = True
            Else
                gasEqual = False
            End If
        Else
            gasEqual = False
        End If
    End Function

    ''' <summary>
    ''' Counts from the year boxes before anything is stored: 1 for the undated entry plus one for
    ''' each non-empty year box, so filling boxes 1 and 3 gives 3. Button1 uses this count for the
    ''' duplicate checks.
    ''' </summary>
    Private Sub Count_GasCount()
        GasCount = 1
        If TB_Y_1.Text <> "" Then
            GasCount = GasCount + 1
        End If
        If TB_Y_2.Text <> "" Then
            GasCount = GasCount + 1
        End If
        If TB_Y_3.Text <> "" Then
            GasCount = GasCount + 1
        End If
        If TB_Y_4.Text <> "" Then
            GasCount = GasCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Takes the same count from the stored records instead of the text boxes, for use after
    ''' GasDatas changes.
    ''' </summary>
    Private Sub Count_GasCount2()
        GasCount = 1
        Dim n As Integer
        For n = 1 To 4
            If GasDatas(n).year <> "" Then
                GasCount = GasCount + 1
            End If
        Next
    End Sub

#End Region

#Region "部品"

    ''' <summary>
    ''' Ticking the box puts in the fixed value 41.1 with unit index 1 and locks both controls.
    ''' Unticking clears the value, resets the unit to index 0 and unlocks them. The handlers below
    ''' do the same for their own rows.
    ''' </summary>
    Private Sub CB_AVG_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG_1.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            TB_V_1.Text = "41.1"
            ComboBox1.SelectedIndex = 1
            TB_V_1.ReadOnly = True
            ComboBox1.Enabled = False
        Else
            TB_V_1.Text = ""
            ComboBox1.SelectedIndex = 0
            TB_V_1.ReadOnly = False
            ComboBox1.Enabled = True
        End If
    End Sub

    Private Sub CB_AVG_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG_2.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            TB_V_2.Text = "41.1"
            ComboBox2.SelectedIndex = 1
            TB_V_2.ReadOnly = True
            ComboBox2.Enabled = False
        Else
            TB_V_2.Text = ""
            ComboBox2.SelectedIndex = 0
            TB_V_2.ReadOnly = False
            ComboBox2.Enabled = True
        End If
    End Sub

    Private Sub CB_AVG_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG_3.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            TB_V_3.Text = "41.1"
            ComboBox3.SelectedIndex = 1
            TB_V_3.ReadOnly = True
            ComboBox3.Enabled = False
        Else
            TB_V_3.Text = ""
            ComboBox3.SelectedIndex = 0
            TB_V_3.ReadOnly = False
            ComboBox3.Enabled = True
        End If
    End Sub

    Private Sub CB_AVG_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG_4.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            TB_V_4.Text = "41.1"
            ComboBox4.SelectedIndex = 1
            TB_V_4.ReadOnly = True
            ComboBox4.Enabled = False
        Else
            TB_V_4.Text = ""
            ComboBox4.SelectedIndex = 0
            TB_V_4.ReadOnly = False
            ComboBox4.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Controls for record 0. For an averaged undated entry, Load sets only this checkbox and lets
    ''' this handler fill in the rest.
    ''' </summary>
    Private Sub CB_AVG_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_AVG_5.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            TB_V_5.Text = "41.1"
            ComboBox5.SelectedIndex = 1
            TB_V_5.ReadOnly = True
            ComboBox5.Enabled = False
        Else
            TB_V_5.Text = ""
            ComboBox5.SelectedIndex = 0
            TB_V_5.ReadOnly = False
            ComboBox5.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Year and month boxes accept only digits and backspace, and setting Handled drops any other
    ''' key. Range checks are left to chk_val when OK is pressed.
    ''' </summary>
    Private Sub num0_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_M_1.KeyPress, TB_M_2.KeyPress, TB_M_3.KeyPress, TB_M_4.KeyPress, TB_Y_1.KeyPress, TB_Y_2.KeyPress, TB_Y_3.KeyPress, TB_Y_4.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Value boxes also accept the decimal point. A second point still gets through, so the numeric
    ''' checks at OK decide whether the value is valid.
    ''' </summary>
    Private Sub num0_9_dot_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_V_1.KeyPress, TB_V_2.KeyPress, TB_V_3.KeyPress, TB_V_4.KeyPress, TB_V_5.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) And e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class
