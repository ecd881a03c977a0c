''' <summary>
''' Carries eleven settable properties: nine Int32 values such as FICHA_REC with DIG_REC, plus
''' ELEMENTO and RECEITA as strings. There are no methods, so the integers read zero until set.
''' </summary>
Public Class Contabilizacao
    Public Property CODVENDES As Int32
    Public Property FICHA_REC As Int32
    Public Property DIG_REC As Int32
    Public Property FICHA_DESP As Int32
    Public Property DIG_DESP As Int32
    Public Property ELEMENTO As String
    Public Property COD As Int32
    Public Property DV As Int32
    Public Property RECEITA As String
    Public Property FichaReceita As Int32
    Public Property DigitoReceita As Int32
End Class
