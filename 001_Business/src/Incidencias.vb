''' <summary>
''' A data holder with an Integer Id and five String properties, with no validation attached.
''' </summary>
Public Class Incidencias
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descricao As String
    Public Property FundamentoLegal As String
    Public Property Observacao As String
    Public Property TpCalc As String
End Class
