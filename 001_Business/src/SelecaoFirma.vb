''' <summary>
''' Carries the shared Selecao key only, with the period field named movto instead of Movimento.
''' </summary>
Public Class SelecaoFirma
    Public Property Empresa As Integer
    Public Property Firma As Integer
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property movto As Integer
    Public Property Formulario As String
End Class
