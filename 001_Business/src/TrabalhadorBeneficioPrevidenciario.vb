''' <summary>
''' Plain data holder with auto-properties and no logic. Five of the integer fields and both dates
''' are Nullable, so an unset value stays Nothing instead of defaulting to zero or the minimum date.
''' ID, Codigo and the two Booleans always have a value. Coded fields sit beside separate
''' description strings, and setting one never updates the other.
''' </summary>
Public Class TrabalhadorBeneficioPrevidenciario
    Public Property ID As Integer
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property NomePensionista As String
    Public Property TipoBeneficio As String
    Public Property TipoBeneficioDescricao As String
    Public Property NumeroBeneficio As String
    Public Property NumeroDocumentoPessoal As String
    Public Property IDAFPAI99 As Nullable(Of Integer)
    Public Property CessacaoBeneficio As Nullable(Of Integer)
    Public Property CessacaoBeneficioDescricao As String
    Public Property TipoPensaoMorte As Nullable(Of Integer)
    Public Property QualificacaoPensionista As Nullable(Of Integer)
    Public Property TipoDocumentoPessoal As Nullable(Of Integer)
    Public Property DataObitoInstituidor As Nullable(Of Date)
    Public Property DataNascimento As Nullable(Of Date)
    Public Property MatriculaOrigem As String
    Public Property CnpjOrigem As String
    Public Property Paridade As Boolean
    Public Property ParidadeDescricao As String
    Public Property PensaoJudicial As Boolean
End Class
