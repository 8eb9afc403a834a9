''' <summary>
''' Without a constructor, the strings start as Nothing, the numbers as 0 and del as False.
''' </summary>
Public Class GasData
    Public year As String
    Public month As String
    Public netsu As Integer
    Public tani As Integer
    Public value As Single
    Public del As Boolean

End Class
