''' <summary>
''' Holds per-employee base and amount values; unlike INSS, both are non-nullable Decimal, so an
''' unset value reads as zero.
''' </summary>
Public Class INSSEmpresas
    Public Property Funcionario As Integer
    Public Property BaseINSS As Decimal
    Public Property ValorINSS As Decimal
    Public Property Descricao As String
    Public Property Categoria As Integer
    Public Property GrupoESocial As String
    Public Property IndMV As Integer?
End Class
