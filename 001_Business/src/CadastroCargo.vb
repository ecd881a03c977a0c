''' <summary>
''' Plain property bag for a function record. Funcao is nullable, while ID, codemp and codfirma
''' default to zero.
''' </summary>
Public Class CadastroCargo
    Public Property Data As Date?
    Public Property Funcao As Integer?
    Public Property Situacao As String
    Public Property Atribuicoes As String
    Public Property ID As Integer
    Public Property codemp As Integer
    Public Property codfirma As Integer
    Public Property DescricaoFuncao As String
End Class
