''' <summary>
''' Holds data only, with no logic: an Image plus auto-properties where only IDJornada is numeric,
''' so Entrada, Saida and both interval values stay unvalidated strings for callers to parse.
''' </summary>
Public Class JornadaHorario
    Public Property imagemDelete As Image
    Public Property ID As String
    Public Property IDJornada As Integer
    Public Property Descricao As String
    Public Property TipoJornada As String
    Public Property TIPOJORNADADESCRICAO As String
    Public Property Dia As String
    Public Property DiaDescricao As String
    Public Property IdHorario As String
    Public Property Entrada As String
    Public Property Saida As String
    Public Property InicioIntervalo As String
    Public Property FimIntervalo As String
End Class
