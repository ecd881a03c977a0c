''' <summary>
''' Holds one payment line as plain properties. RENDIMENTO, INSS, INSSP, IRRF, ISS and LIQUIDO are
''' nullable Decimals, so an unset amount is Nothing rather than zero, and nothing here computes
''' LIQUIDO from the others.
''' </summary>
Public Class CalculoAutonomo
    Public Property Codigo As Integer
    Public Property DIGITO As Integer
    Public Property NOME As String
    Public Property DATA As Date?
    Public Property CATEGORIA As String
    Public Property CodCateg As String
    Public Property OCORRENCIA As String
    Public Property RENDIMENTO As Decimal?
    Public Property INSS As Decimal?
    Public Property INSSP As Decimal?
    Public Property LIQUIDO As Decimal?
    Public Property DESCRICAO As String
    Public Property IRRF As Decimal?
    Public Property ISS As Decimal?
    Public Property CodSecretaria As String
    Public Property Secretaria As String
End Class
