''' <summary>
''' A data holder pairing an Int32 CodVendes with a free-text Parametro.
''' </summary>
Public Class ItemBaseCalculo
    Public Property CodVendes As Int32
    Public Property Parametro As String
End Class
