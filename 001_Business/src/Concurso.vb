''' <summary>
''' Plain data holder: every member is an auto-implemented read-write property with no validation or
''' behaviour, so any rules on these values sit with the code that fills or reads an instance.
''' </summary>
Public Class Concurso
    Public Property ID As Integer
    Public Property Ano As String
    Public Property Numero As String
    Public Property Descricao As String
    Public Property Tipo As String
    ''' <summary>
    ''' Nullable dates may hold Nothing for an absent value, whereas Data, Homologado and Validade
    ''' fall back to Date.MinValue when never set.
    ''' </summary>
    Public Property ProrrogadoData As Date?
    Public Property IDAtosNormativo As String
    Public Property IDAtosNormativoProrrogado As String
    Public Property Data As Date
    Public Property Homologado As Date
    Public Property Validade As Date
    Public Property QTDE_PROVAS As String
    Public Property Observacao As String
    Public Property Presidente As String
    Public Property Lei As String
    Public Property LeiProrrogado As String
    ''' <summary>
    ''' Integer? properties likewise may be Nothing rather than zero.
    ''' </summary>
    Public Property CodigoResponsavelHomologacao As Integer?
    Public Property VagasEspeciaisAfro As Integer?
    Public Property VagasEspeciaisDef As Integer?
    Public Property CodigoFatorArredondamento As Integer?
    Public Property DataPublicacaoEdital As Date?
    Public Property MeioPublicacaoEdital As String
    Public Property PermiteAtribPontoTitulo As Integer?
    Public Property DataPublicacaoListaClassificacao As Date?

    Public Property DataAtoHomologacaoConcurso As Date?
    Public Property DataValidadeInicial As Date?
    Public Property DataPublicacaoHomologacao As Date?

End Class
