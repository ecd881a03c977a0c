''' <summary>
''' Carries Decimal parameters with no behavior: six parallel groups numbered 1 to 4 (FXP, Aliq,
''' DeduFami, DeduInd, Idade, Deduidade) plus single PlanoIndividual and PlanoFamiliar values. No
''' code here links index n across the groups or checks that values grow with the index, and each
''' value stays zero until set.
''' </summary>
Public Class PlanoSaude

    Public Property FXP1 As Decimal
    Public Property FXP2 As Decimal
    Public Property FXP3 As Decimal
    Public Property FXP4 As Decimal
    Public Property Aliq1 As Decimal
    Public Property Aliq2 As Decimal
    Public Property Aliq3 As Decimal
    Public Property Aliq4 As Decimal
    Public Property DeduFami1 As Decimal
    Public Property DeduFami2 As Decimal
    Public Property DeduFami3 As Decimal
    Public Property DeduFami4 As Decimal
    Public Property PlanoIndividual As Decimal
    Public Property PlanoFamiliar As Decimal
    Public Property DeduInd1 As Decimal
    Public Property DeduInd2 As Decimal
    Public Property DeduInd3 As Decimal
    Public Property DeduInd4 As Decimal
    Public Property Idade1 As Decimal
    Public Property Idade2 As Decimal
    Public Property Idade3 As Decimal
    Public Property Idade4 As Decimal
    Public Property Deduidade1 As Decimal
    Public Property Deduidade2 As Decimal
    Public Property Deduidade3 As Decimal
    Public Property Deduidade4 As Decimal

End Class
