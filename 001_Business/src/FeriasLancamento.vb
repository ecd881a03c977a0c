''' <summary>
''' Holds one record's values as public auto-properties, with no logic or validation. The aquisitivo
''' and gozo dates, DataComunicacao, LimitePagamento, AqIni and AqFim are nullable and can be
''' Nothing, while datapagamento is a plain Date that defaults to Date.MinValue when unset. Integer
''' fields default to 0 and strings to Nothing.
''' </summary>
Public Class FeriasLancamento
    Public Property funcionario As Integer
    Public Property aquisitivoInicial As Date?
    Public Property aquisitivoFinal As Date?
    Public Property gozoInicial As Date?
    Public Property gozoFinal As Date?
    Public Property datapagamento As Date
    Public Property tipoconcessao As String
    Public Property Item As Integer
    Public Property Gozo As Integer
    Public Property Pecunia As Integer
    Public Property DataComunicacao As Date?
    Public Property Portaria As String
    Public Property observacao As String
    Public Property Integral As String
    Public Property FaltasInjustificadas As Integer
    Public Property Afastado As Integer
    Public Property DescricaoDataPagamento As String
    Public Property DescricaoTipoConcessao As String
    Public Property LimitePagamento As Date?
    Public Property Codigo As Integer
    Public Property AqIni As Date?
    Public Property AqFim As Date?
End Class
