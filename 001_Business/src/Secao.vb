''' <summary>
''' Code and description plus a Selecionado flag that starts False.
''' </summary>
Public Class Secao
    Public Property Codigo As Integer
    Public Property DESCRICAO As String
    Public Property Selecionado As Boolean
End Class
