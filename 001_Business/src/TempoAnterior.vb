''' <summary>
''' Only Id and Codigo are non-nullable Integers, so they default to 0; every other value type is
''' nullable, so Nothing marks an unset day count, date, Matricula, Previdencia or flag, while
''' Quinquenio, SextaParte and Previdencia each have a matching description string.
''' </summary>
Public Class TempoAnterior
    Property Id As Integer
    Property Codigo As Integer
    Property Ano As Integer?
    Property Mes As Integer?
    Property Dia As Integer?
    Property QuinquenioDescricao As String
    Property Quinquenio As Boolean?
    Property SextaParteDescricao As String
    Property SextaParte As Boolean?
    Property Inicio As Date?
    Property Fim As Date?
    Property Matricula As Integer?
    Property FaixaSalarial As Boolean?
    Property CNPJ As String
    Property Observacao As String
    Property Previdencia As Integer?
    Property PrevidenciaDescricao As String
    Property TempoContribuicaoAntRGPS As String
    Property TempoContribuicaoAntRPPSMunicipal As String
End Class
