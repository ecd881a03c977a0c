''' <summary>
''' Pairs a code and description with a SECAO number and its description.
''' </summary>
Public Class Secretaria
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property SECAO As Integer
    Public Property DescricaoSesao As String
End Class
