''' <summary>
''' One formula entry where only Item is numeric, and the other four fields stay as strings.
''' </summary>
Public Class ItemFormula
    Public Property Item As Int32
    Public Property Operador As String
    Public Property Quantidade As String
    Public Property Variavel As String
    Public Property Porcentagem As String
End Class
