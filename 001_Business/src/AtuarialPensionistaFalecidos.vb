''' <summary>
''' Extends AtuarialPensionista with a situation, its date and Demrais.
''' </summary>
Public Class AtuarialPensionistaFalecidos
    Inherits AtuarialPensionista
    Public Property Demrais As String
    Public Property Situacao As String
    Public Property DataSituacao As Date?
End Class
