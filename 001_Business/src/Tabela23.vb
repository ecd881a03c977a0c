''' <summary>
''' Codigo and Descricao strings plus an Integer ID; no logic.
''' </summary>
Public Class Tabela23

    Public Property ID as integer
    Public Property Codigo As String

    Public Property Descricao As String

End Class
