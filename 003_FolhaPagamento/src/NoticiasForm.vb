' Reports whether a NoticiasForm is currently open, by checking the application's open forms.
Imports System.Windows.Forms


Public Class NoticiasForm

    Function VerificaAbertura()
        ' Any instance counts, including the one calling this method.
        If (Application.OpenForms.OfType(Of NoticiasForm).Any) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
