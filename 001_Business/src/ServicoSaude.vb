''' <summary>
''' Record keyed by integer ID with NOME, CNPJ, CNES, FORMACONTRATO and EMAIL, all strings.
''' </summary>
Public Class ServicoSaude
    Public Property ID As Integer
    Public Property NOME As String
    Public Property CNPJ As String
    Public Property CNES As String
    Public Property FORMACONTRATO As String
    Public Property EMAIL As String
End Class
