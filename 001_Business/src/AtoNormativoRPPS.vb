''' <summary>
''' Plain property bag with no behaviour: the year is held as text, not a number, the publication,
''' validity and revocation dates are nullable so each may be absent, and Status pairs a code with
''' StatusDescricao.
''' </summary>
Public Class AtoNormativoRPPS
    Public Property CNPJEntidade As String
    Public Property NumeroAtoNormativo As String
    Public Property AnoAtoNormativo As String
    Public Property TipoAtoNormativo As String
    Public Property DataPublicacaoAtoNormativo As Date?
    Public Property DataVigenciaAtoNormativo As Date?
    Public Property ResumoEmenta As String
    Public Property AtoNormativo As String
    Public Property DataRevogacao As Date?
    Public Property Ementa As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
