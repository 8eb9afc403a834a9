''' <summary>
''' 都市ガスの熱量を変えるときの確認。Yes は新しい熱量を全ての月に使い、
''' No は以前の月に今までの熱量を履歴として残す。
''' </summary>
Public Class HeatValueDialog

    ''' <summary>
    ''' 新しい熱量の表示用文字列（例: "41.1MJ/m3"）。
    ''' </summary>
    Public Property heatValue As String = ""

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub HeatValueDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "都市ガスの熱量を " & heatValue & " に変更します。" & vbCrLf & vbCrLf & _
            "以前の月にも新しい熱量を使いますか？" & vbCrLf & _
            "以前の月に今までの熱量を残す場合は「履歴を残す」を選択してください。"
    End Sub

End Class
