''' <summary>
''' 入力済みの簡単入力の欄をクリックしたときの確認。Yes はこの画面で修正、
''' No は「データ入力」画面へ移動、Cancel は何もしない。
''' </summary>
Public Class kantan_ask

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

End Class
