''' <summary>
''' Pairs an integer CNAE code with its description, holding data only.
''' </summary>
Public Class CNAE

    Public Property CodigoCNAE As Integer
    Public Property DescricaoCNAE As String

End Class
