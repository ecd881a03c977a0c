''' <summary>
''' Property-only record that puts concurso fields (Numero, Homologado, Vagas, DataInicial,
''' DataProrrogado) beside fields for one person (Codigo, Nome, PIS, DataAdmissao, DataDemissao).
''' Every date and Vagas are nullable, while Funcao, Secao, Codigo, Exercicio and Status are plain
''' Integers defaulting to 0, and IdConcurso is a String.
''' </summary>
Public Class ConcursoPublicoSISCAA
    Public Property Exercicio As Integer
    Public Property Numero As String
    Public Property Homologado As String
    Public Property Funcao As Integer
    Public Property Descricao As String
    Public Property Vagas As Integer?
    Public Property DataInicial As Date?
    Public Property DataProrrogado As Date?
    Public Property Elaborador As String
    Public Property Responsavel As String
    Public Property Codigo As Integer
    Public Property ClassificacaoConcurso As String
    Public Property Nome As String
    Public Property PIS As String
    Public Property DataAdmissao As Date?
    Public Property IdConcurso As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
    Public Property Demissao As String
    Public Property Secao As Integer
    Public Property NumeroProcesso As String
    Public Property DataDemissao As Date?
End Class
