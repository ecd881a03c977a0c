''' <summary>
''' Holds the CATAtestadoMedico values as auto-properties, linked by the integer CodigoCAT. Time
''' values are stored in mixed types: DataAtendimento, DataLocal and Recebida are Date, which
''' defaults to 1/1/0001 when unset. HoraAtendimento, DataAcidente and HoraAcidente are strings that
''' callers must format and parse themselves. Internacao, Afastar and Acidentado are integers rather
''' than Booleans, and nothing here limits their values.
''' </summary>
Public Class CATAtestadoMedico

    Public Property CodigoCAT As Integer
    Public Property UnidadeAtendimento As String
    Public Property DataAtendimento As Date
    Public Property HoraAtendimento As String
    Public Property Internacao As Integer
    Public Property DuracaoTratamento As Integer
    Public Property Afastar As Integer
    Public Property Lesao As String
    Public Property Diagnostico As String
    Public Property Cid As String
    Public Property Obs As String
    Public Property [Local] As String
    Public Property DataLocal As Date
    Public Property Medico As String
    Public Property CRM As String
    Public Property Recebida As Date
    Public Property CodigoUnidade As String
    Public Property NumeroCAT As String
    Public Property Matricula As String
    Public Property Servidor As String
    Public Property CodCnes As String
    Public Property CodigoMedico As Integer
    Public Property DataAcidente As String
    Public Property HoraAcidente As String
    Public Property Acidentado As Integer
    Public Property TipoCAT As String
    Public Property Emitente As String
    Public Property Empregador As String

End Class
