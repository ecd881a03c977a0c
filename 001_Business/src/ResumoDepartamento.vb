''' <summary>
''' Extends Liquidos with five integer grouping keys, each defaulting to zero when unset.
''' </summary>
Public Class ResumoDepartamento
    Inherits Liquidos
    Public Property CODFIRMA As Integer
    Public Property LocalTrabalho As Integer
    Public Property RHControle As Integer
    Public Property RHResponsavel As Integer
    Public Property Especialidade As Integer
End Class
