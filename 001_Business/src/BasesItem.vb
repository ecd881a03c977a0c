''' <summary>
''' Plain property bags with no logic of their own: BasesItem, BasesItemIR and BaseValorFixos only
''' hold values that other code sets and reads. BasesItem and BasesItemIR share several Decimal
''' fields (BaseIR, Aliquota, Deducao, ValorIR, DescontoSimp, DeducaoLei15270), so figures can be
''' copied between them by name.
''' </summary>
Public Class BasesItem
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Nome As String
    Public Property BaseItem As String
    Public Property Item As String
    Public Property ItemDescricao As String
    Public Property Descricao As String
    Public Property BaseHoras As String
    Public Property Horas As String
    Public Property BaseValor As String
    Public Property Valor As String
    Public Property BaseIR As Decimal
    Public Property ValorPrevidencia As Decimal
    Public Property Desconto65Anos As Decimal
    Public Property DeducaoDependente As Decimal
    Public Property Aliquota As Decimal
    Public Property Deducao As Decimal
    Public Property ValorIR As Decimal
    ''' <summary>
    ''' Kept as String, unlike the Integer QtdDependente in BasesItemIR, so copying between them
    ''' needs a conversion that fails on non-numeric text.
    ''' </summary>
    Public Property QtdDependente As String
    Public Property DescontoSimp As Decimal
    Public Property DeducaoLei15270 As Decimal
End Class
Public Class BasesItemIR

    Public Property Codigo As Integer
    Public Property IdMovimento As Integer
    Public Property CodVendes As Integer
    Public Property BaseIR As Decimal
    Public Property Aliquota As Decimal
    Public Property Deducao As Decimal
    Public Property Desconto65 As Decimal
    Public Property ValorPrevidencia As Decimal
    Public Property QtdDependente As Integer
    Public Property DedDep As Decimal
    Public Property ValorIR As Decimal
    Public Property Maquina As String
    Public Property Usuario As String
    Public Property DataHora As Date
    Public Property DescontoSimp As Decimal
    Public Property DeducaoLei15270 As Decimal

End Class

Public Class BaseValorFixos

    Public Property CODVENDES As Integer
    ''' <summary>
    ''' Stored as String, so any arithmetic on it must parse it first.
    ''' </summary>
    Public Property VALOR As String
    Public Property SalMin As Boolean
    Public Property ReferenciaSal As String
    Public Property FxSalRef As String

End Class
