' Pairs a CodigoINEP string with a description; both default to Nothing.
Imports System

Public Class LocalExercicio

    Public Property CodigoINEP As String

    Public Property Descricao As String

End Class
