' Formats the money columns of six actuarial grids on Atuarial2021Form, and wires up the export
' and help buttons. The DevExpress grid raises each CustomColumnDisplayText handler for every cell
' it shows. When the cell's FieldName is one of that handler's money fields, the value is
' converted to Decimal and formatted with the current culture's currency pattern. Only the text
' after "R$" is shown, so amounts appear without the symbol while the bound value stays numeric.
' Columns that are not listed keep the grid's default text, and the handlers share no state.
Imports Business
Imports Business.Helpers
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Business.Common
Imports EO.WebBrowser
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors

Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

#Region "Atuarial2021"

    ''' <summary>
    ''' Runs for each displayed cell of the active-members grid. Only DisplayText changes, so
    ''' sorting, filtering and the bound data still use the raw value. The four If blocks are
    ''' independent, and any one cell matches at most one of these field names.
    ''' </summary>
    Private Sub ativosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles ativosGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        ' The FieldName comparison is exact and case-sensitive, so renaming a bound property
        ' leaves that column in the grid's default format with no error.
        If e.Column.FieldName = "RemuneracaoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            ' Convert.ToDecimal turns Nothing into 0, so an empty cell shows as "0,00". A value
            ' that cannot be converted to Decimal throws here instead.
            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            ' Under the pt-BR culture, 1234.5 formats as "R$ 1.234,50". Splitting on "R$" gives
            ' {"", " 1.234,50"}, and element 1 keeps the culture's thousands and decimal
            ' separators.
            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            ' Element 1 exists only when the formatted text contains "R$", so this relies on the
            ' thread culture producing that symbol.
            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "BaseCalculoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        ' TetoConstitucional gets this same formatting in the active, retirees, pensioners and
        ' deceased-pensioners grids, so any change to how it displays must be repeated in each of
        ' those handlers.
        If e.Column.FieldName = "TetoConstitucional" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ContribuicaoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' Applies the same per-cell conversion to the retirees grid, covering the retirement value,
    ''' contribution, monthly pro-rata value and ceiling columns.
    ''' </summary>
    Private Sub aposentadosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles aposentadosGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        If e.Column.FieldName = "ValorAposentadoria" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorContribuicao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorProRataMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "TetoConstitucional" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' In the pensioners grid, the pro-rata value, contribution, total pension, benefit and ceiling
    ''' columns are shown with the currency symbol removed.
    ''' </summary>
    Private Sub pensionistasGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles pensionistasGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        If e.Column.FieldName = "ValorProRata" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorContribuicao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorTotalPensao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorBeneficio" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "TetoConstitucional" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' All export work happens in ExportarExcel; this click handler adds no checks or state of its
    ''' own.
    ''' </summary>
    Private Sub exportarButton_Click(sender As Object, e As EventArgs) Handles exportarButton.Click

        ExportarExcel()

    End Sub

    ''' <summary>
    ''' The deceased active-members grid uses the active grid's fields except TetoConstitucional,
    ''' which keeps its default text here.
    ''' </summary>
    Private Sub ativoFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles ativoFalecidosGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        If e.Column.FieldName = "RemuneracaoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "BaseCalculoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        ' RemuneracaoMensal already matched in the first block, so this block assigns identical
        ' text again and the displayed value is unchanged.
        If e.Column.FieldName = "RemuneracaoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ContribuicaoMensal" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' The deceased-retirees grid reformats ValorMensalCompensacao alongside the retirement and
    ''' contribution values, but its ceiling column is not reformatted.
    ''' </summary>
    Private Sub aposentadoFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles aposentadoFalecidosGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        If e.Column.FieldName = "ValorAposentadoria" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorContribuicao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorMensalCompensacao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' In the deceased-pensioners grid, five money columns, including ValorCompensacao and the
    ''' ceiling, use the split-on-"R$" formatting.
    ''' </summary>
    Private Sub pensionistaFalecidosGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles pensionistaFalecidosGridView.CustomColumnDisplayText

        Dim View As ColumnView = TryCast(sender, ColumnView)

        If e.Column.FieldName = "ValorTotalPensao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorBeneficio" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorContribuicao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "ValorCompensacao" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

        If e.Column.FieldName = "TetoConstitucional" AndAlso e.ListSourceRowIndex <> Integer.MinValue Then

            Dim nt As Decimal = Convert.ToDecimal(e.Value)

            Dim strSplit() As String = Split(String.Format("{0:c}", nt), "R$")

            e.DisplayText = strSplit(1)

        End If

    End Sub

    ''' <summary>
    ''' Passes the help page address to Process.Start, which opens it with the system's default
    ''' handler for web addresses; nothing on the form changes.
    ''' </summary>
    Private Sub ajudaButton_Click(sender As Object, e As EventArgs) Handles ajudaButton.Click

        Dim campos As String = "https://www.gov.br/previdencia/pt-br/assuntos/previdencia-no-servico-publico/demonstrativos/atuaria-leiautes-demonstrativos"

        Process.Start(campos)

    End Sub

#End Region 'Atuarial2021

End Class
