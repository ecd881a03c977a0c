''' <summary>Item.TetoConstitucional: the item's "Teto Constitucional" choice on ItemForm (index + 1).</summary>
Public Enum ETetoConstitucional
    Sim = 1
    Nao = 2
End Enum

''' <summary>The classification of an absence type (TipoAfastamentoForm: "5 - Licença maternidade...").</summary>
Public Enum TpAfastamento
    MATERNIDADE = 5
End Enum

''' <summary>
''' Entities ([Shared].Empresa) with rules of their own. ZenreLio is the entity with the functional
''' evolution by horizontal progression (the one the launcher opens ProgressaoHorizontalForm for).
''' </summary>
Public Enum Empresas
    ZenreLio = 20
End Enum
