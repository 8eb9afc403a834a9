''' <summary>
''' Plain holder for four public fields, which the constructor sets to 0 and empty strings.
''' </summary>
Public Class KankyoIni
    Public LastPage As Integer
    Public Kaisyamei As String
    Public Jigyosyomei As String
    Public dataFilePath As String


    Public Sub New()
        Me.LastPage = 0
        Me.Kaisyamei = ""
        Me.Jigyosyomei = ""
        Me.dataFilePath = ""
    End Sub
End Class
