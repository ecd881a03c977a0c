''' <summary>
''' Carries two sides of the same shape, Substituido and Substituto, each with a code, a name, an
''' Integer cargo and salary fields held as String, plus DtInicial and DtFinal; nothing checks their
''' order.
''' </summary>
Public Class Substituicao

    Public Property Codigo As String
    Public Property CodigoSubstituido As String
    Public Property NomeSubstituido As String
    Public Property CargoSubstituido As Integer
    Public Property FaixaSalarialSubstituido As String
    Public Property SalarioSubstituido As String
    Public Property CodigoSubstituto As String
    Public Property NomeSubstituto As String
    Public Property CargoSubstituto As Integer
    Public Property DtInicial As Date
    Public Property DtFinal As Date
    Public Property FaixaSalarialSubstituto As String
    Public Property SalarioSubstituto As String


End Class
