''' <summary>
''' A plain record with four integer fields, nullable decimal Horas and Valor, and two text fields;
''' nothing here computes or validates them.
''' </summary>
Public Class TbMedia13Rescisao
    Public Property Codigo() As Integer
    Public Property Digito() As Integer
    Public Property CODVENDES() As Integer
    Public Property Horas() As Decimal?
    Public Property Valor() As Decimal?
    Public Property CodTab() As Integer
    Public Property Parametro() As String
    Public Property Previdencia() As String
End Class
