''' <summary>
''' Pairs an integer FPAS code with its description and holds no logic.
''' </summary>
Public Class FPAS
    Public Property CodigoFPAS As Integer
    Public Property Descricao As String

End Class
