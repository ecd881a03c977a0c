''' <summary>
''' Shared Selecao key of Empresa, Firma, Ano, Mes, Movimento and Formulario plus an integer Codigo.
''' </summary>
Public Class SelecaoFuncao
    Public Property Empresa As Integer
    Public Property Firma As Integer
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Movimento As Integer
    Public Property Formulario As String
    Public Property Codigo As Integer
End Class
