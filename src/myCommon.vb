Imports System.IO

''' <summary>
''' 共通処理（旧設定ファイルの読み込みと並べ替え）
''' </summary>
Public Class myCommon

    ''' <summary>
    ''' Windows フォルダ（環境変数 windir）にある INI ファイルから [section] の key の値を返す。
    ''' セクションやキーが無い場合は "" を返す。名前の大文字・小文字は区別しない。
    ''' </summary>
    Public Function GetIniFile(ByVal fileName As String, ByVal section As String, ByVal key As String) As String
        ' Path.Combine returns fileName unchanged when it is already an absolute path, so the
        ' windir folder applies only to relative names.
        Dim fullPath As String = Path.Combine(Environment.GetEnvironmentVariable("windir"), fileName)
        Dim inSection As Boolean = False
        Dim ss_line As String
        Dim pos As Integer

        ' The whole file is read as code page 932 (Shift_JIS). A missing file makes ReadAllLines
        ' throw, so the "" result only covers a missing section or key.
        For Each ss_line In File.ReadAllLines(fullPath, System.Text.Encoding.GetEncoding(932))
            ' 値の中のタブは改行の代わりなので、値からは空白だけを除く
            If ss_line.Trim().StartsWith("[") AndAlso ss_line.Trim().EndsWith("]") Then
                ' Each header line resets inSection, so keys match only under the named section.
                ' If a section name appears twice, both blocks are searched and the first match
                ' wins.
                inSection = String.Compare(ss_line.Trim().Trim("["c, "]"c).Trim(), section, True) = 0
            ElseIf inSection And Not ss_line.Trim().StartsWith(";") Then
                pos = ss_line.IndexOf("="c)
                ' Lines starting with '=' are skipped because pos must be over 0. The split is at
                ' the first '=', so " Name = a=b " with key "name" returns "a=b".
                If pos > 0 AndAlso String.Compare(ss_line.Substring(0, pos).Trim(), key, True) = 0 Then
                    Return ss_line.Substring(pos + 1).Trim(" "c)
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' values(first) から values(last) までを昇順に並べ替える（クイックソート）。
    ''' </summary>
    Public Sub qsort(ByVal values() As Double, ByVal first As Integer, ByVal last As Integer)
        Dim i As Integer = first
        Dim j As Integer = last
        ' The middle element is the pivot. The method expects first and last to be valid indexes
        ' of values.
        Dim pivot As Double = values((first + last) \ 2)
        Dim temp As Double

        Do While i <= j
            Do While values(i) < pivot
                i += 1
            Loop
            Do While values(j) > pivot
                j -= 1
            Loop
            ' Elements equal to the pivot are swapped too; that stops both scans at the pivot
            ' value so they cannot run past the range.
            If i <= j Then
                temp = values(i)
                values(i) = values(j)
                values(j) = temp
                i += 1
                j -= 1
            End If
        Loop
        ' Example {3,1,2}, 0, 2: the pivot is 1, the swap gives {1,3,2} with i=1 and j=0, and only
        ' the call on 1..2 recurses, which swaps to {1,2,3}.
        If first < j Then qsort(values, first, j)
        If i < last Then qsort(values, i, last)
    End Sub

End Class
