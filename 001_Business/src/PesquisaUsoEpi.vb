''' <summary>
''' Holds search fields; each numeric one is nullable, so an unset value stays Nothing instead of
''' becoming zero.
''' </summary>
Public Class PesquisaUsoEpi

    Public Property Codigo As Nullable(Of Integer)
    Public Property CodigoEPI As Nullable(Of Integer)
    Public Property Chapa As Nullable(Of Integer)
    Public Property NomeFuncionario As String
    Public Property Secao As Nullable(Of Integer)
    Public Property Funcao As Nullable(Of Integer)
    Public Property LocalTrabalho As Nullable(Of Integer)
End Class
