''' <summary>
''' Adds no members, so it is ComposicaoContribuicoesPrev under its own type name.
''' </summary>
Public Class ComposicaoContribuicoesRPPS
    Inherits ComposicaoContribuicoesPrev
End Class
