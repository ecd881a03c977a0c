''' <summary>
''' Plain data holder with no behavior: seven String fields default to Nothing, and the two Integer
''' HistoricoLotacao fields default to zero.
''' </summary>
Public Class Audesp
    Public Property Codigo As String
    Public Property TipoEntidade As String
    Public Property NomeEntidade As String
    Public Property CadastroEntidade As String
    Public Property GeraFirma As String
    Public Property GeraFirmaVerba As String
    Public Property CaminhoXSD As String
    Public Property HistoricoLotacaoAtivo As Integer
    Public Property HistoricoLotacaoAfastamento As Integer
End Class
