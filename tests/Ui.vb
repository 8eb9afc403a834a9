Imports System.Collections.Generic
Imports System.IO
Imports System.Reflection

' テストは 1 つずつ順に動かす（画面を同時に開かない）
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 画面を操作する補助。モーダルの画面（ダイアログ、メッセージボックス）には、
''' 利用者と同じように、開いたときに順番どおり答える。
''' </summary>
Public Module Ui

    ''' <summary>
    ''' Holds answers waiting for modal forms, in the order they are expected; only the head of the
    ''' queue is ever matched.
    ''' </summary>
    Private ReadOnly pending As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    ''' <summary>
    ''' A WinForms timer whose Tick runs on the thread that created it, including inside modal loops
    ''' on that thread.
    ''' </summary>
    Private WithEvents poll As Timer
    Private pollThread As Threading.Thread
    ''' <summary>
    ''' Counts consecutive ticks that saw a visible modal form with no matching answer.
    ''' </summary>
    Private stuck As Integer
    ''' <summary>答えたメッセージボックスの本文</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>答えの用意がなく閉じた画面</summary>
    Public ReadOnly Unexpected As New List(Of String)

    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>前のテストの設定とデータファイルを消す。</summary>
    Public Sub Clean()
        pending.Clear()
        Messages.Clear()
        Unexpected.Clear()
        ' And binds tighter than Or, so .xml files are deleted except those ending in .exe.xml,
        ' along with every .txt, .bak and .csv file.
        For Each f As String In Directory.GetFiles(Dir)
            If f.EndsWith(".txt") Or f.EndsWith(".xml") And Not f.EndsWith(".exe.xml") Or f.EndsWith(".bak") Or f.EndsWith(".csv") Then File.Delete(f)
        Next
        ' windir is redirected to a nowin folder under the output directory.
        Environment.SetEnvironmentVariable("windir", Path.Combine(Dir, "nowin"))
    End Sub

    ''' <summary>型 T の画面が開いたら act で答える。</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Enqueue(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>Form1 の読み込み（Form1_Load）が終わったら act を実行する。</summary>
    Public Sub WhenLoaded(ByVal act As Action(Of Form1))
        ' Matches only once the form's private GlobalKidouFlag field is true.
        Enqueue(Function(f) TypeOf f Is Form1 AndAlso CBool(Field(f, "GlobalKidouFlag")), Sub(f) act(DirectCast(f, Form1)))
    End Sub

    ''' <summary>次のメッセージボックスに result で答え、本文を Messages に残す。</summary>
    Public Sub AnswerMessage(Optional ByVal result As DialogResult = DialogResult.OK)
        Enqueue(Function(f) f.GetType().Name = "MessageBoxForm",
                Sub(f)
                    ' The text is read from the private msgbox_text field, and setting
                    ' DialogResult closes the modal box.
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = result
                End Sub)
    End Sub

    ''' <summary>次のファイル選択画面にファイル名を入力し、開く（保存）ボタンを押す。</summary>
    Public Sub AnswerFile(ByVal dlg As FileDialog, ByVal fileName As String)
        Enqueue(Function(f) f.GetType().Name = "DialogForm",
                Sub(f)
                    ' The file-name box and the open/save button are reached by reflection on the
                    ' FileDialog, not on the form that matched.
                    CType(Field(dlg, "fileNameComboBox"), ComboBox).Text = fileName
                    CType(Field(dlg, "openSaveButton"), Button).PerformClick()
                End Sub)
    End Sub

    ''' <summary>次の印刷ダイアログに result で答える。</summary>
    Public Sub AnswerPrintDialog(ByVal result As DialogResult)
        Enqueue(Function(f) f.GetType().Name = "DialogForm", Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>次の印刷ダイアログで before を実行してから OK で答える。</summary>
    Public Sub AnswerPrintDialog(ByVal before As Action)
        Enqueue(Function(f) f.GetType().Name = "DialogForm",
                Sub(f)
                    before()
                    f.DialogResult = DialogResult.OK
                End Sub)
    End Sub

    Private Sub Enqueue(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(match, act))
        ' タイマーは作ったスレッドでしか動かないので、テストのスレッドごとに作る
        If poll Is Nothing OrElse pollThread IsNot Threading.Thread.CurrentThread Then
            poll = New Timer With {.Interval = 30}
            pollThread = Threading.Thread.CurrentThread
            poll.Start()
        End If
    End Sub

    Private Sub poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
        For Each f As Form In Application.OpenForms
            ' Only the head of the queue is tested against each form, so answers must be queued in
            ' the order the forms appear.
            If f.Visible AndAlso pending.Count > 0 AndAlso pending.Peek().Key(f) Then
                stuck = 0
                ' タイマーの処理を終えてから答える（答えがさらにモーダル画面を開いても止まらない）
                Dim act = pending.Dequeue().Value
                Dim target = f
                ' BeginInvoke defers the answer until this tick returns, and at most one answer is
                ' given per tick.
                f.BeginInvoke(New MethodInvoker(Sub() act.Invoke(target)))
                Return
            End If
        Next
        ' 答えの用意のないモーダル画面は、しばらく待ってから閉じて記録する（テストが止まらないように）
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then
                stuck += 1
                ' After 60 ticks of 30 ms, about 1.8 seconds, an unanswered modal form is
                ' cancelled and recorded.
                If stuck > 60 Then
                    stuck = 0
                    Unexpected.Add(f.GetType().Name & ": " & f.Text)
                    f.DialogResult = DialogResult.Cancel
                End If
                ' Only the first visible modal form found is counted on each tick.
                Return
            End If
        Next
    End Sub

    ''' <summary>全ての答えが使われ、答えの用意のない画面が開かなかったことを確かめる。</summary>
    Public Sub AllAnswered()
        Assert.Empty(Unexpected)
        Assert.Equal(0, pending.Count)
    End Sub

    ''' <summary>dialog1（ようこそ）に利用者として入力して開始ボタンを押す答え。</summary>
    Public Sub AnswerWelcome(Optional ByVal company As String = "ABC", Optional ByVal office As String = "Tokyo",
                             Optional ByVal policy As String = "Reduce CO2", Optional ByVal target As String = "10")
        Answer(Of dialog1)(Sub(d)
                               ' When TextBox_Kigyo is read-only, company and office are left
                               ' unchanged and only policy and target are typed.
                               If Not d.TextBox_Kigyo.ReadOnly Then
                                   d.TextBox_Kigyo.Text = company
                                   d.TextBox_Jigyosyo.Text = office
                               End If
                               d.TextBox_housin.Text = policy
                               d.TextBox_mokuhyo.Text = target
                               d.Button1.PerformClick()
                           End Sub)
    End Sub

    ''' <summary>Sub Main と同じように Form1 を作って開く。dialog1 には AnswerWelcome で答える。</summary>
    Public Function Open(Optional ByVal fresh As Boolean = True) As Form1
        If fresh Then Clean()
        ' The welcome answer must be queued before Show so the timer can answer dialog1 when it
        ' appears; AllAnswered then confirms the answer was used.
        AnswerWelcome()
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        AllAnswered()
        Return f
    End Function

    ''' <summary>画面を閉じる（閉じるボタンと同じ Form_Closing を通る）。</summary>
    Public Sub Close(ByVal f As Form1)
        ' 簡単入力に登録していない値があれば、登録せずに閉じる
        If CInt(Field(f, "LastTabPage")) = 1 Then AnswerMessage(DialogResult.No)
        ' Close runs the form's closing logic first. Leftover answers are dropped afterwards so
        ' they cannot match forms in the next test.
        f.Close()
        pending.Clear()
        f.Dispose()
        Application.DoEvents()
    End Sub

    ''' <summary>Form1 の Private メソッドを呼ぶ。</summary>
    Public Function Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        ' Methods are looked up by name alone among public and non-public instance methods, and
        ' args are passed through as given.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>Form1 の Private フィールドを読む。</summary>
    Public Function Field(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        ' Private fields declared on a base class are not found through the derived type, so the
        ' loop climbs BaseType until it reaches a type that declares the field.
        Do While t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>ヘッダーのボタンでページを開く。</summary>
    Public Sub Page(ByVal f As Form1, ByVal index As Integer)
        ' Calls the header button's TopBtn<index>_Click handler directly with the form as sender,
        ' then pumps messages so the page change is processed.
        Invoke(f, "TopBtn" & index & "_Click", f, EventArgs.Empty)
        Application.DoEvents()
    End Sub

End Module
