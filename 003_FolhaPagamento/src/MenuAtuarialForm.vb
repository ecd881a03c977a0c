''' <summary>
''' Shows a tile menu where each tile opens one actuarial form modally and disposes it once closed,
''' while VerificaAbertura reports whether a form of this type is already open.
''' </summary>
Public Class MenuAtuarialForm

    ''' <summary>
    ''' Checks every open form of the application, so it returns True even when the only match is
    ''' the instance it is called on.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of MenuAtuarialForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub TileIAtuarial2019_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileIAtuarial2019.ItemClick
        Dim IODialog As New AtuarialForm
        Dim result As DialogResult = IODialog.ShowDialog()
        ' A form closed after ShowDialog is hidden rather than disposed, so it is released here.
        IODialog.Dispose()
    End Sub

    Private Sub TileIAtuarial2020_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileIAtuarial2020.ItemClick
        Dim IODialog As New Atuarial2020Form
        Dim result As DialogResult = IODialog.ShowDialog()
        IODialog.Dispose()
    End Sub

    Private Sub TileIAtuarial2021_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileIAtuarial2021.ItemClick
        Dim IODialog As New Atuarial2021Form
        Dim result As DialogResult = IODialog.ShowDialog()
        IODialog.Dispose()
    End Sub
End Class
