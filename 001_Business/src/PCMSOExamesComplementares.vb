''' <summary>
''' Holds one complementary exam row: the link to an occupational exam, a nullable exam date, an
''' observation, and four coded fields, each paired with its own description text.
''' </summary>
Public Class PCMSOExamesComplementares
    Public Property ID As Integer
    ''' <summary>
    ''' This link is typed String, unlike the Integer ID.
    ''' </summary>
    Public Property IDPCMSOExamesOcupacionais As String
    Public Property Codigo As Integer
    Public Property TipoExame As String
    Public Property TipoExameDescricao As String
    Public Property DataExame As Date?
    Public Property Procedimento As String
    Public Property ProcedimentoDescricao As String
    Public Property Ordem As String
    Public Property OrdemDescricao As String
    Public Property Resultado As String
    Public Property ResultadoDescricao As String
    Public Property Observacao As String
End Class
