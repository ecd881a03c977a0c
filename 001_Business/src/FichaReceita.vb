''' <summary>
''' Holds eight auto-implemented string properties as a plain data record with no logic or
''' validation; each stays Nothing until a caller sets it.
''' </summary>
Public Class FichaReceita
    Public Property Codigo As String
    Public Property Digito As String
    Public Property Rubrica As String
    Public Property UnidadeOrcamentaria As String
    Public Property Recurso As String
    Public Property Aplicacao As String
    Public Property Convenio As String
    Public Property Plano As String


End Class
