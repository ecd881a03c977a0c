''' <summary>
''' Holds a flat set of configuration values as plain auto-properties with no logic, so each value
''' is whatever the caller assigns. Most fields are strings and no format is enforced on them here.
''' ValorSubteto is the only Decimal and starts at zero. The six Boolean flags start as False, so an
''' unset flag behaves as switched off.
''' </summary>
Public Class InformacaoEmpregador

    Property CodigoMunicipio As String
    Property ClassificacaoTributaria As String
    Property NaturezaJuridica As String
    Property Contato As String
    Property Cooperativa As String
    Property Construtora As String
    Property Desoneracao As String
    Property MultTabRubr As String
    Property Situacao As String
    Property IndEntEd As String
    Property IndEtt As String
    Property NrRegEtt As String
    Property IdeEFR As String
    Property CNPJEFR As String
    Property NomeEnte As String
    Property UF As String
    Property RPPS As String
    Property Subteto As String
    Property ValorSubteto As Decimal
    Property SIAFI As String
    Property Ambiente As String
    Property CaminhoXML As String
    Property VersaoeSocial As String
    Property CnpjEmpregador As String
    Property RazaoSocial As String
    Property ParcelaUnica13 As Boolean
    Property geraApenas13Salario As Boolean
    Property gera13Ano As Boolean
    Property NaoGeraAdiantamento13Salario As Boolean
    Property gera13AnoAdiantamento As Boolean
    Property NaoGeraFeriasESocial As Boolean
End Class
