''' <summary>
''' Data holder mixing types: Codigo, Digito and CodVendes are Integers defaulting to zero, while
''' Competencia, HVendes, Valvendes and the name and description fields are Strings defaulting to
''' Nothing.
''' </summary>
Public Class BaseCalculoRescisorio

    Public Property Codigo As Integer
    Public Property Digito As Integer
    Public Property NomeBase As String
    Public Property TipoBase As String
    Public Property Competencia As String
    Public Property CodVendes As Integer
    Public Property Descricao As String
    Public Property DescricaoItem As String
    Public Property HVendes As String
    Public Property Valvendes As String

End Class
