''' <summary>
''' Only PROGRESSAO and NaoCalculo are Boolean?, so Nothing can mean unset; every other field,
''' including FERIAS, DECIMOTERCEIRO, Situacao and the CodMot codes, is a plain String.
''' </summary>
Public Class TipoAfastamento

    Public Property Codigo As String
    Public Property Motivo As String
    Public Property Tipo As String
    Public Property Rais As String
    Public Property CodMotRais As String
    Public Property CodMotSefip As String
    Public Property CodMotESocial As String
    Public Property FERIAS As String
    Public Property LICENCIAPREMIO As String
    Public Property DECIMOTERCEIRO As String
    Public Property TEMPOSERVICO As String
    Public Property PROGRESSAO As Boolean?
    Public Property Situacao As String
    Public Property NaoCalculo As Boolean?
End Class
