''' <summary>
''' Collects a company name, an office name, a management policy and a reduction target from 1 to
''' 100. The caller sets the properties before showing the form, and Load copies them into the text
''' boxes and picks a layout by DLGMode. The shared button handler validates the entries, stores
''' them back in the fields and closes the form, so the caller reads the results through the same
''' properties.
''' </summary>
Public Class dialog1

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します

    End Sub

#Region "Property定義"
    Private _Kigyo As String = ""
    Private _Jigyosyo As String = ""
    Private _SakugenMokuhyo As Integer = 0
    Private _Housin As String = ""
    ''' <summary>
    ''' Zero selects the start-entry layout with Button1. Any other value selects the company-info
    ''' layout with Button2.
    ''' </summary>
    Private _DlGMode As Integer = 0
    Public Property SakugenMokuhyo() As Integer
        Get
            Return _SakugenMokuhyo
        End Get
        Set(ByVal Value As Integer)
            _SakugenMokuhyo = Value
        End Set
    End Property

    Public Property Housin() As String
        Get
            Return _Housin
        End Get
        Set(ByVal Value As String)
            _Housin = Value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return _Kigyo
        End Get
        Set(ByVal Value As String)
            _Kigyo = Value
        End Set
    End Property
    Public Property OfficeName() As String
        Get
            Return _Jigyosyo
        End Get
        Set(ByVal Value As String)
            _Jigyosyo = Value
        End Set
    End Property
    Public Property DLGMode() As Integer
        Get
            Return _DlGMode
        End Get
        Set(ByVal Value As Integer)
            _DlGMode = Value
        End Set
    End Property

#End Region

    Private Sub dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox_Kigyo.Text = _Kigyo
        TextBox_Jigyosyo.Text = _Jigyosyo
        TextBox_housin.Text = _Housin
        TextBox_mokuhyo.Text = CStr(_SakugenMokuhyo)
        '値が０のままであれば消してしまう
        '初めて起動する時に０が表示されるのを防ぐため
        If TextBox_mokuhyo.Text = "0" Then TextBox_mokuhyo.Text = ""
        Dim toolTip As New ToolTip()
        toolTip.AutoPopDelay = 3000
        toolTip.InitialDelay = 1000
        toolTip.ReshowDelay = 500
        toolTip.ShowAlways = True


        ' In mode 0 the tooltips point the user to another button for name changes. Further down,
        ' Load locks both name boxes when a company name was passed in.
        If _DlGMode = 0 Then
            toolTip.SetToolTip(Me.Button1, "環境大福帳の入力を開始します")
            toolTip.SetToolTip(Me.TextBox_Kigyo, "会社名を修正する場合は「会社情報入力」ボタンを選択してください")
            toolTip.SetToolTip(Me.TextBox_Jigyosyo, "事業所名を修正する場合は「会社情報入力」ボタンを選択してください")
            Me.Text = "環境大福帳へようこそ"
            Me.Button1.Visible = True
            Me.Button2.Visible = False
        Else
            toolTip.SetToolTip(Me.Button2, "会社情報を変更します")
            toolTip.SetToolTip(Me.TextBox_Kigyo, "会社名を入力してください")
            toolTip.SetToolTip(Me.TextBox_Jigyosyo, "事業所名を入力してください")
            Me.Text = "会社情報入力"
            Me.Button1.Visible = False
            Me.Button2.Visible = True
        End If
        toolTip.SetToolTip(Me.TextBox_housin, "環境経営方針を入力してください")
        toolTip.SetToolTip(Me.TextBox_mokuhyo, "CO2削減目標の数字を1～100の間で入力してください")
        If _DlGMode = 0 Then
            If _Kigyo <> "" Then    '会社を選択した時のみ変更不可とする。
                TextBox_Kigyo.ReadOnly = True
                TextBox_Jigyosyo.ReadOnly = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both buttons run this handler, and only one of them is visible in each mode. Each field is
    ''' written as its check passes. An early return therefore leaves the earlier fields holding the
    ''' new text while later ones keep their old values, and the form stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click

        _Kigyo = TextBox_Kigyo.Text
        _Jigyosyo = TextBox_Jigyosyo.Text

        '会社名を取得し、次に移行する
        If _Kigyo = "" Then
            MsgBox("入力する企業名を入力してください。")
            Exit Sub
        End If

        '環境経営方針を取得し、次に移行する
        _Housin = Me.TextBox_housin.Text
        If _Housin = "" Then
            MsgBox("我社の環境経営方針を入力してください。")
            Exit Sub
        End If

        '削減目標を取得し、次に移行する
        If TextBox_mokuhyo.Text = Nothing Then
            MsgBox("削減目標を「1」から「100」の数字で入力してください。")
            Exit Sub
        End If
        Dim TmpSakugenMokuhyo As Double
        If IsNumeric(TextBox_mokuhyo.Text) = True Then
            ' Math.Round rounds half to even as CInt does, so "12.5" gives 12 and "0.5" gives 0,
            ' which the range check rejects. A number past the Integer range is rejected too.
            TmpSakugenMokuhyo = Math.Round(CDbl(TextBox_mokuhyo.Text))
            If TmpSakugenMokuhyo < 1 Or 100 < TmpSakugenMokuhyo Then
                MsgBox("削減目標は「1」から「100」の間で入力してください。")
                Exit Sub
            End If
        Else
            MsgBox("削減目標は「1」から「100」の数字で入力してください。")
            Exit Sub
        End If

        '数字である場合は、数字の手前と後ろのスペースを除く
        If TextBox_mokuhyo.Text <> Nothing Then
            If IsNumeric(TextBox_mokuhyo.Text) = True Then
                ' CInt rounds half to even, matching the check above, so "12.5" stores 12. Str
                ' adds a leading space for positive numbers, which the outer CInt discards.
                _SakugenMokuhyo = CInt(Str(CInt(TextBox_mokuhyo.Text)))
            End If
        End If

        ' This is reached only when every check passes. The caller then reads the stored values
        ' through the properties.
        Me.Close()

    End Sub
End Class
