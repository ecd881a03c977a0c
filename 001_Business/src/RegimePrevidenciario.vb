''' <summary>
''' Groups a code, name, year, month, TIPOPREV, description and CPF as plain auto-properties whose
''' values are never checked.
''' </summary>
Public Class RegimePrevidenciario
    Public Property Codigo() As Integer
    Public Property Nome() As String
    Public Property Ano() As Integer
    Public Property Mes() As Integer
    Public Property TIPOPREV() As Integer
    Public Property DescricaoPrevidencia() As String
    Public Property CPF() As String
End Class
