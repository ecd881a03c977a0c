''' <summary>
''' The states the screens' toolbars and records move through. Botoes is the toolbar state handed to
''' Utils.Trava (Inicio: browsing, Editar: editing a record); OperacaoNet is what the open record is
''' (Nenhum, a new one or one being changed). The Base/Historico/SubElemento variants are the same
''' states for a screen's second toolbar. Status is the check result of a line sent to the RPPS and
''' 4Prev exports (its value is stored in the line's Status column).
''' </summary>
Public Class EnumHelper

    Public Enum Botoes
        Inicio
        Editar
    End Enum

    Public Enum BotoesBase
        Inicio
        Editar
    End Enum

    Public Enum BotoesHistorico
        Inicio
        Editar
    End Enum

    Public Enum OperacaoNet
        Nenhum
        Novo
        Alteracao
    End Enum

    Public Enum OperacaoBaseNet
        Nenhum
        Novo
        Alteracao
    End Enum

    Public Enum OperacaoHistoricoNet
        Nenhum
        Novo
        Alteracao
    End Enum

    Public Enum OperacaoSubElementoNet
        Nenhum
        Novo
        Alteracao
    End Enum

    Public Enum Status
        Invalido = 0
        Pendente = 2
    End Enum

End Class
