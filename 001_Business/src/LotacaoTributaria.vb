''' <summary>
''' Holds one entry with an integer code, a description and a text Preenchimento field.
''' </summary>
Public Class LotacaoTributaria
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Preenchimento As String
End Class
