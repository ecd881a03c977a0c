''' <summary>
''' Holds two nullable integers; either may stay Nothing when unset.
''' </summary>
Public Class Bloqueio

    Public Property Funcionario As Integer?
    Public Property Item As Integer?

End Class
