''' <summary>
''' Mutable field-only record; unset strings stay Nothing, numbers zero, del False.
''' </summary>
Public Class GasData
    Public year As String
    Public month As String
    Public netsu As Integer
    Public tani As Integer
    Public value As Single
    Public del As Boolean

End Class
