''' <summary>
''' A plain data holder with no logic. CodFun and Id are non-nullable Integers that default to zero,
''' while every other numeric or date property is Nullable and starts as Nothing until it is
''' assigned.
''' </summary>
Public Class HistoricoVagas
    Public Property CodFun As Integer
    Public Property TipoAlteracao As Nullable(Of Integer)
    Public Property DescricaoTipoAlteracao As String
    Public Property Vagas As Nullable(Of Integer)
    Public Property DATAHISTORICO As Nullable(Of Date)
    Public Property Ato As Nullable(Of Integer)
    Public Property TipoAto As Nullable(Of Integer)
    Public Property DescricaoTipoAto As String
    Public Property NumeroAto As String
    Public Property AnoAto As Nullable(Of Integer)
    Public Property Data As Nullable(Of Date)
    Public Property DtInclusao As Nullable(Of Date)
    Public Property DataAudesp As Nullable(Of Date)

    Public Property Id As Integer
End Class
