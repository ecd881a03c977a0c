''' <summary>
''' Holds data only, with no validation. Nullable Date and Integer members let a missing date or act
''' value stay Nothing rather than zero. Horas and Valor are strings, unlike the Decimals in
''' Lancamento13, so callers must convert them.
''' </summary>
Public Class LancamentosVariaveis
    Public Property Codigo As Int32
    Public Property Digito As Int32
    Public Property Nome As String
    Public Property Item As Integer
    Public Property AntigoCODIVENDES As Integer
    Public Property DescricaoItem As String
    Public Property DesRes As String
    Public Property Horas As String
    Public Property Valor As String
    Public Property CodTab As Int32
    Public Property CompetenciaIni As Date?
    Public Property CompetenciaFim As Date?
    Public Property CompInicial As Date?
    Public Property CompFinal As Date?
    Public Property TipoAto As Integer?
    Public Property NroAto As String
    Public Property AnoAto As Integer?
    Public Property DataAto As Date?
    Public Property Observacao As String
    Public Property ReferenciaItem As String
End Class
