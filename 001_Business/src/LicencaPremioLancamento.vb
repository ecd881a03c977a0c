''' <summary>
''' Holds one entry of non-nullable dates and integers, so unassigned dates default to Date.MinValue
''' rather than being absent.
''' </summary>
Public Class LicencaPremioLancamento

    Public Property Funcionario As Integer
    Public Property AquisitivoInicial As Date
    Public Property AquisitivoFinal As Date
    Public Property GozoInicial As Date
    Public Property GozoFinal As Date
    Public Property DataPagamento As Date
    Public Property Pecunia As Integer

End Class
