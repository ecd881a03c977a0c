''' <summary>
''' Property-only record carrying CHAPA, CODIGO, DIGITO and Item as plain Integers. Flags such as
''' IMPOSTORENDA, ESTUDANTE, DEFICIENTE and PLANOSAUDE are strings, not Booleans, and DATANASCIMENTO
''' and DataValidade are nullable, staying Nothing when unset.
''' </summary>
Public Class DetalheDepend
    Public Property CHAPA As Integer
    Public Property CODIGO As Integer
    Public Property Nome As String
    Public Property DATANASCIMENTO As Date?
    Public Property SEXO As String
    Public Property PARENTESCO As String
    Public Property DIGITO As Integer
    Public Property TipoDependente As Integer
    Public Property IMPOSTORENDA As String
    Public Property SALARIOFAMILIA As String
    Public Property TRABALHA As String
    Public Property USACPF As String
    Public Property ESTUDANTE As String
    Public Property DEFICIENTE As String
    Public Property PLANOSAUDE As String
    Public Property CPF As String
    Public Property DataValidade As Date?
    Public Property Item As Integer
End Class
