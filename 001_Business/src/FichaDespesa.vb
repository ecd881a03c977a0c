''' <summary>
''' Twelve string properties; being text, any leading zeros in codes are kept, and nothing checks
''' that a value is filled or well formed.
''' </summary>
Public Class FichaDespesa
    Public Property Codigo As String
    Public Property Digito As String
    Public Property CategoriaEconomica As String
    Public Property UnidadeOrcamentaria As String
    Public Property Programa As String
    Public Property ElementoDispesa As String
    Public Property Item As String
    Public Property UnidadeGestora As String
    Public Property Plano As String
    Public Property Recurso As String
    Public Property Aplicacao As String
    Public Property Convenio As String
End Class
