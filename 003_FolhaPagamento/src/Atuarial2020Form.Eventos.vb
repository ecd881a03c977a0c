' Reformats the money columns of six DevExpress grids (active, retired and pensioner records, each
' also in a deceased variant) so that they show the local currency figure without its currency
' symbol. Each grid's CustomColumnDisplayText handler checks the column's FieldName against its
' own list of money fields. For a match, it converts the cell value to Decimal, formats it with
' the "c" currency specifier, and shows only the text after "R$". A separate button handler hands
' exporting off to ExportarExcel. The handlers share no state, so each runs alone whenever its
' grid asks for a cell's display text.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.Utils

Imports Business

Partial Public Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats the four money columns of the active-records grid. Any other column, and any call
    ''' without a data-source row, keeps the grid's default display text.
    ''' </summary>
    Private Sub ativosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles ativosGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        ' A row index of Integer.MinValue marks a call that is not tied to a row of the data
        ' source, so only real data cells are rewritten.
        If (e.Column.FieldName = "RemuneracaoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            ' Convert.ToDecimal turns a Nothing value into 0, so an empty cell displays as a zero
            ' amount rather than blank.
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            ' The "c" format follows the current culture. Splitting on "R$" gives the text before
            ' the symbol at index 0 and the amount after it at index 1, so the culture's currency
            ' pattern must contain "R$". For example, 1234.5 under a culture with the pattern "R$
            ' n" formats as "R$ 1.234,50", and index 1 is " 1.234,50".
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            ' Only the piece after the symbol is shown, including any spacing the culture puts
            ' between the symbol and the number.
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "BaseCalculoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "TetoConstitucional") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ContribuicaoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

    End Sub

    ''' <summary>
    ''' Formats the money columns of the retired-records grid in the same way: the pension amount,
    ''' the contribution, the monthly pro-rata value and the constitutional ceiling.
    ''' </summary>
    Private Sub aposentadosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles aposentadosGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        If (e.Column.FieldName = "ValorAposentadoria") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorContribuicao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorProRataMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "TetoConstitucional") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If
    End Sub

    ''' <summary>
    ''' Formats the five money columns of the pensioner grid. ValorContribuicao and
    ''' TetoConstitucional are the only field names it shares with the retired-records handler.
    ''' </summary>
    Private Sub pensionistasGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles pensionistasGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        ' The checks are independent If blocks rather than ElseIf, so every test runs on every
        ' call. Because a column has one FieldName, at most one block matches.
        If (e.Column.FieldName = "ValorProRata") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorContribuicao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorTotalPensao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorBeneficio") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "TetoConstitucional") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

    End Sub

    ''' <summary>
    ''' Export is not done here. It is delegated to ExportarExcel in this partial class.
    ''' </summary>
    Private Sub exportarButton_Click(sender As Object, e As EventArgs) Handles exportarButton.Click
        ExportarExcel()
    End Sub

    ''' <summary>
    ''' Repeats the active-records formatting for the grid of deceased active members, using the
    ''' same four field names.
    ''' </summary>
    Private Sub ativoFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles ativoFalecidosGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        If (e.Column.FieldName = "RemuneracaoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "BaseCalculoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "TetoConstitucional") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ContribuicaoMensal") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

    End Sub

    ''' <summary>
    ''' Formats the deceased-retirees grid. Its list has a monthly compensation column and no
    ''' constitutional ceiling, so a TetoConstitucional column in this grid would keep its default
    ''' text.
    ''' </summary>
    Private Sub aposentadoFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles aposentadoFalecidosGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        If (e.Column.FieldName = "ValorAposentadoria") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorContribuicao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        ' ValorMensalCompensacao is handled only in this grid. Adding the same column to another
        ' grid needs a matching block in that grid's handler.
        If (e.Column.FieldName = "ValorMensalCompensacao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If
    End Sub

    ''' <summary>
    ''' Formats the deceased-pensioners grid. Its five money fields include ValorCompensacao, which
    ''' no other handler here formats.
    ''' </summary>
    Private Sub pensionistaFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles pensionistaFalecidosGridView.CustomColumnDisplayText
        Dim objView As DevExpress.XtraGrid.Views.Base.ColumnView = TryCast(sender, DevExpress.XtraGrid.Views.Base.ColumnView)

        If (e.Column.FieldName = "ValorTotalPensao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorBeneficio") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "ValorContribuicao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        ' Like every block above, this one replaces the display text only. The underlying value
        ' stays a number, so sorting and filtering on the grid are unaffected.
        If (e.Column.FieldName = "ValorCompensacao") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If

        If (e.Column.FieldName = "TetoConstitucional") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then
            Dim priceValue As Decimal = Convert.ToDecimal(e.Value)
            Dim moeda As String()
            moeda = Split(String.Format("{0:c}", priceValue), "R$")
            e.DisplayText = moeda(1)
        End If
    End Sub

End Class
