''' <summary>
''' Property-only record. The fields suffixed Segurado (CodigoSegurado, CPFSegurado,
''' DataNascimentoSegurado) sit beside the dependent's own Nome, CPF and DataNascimento, along with
''' a MES and ANO pair. CodigoDependente and both birth dates are nullable, and Deficiente, IRRF,
''' SalarioFamilia, Trabalha and Previdenciario are strings.
''' </summary>
Public Class DependentesRPPS
    Public Property Nome As String
    Public Property CPF As String
    Public Property DataNascimentoSegurado As Date?
    Public Property DataNascimento As Date?
    Public Property Sexo As String
    Public Property Deficiente As String
    Public Property IRRF As String
    Public Property SalarioFamilia As String
    Public Property Trabalha As String
    Public Property TipoDependente As Integer
    Public Property MES As Integer
    Public Property CodigoSegurado As Integer
    Public Property ANO As Integer
    Public Property CPFSegurado As String
    Public Property CodigoDependente As Integer?
    Public Property Dependente As String
    Public Property Previdenciario As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
