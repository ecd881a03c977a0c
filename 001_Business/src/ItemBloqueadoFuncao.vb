' A data holder with an Image slot, integer Ano, Mes, CodFuncao and Item, and two separate
' description strings.
Imports System.Drawing
Public Class ItemBloqueadoFuncao
    Public Property ImageDelete As Image
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property CodFuncao As Integer
    Public Property Item As Integer
    Public Property DescricaoItem As String
    Public Property ItemDescricao As String
End Class
