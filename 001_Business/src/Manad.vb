''' <summary>
''' Carries company data (name, state, postcode, CNPJ, registration codes, IBGE city code), a
''' lotação code and description, and a period key of branch, table, year, month, movement and
''' calculation type, with a nullable payment date.
''' </summary>
Public Class Manad
    Public Property NOME As String
    Public Property UF As String
    Public Property CEP As String
    Public Property CNPJ As String
    Public Property Codempcei As String
    Public Property inscest As String
    Public Property CodigoIBGECidade As String
    Public Property CodigoLotacao As String
    Public Property DescricaoLotacao As String
    Public Property IDTipoCalculo As Integer
    Public Property CodFirma As Integer
    Public Property Tabela As String
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Pagamento As Date?
    Public Property Movto As Integer
End Class
