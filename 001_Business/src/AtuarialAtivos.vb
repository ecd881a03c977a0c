''' <summary>
''' Extends AtuarialAtivosFalecidosExonerados with three numbered pairs of earlier-service time and
''' CNPJ, all held as text, plus spouse name, a probable retirement date also kept as text, CHAPA,
''' NOME and Previdencia2.
''' </summary>
Public Class AtuarialAtivos
    Inherits AtuarialAtivosFalecidosExonerados
    Public Property TempoContribuicaoAntRPPS1 As String
    Public Property CNPJEnteFederativoRPPS1 As String
    Public Property TempoContribuicaoAntRPPS2 As String
    Public Property CNPJEnteFederativoRPPS2 As String
    Public Property TempoContribuicaoAntRPPS3 As String
    Public Property CNPJEnteFederativoRPPS3 As String
    Public Property NomeConjuge As String
    Public Property DataProvavelAposentadoria As String
    Public Property CHAPA As Integer
    Public Property NOME As String
    Public Property Previdencia2 As String
End Class
