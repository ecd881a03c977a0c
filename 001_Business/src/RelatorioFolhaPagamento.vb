''' <summary>
''' Extends ManutencaoPelvivo with TipSal text and an optional DTDEMISSAO date.
''' </summary>
Public Class RelatorioFolhaPagamento
    Inherits ManutencaoPelvivo
    Public Property TipSal As String
    Public Property DTDEMISSAO As Date?
End Class
