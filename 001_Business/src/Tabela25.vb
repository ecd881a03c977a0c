''' <summary>
''' Holds only a text code and a description, with no behavior or validation.
''' </summary>
Public Class Tabela25
    ' Abono Permanencia
    Public Property Codigo() As String
    Public Property Descricao() As String
End Class
