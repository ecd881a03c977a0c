''' <summary>
''' No member has value 0, so an unassigned value matches neither regime.
''' </summary>
Public Enum TipoPrevidencia

    Federal = 1
    Propria = 2

End Enum
