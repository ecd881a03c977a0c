''' <summary>
''' eSocial dependant type (Tabela 7) as AFPAI08.TipoDependente stores it; only the spouse is named in code.
''' </summary>
Public Enum TipoDependente
    Conjuge = 1
End Enum
