''' <summary>
''' Holds one record plus an Image property that is shown alongside it.
''' </summary>
Public Class Advertencias
    Property ImageDelete As Image
    Property ID As Integer
    Property Codigo As String
    Property Digito As String
    Property Nome As String
    Property Tipo As String
    Property TipoDescricao As String
    ''' <summary>
    ''' Nullable, so an unset number or date stays Nothing rather than zero or the minimum date.
    ''' </summary>
    Property TempoServico As Nullable(Of Integer)
    Property DescricaoTempoServico As String
    Property Descricao As String
    Property Data As Nullable(Of DateTime)
    Property DataFinal As Nullable(Of DateTime)
    Property Observacao As String
End Class
