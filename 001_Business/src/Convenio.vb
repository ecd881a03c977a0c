''' <summary>
''' Data holder whose properties are all Strings, including bank, agency and account codes and the
''' CNPJ, so no length, numeric range or format is checked and any leading zeros stay as given.
''' </summary>
Public Class Convenio
    Public Property Id As String
    Public Property Banco As String
    Public Property NomeBanco As String
    Public Property AGENCIA As String
    Public Property NomeAgencia As String
    Public Property OPERACAO As String
    Public Property CONTA As String
    Public Property ContaDV As String
    Public Property IdContasEntidade As String
    Public Property CodigoConvenio As String
    Public Property NomeConvenio As String
    Public Property CNPJConvenio As String
    Public Property RazaoSocialConvenio As String
    Public Property Leiaute As String
    Public Property GeraCreditosBancarios As String
    Public Property COD_BANCO As String

End Class
