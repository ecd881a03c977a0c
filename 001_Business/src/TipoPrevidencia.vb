''' <summary>
''' No member has value 0, so an unassigned value matches neither regime.
''' </summary>
Public Enum TipoPrevidencia

    Federal = 1
    Propria = 2
    ' The names the screens use: INSS is the federal regime, RPPS/MUNICIPAL the body's own.
    INSS = 1
    RPPS = 2
    MUNICIPAL = 2

End Enum
