''' <summary>
''' Every property, including ones named for values, percentages, years and months, is a String, so
''' callers must parse them before any arithmetic; with no logic, validation or initializers, unset
''' properties stay Nothing.
''' </summary>
Public Class FaixaSalarial
    Public Property Codigo As String
    Public Property CodigoAnterior As String
    Public Property Valor As String
    Public Property Anos As String
    Public Property Porcentagem As String
    Public Property Observacao As String
    Public Property Ano1 As String
    Public Property Ano2 As String
    Public Property Meses As String
    Public Property ReferenciaLei As String
    Public Property Nivel As String
    Public Property Classe As String
    Public Property Padrao As String
    Public Property FaixaAtiva As String
    Public Property DescricaoFaixaAtiva As String
    Public Property Referencia As String
    Public Property SalarioMinimo As String
    ' Commission-role brackets (calculation): the role and the bracket letter; no query fills them.
    Public Property Funcao As String
    Public Property Faixa As String
End Class
