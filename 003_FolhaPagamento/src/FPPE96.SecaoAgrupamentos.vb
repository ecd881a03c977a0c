' Checks and links the grouping inputs of a report form. Each vínculo box is checked against
' VinculoBusiness when it loses focus. The start and end section boxes show a description on every
' edit, accept digits only, and open a search dialog on Enter when empty. The grouping checkboxes
' work as an exclusive choice: checking one disables and unchecks the others, and unchecking it
' enables them again. The Anual box also reloads the calculation-type list, using
' AlimentaTodosTipocalculo when checked and AlimentaTipocalculo when cleared.
Imports Business
Imports System.IO, System.Text
Imports DevExpress.XtraEditors.Controls

Partial Public Class FPPE96
    Inherits System.Windows.Forms.Form

    Private Sub Vinculo3TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo3TextBox.LostFocus
        ' An empty box is accepted without a lookup. Otherwise Val turns the text into a number
        ' from its leading digits, so "12a" becomes 12 and text with no leading digits becomes 0.
        ' A count of zero from ContarVinculo is reported as invalid, and focus is sent back to the
        ' box so the user cannot leave it with that code.
        If Vinculo3TextBox.Text <> "" Then
            Dim valor = New VinculoBusiness().ContarVinculo(Val(Vinculo3TextBox.Text))
            If valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo3TextBox.Focus()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Vinculo4TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo4TextBox.LostFocus
        ' Same check as for Vinculo3TextBox: empty text is skipped, and a zero count shows the
        ' message and keeps focus here.
        If Vinculo4TextBox.Text <> "" Then
            Dim valor = New VinculoBusiness().ContarVinculo(Val(Vinculo4TextBox.Text))
            If valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo4TextBox.Focus()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Vinculo5TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo5TextBox.LostFocus
        ' Same check as for Vinculo3TextBox, applied to the fifth vínculo box.
        If Vinculo5TextBox.Text <> "" Then
            Dim valor = New VinculoBusiness().ContarVinculo(Val(Vinculo5TextBox.Text))
            If valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo5TextBox.Focus()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Vinculo6TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo6TextBox.LostFocus
        ' Same check as for Vinculo3TextBox, applied to the sixth vínculo box.
        If Vinculo6TextBox.Text <> "" Then
            Dim valor = New VinculoBusiness().ContarVinculo(Val(Vinculo6TextBox.Text))
            If valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo6TextBox.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoInicialTextBox.TextChanged
        ' Runs on every change, including each typed digit and the code written back by the search
        ' dialog, so each change makes one SecaoBusiness lookup.
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub
    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoInicialTextBox.KeyDown

        ' The search dialog opens only when Enter is pressed on an empty box; with a code already
        ' typed, Enter just moves on.
        If secaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim f As New PesquisaSecaoForm
                ' The DialogResult is not checked, so f.codigo is copied into the box however the
                ' dialog closed. That assignment fires TextChanged, which fills the description,
                ' before the dialog is disposed.
                Dim result As DialogResult = f.ShowDialog() : secaoInicialTextBox.Text = f.codigo : f.Dispose()
            End If
        End If

        ' Runs after any dialog above, so one Enter on an empty box both picks a section and moves
        ' focus to the end section box.
        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If
    End Sub
    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        ' Utils.SoNumeros returning 0 is treated as a rejected key; setting Handled stops the
        ' character from reaching the box.
        Dim iTecla As Short = Asc(e.KeyChar)
        iTecla = Utils.SoNumeros(iTecla, "")
        If iTecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)
    End Sub
    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoFinalTextBox.KeyDown

        ' Same search-on-empty rule as the start section box.
        If secaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim f As New PesquisaSecaoForm
                Dim result As DialogResult = f.ShowDialog() : secaoFinalTextBox.Text = f.codigo : f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Focus first goes to the tool strip that holds the print button, and then
            ' imprimirButton is selected, so the next Enter lands on printing.
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub
    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        ' Same key filter as the start section box: a zero from SoNumeros drops the key.
        Dim iTecla As Short = Asc(e.KeyChar)
        iTecla = Utils.SoNumeros(iTecla, "")
        If iTecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub AnualCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AnualCheckBox.CheckedChanged
        ' Checking Anual disables and clears Categoria, Ocorrencia, categoriaESocial and
        ' contribuicaoPrev. Secao, segregacao and Vinculo stay usable alongside it.
        If AnualCheckBox.CheckState = CheckState.Checked Then
            CategoriaCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            categoriaESocialCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            CategoriaCheckBox.CheckState = CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = CheckState.Unchecked
            ' The data source is detached and the items are cleared before each reload, so the
            ' list starts empty whichever Alimenta method fills it.
            tipoCalculoCheckedListBoxControl.DataSource = Nothing
            tipoCalculoCheckedListBoxControl.Items.Clear()
            AlimentaTodosTipocalculo()
        Else
            tipoCalculoCheckedListBoxControl.DataSource = Nothing
            tipoCalculoCheckedListBoxControl.Items.Clear()
            AlimentaTipocalculo()
            ' The other boxes are re-enabled only while SecaoCheckBox is unchecked; with Secao
            ' checked, their enabled state is left as it is. segregacaoCheckBox is enabled here
            ' even though the checked branch never disables it.
            If SecaoCheckBox.CheckState = CheckState.Unchecked Then
                CategoriaCheckBox.Enabled = True
                OcorrenciaCheckBox.Enabled = True
                segregacaoCheckBox.Enabled = True
                categoriaESocialCheckBox.Enabled = True
                contribuicaoPrevCheckBox.Enabled = True
            End If
        End If
    End Sub
    Private Sub CategoriaCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CategoriaCheckBox.CheckedChanged
        ' Categoria excludes all seven other grouping boxes. Each programmatic uncheck raises that
        ' box's own CheckedChanged only if it was checked. For example, if Anual was checked, its
        ' Else branch runs, reloads the calculation-type list and re-enables boxes that were
        ' disabled just above.
        If CategoriaCheckBox.CheckState = CheckState.Checked Then
            SecaoCheckBox.Enabled = False
            AnualCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            segregacaoCheckBox.Enabled = False
            VinculoCheckBox.Enabled = False
            categoriaESocialCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            SecaoCheckBox.CheckState = CheckState.Unchecked
            AnualCheckBox.CheckState = CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = CheckState.Unchecked
            segregacaoCheckBox.CheckState = CheckState.Unchecked
            VinculoCheckBox.CheckState = CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = CheckState.Unchecked
        Else
            SecaoCheckBox.Enabled = True
            AnualCheckBox.Enabled = True
            OcorrenciaCheckBox.Enabled = True
            segregacaoCheckBox.Enabled = True
            VinculoCheckBox.Enabled = True
            categoriaESocialCheckBox.Enabled = True
            contribuicaoPrevCheckBox.Enabled = True
        End If
    End Sub
    Private Sub OcorrenciaCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OcorrenciaCheckBox.CheckedChanged
        ' Ocorrencia follows the same exclusive pattern as Categoria and clears the same seven
        ' other boxes.
        If OcorrenciaCheckBox.CheckState = CheckState.Checked Then
            SecaoCheckBox.Enabled = False
            AnualCheckBox.Enabled = False
            CategoriaCheckBox.Enabled = False
            segregacaoCheckBox.Enabled = False
            VinculoCheckBox.Enabled = False
            categoriaESocialCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            SecaoCheckBox.CheckState = CheckState.Unchecked
            AnualCheckBox.CheckState = CheckState.Unchecked
            CategoriaCheckBox.CheckState = CheckState.Unchecked
            segregacaoCheckBox.CheckState = CheckState.Unchecked
            VinculoCheckBox.CheckState = CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = CheckState.Unchecked
        Else
            SecaoCheckBox.Enabled = True
            AnualCheckBox.Enabled = True
            CategoriaCheckBox.Enabled = True
            segregacaoCheckBox.Enabled = True
            VinculoCheckBox.Enabled = True
            categoriaESocialCheckBox.Enabled = True
            contribuicaoPrevCheckBox.Enabled = True
        End If
    End Sub
    Private Sub segregacaoCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles segregacaoCheckBox.CheckedChanged
        ' Unlike the other exclusive boxes, segregacao neither disables nor unchecks
        ' AnualCheckBox, so Anual and segregacao can be combined.
        If segregacaoCheckBox.CheckState = CheckState.Checked Then
            SecaoCheckBox.Enabled = False
            CategoriaCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            VinculoCheckBox.Enabled = False
            categoriaESocialCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            SecaoCheckBox.CheckState = CheckState.Unchecked
            CategoriaCheckBox.CheckState = CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = CheckState.Unchecked
            VinculoCheckBox.CheckState = CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = CheckState.Unchecked
        Else
            SecaoCheckBox.Enabled = True
            CategoriaCheckBox.Enabled = True
            OcorrenciaCheckBox.Enabled = True
            VinculoCheckBox.Enabled = True
            categoriaESocialCheckBox.Enabled = True
            contribuicaoPrevCheckBox.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fires both when the radio button is selected and when it is deselected, passing False to
    ''' ContribuicaoPrev either way.
    ''' </summary>
    Private Sub TodosRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TodosRadioButton.CheckedChanged
        ContribuicaoPrev(False)
    End Sub

    Private Sub categoriaESocialCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles categoriaESocialCheckBox.CheckedChanged
        ' Checking categoriaESocial disables and unchecks the seven other grouping boxes,
        ' following the same pattern as Categoria.
        If categoriaESocialCheckBox.CheckState = CheckState.Checked Then
            SecaoCheckBox.Enabled = False
            AnualCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            segregacaoCheckBox.Enabled = False
            VinculoCheckBox.Enabled = False
            CategoriaCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            SecaoCheckBox.CheckState = CheckState.Unchecked
            AnualCheckBox.CheckState = CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = CheckState.Unchecked
            segregacaoCheckBox.CheckState = CheckState.Unchecked
            VinculoCheckBox.CheckState = CheckState.Unchecked
            CategoriaCheckBox.CheckState = CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = CheckState.Unchecked
        Else
            SecaoCheckBox.Enabled = True
            AnualCheckBox.Enabled = True
            OcorrenciaCheckBox.Enabled = True
            segregacaoCheckBox.Enabled = True
            VinculoCheckBox.Enabled = True
            CategoriaCheckBox.Enabled = True
            contribuicaoPrevCheckBox.Enabled = True
        End If
    End Sub

    Private Sub contribuicaoPrevCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contribuicaoPrevCheckBox.CheckedChanged
        ' contribuicaoPrev also excludes all seven others, including segregacao, which Anual's
        ' checked branch leaves enabled. Unchecking it enables all seven again regardless of the
        ' Anual or Secao state.
        If contribuicaoPrevCheckBox.CheckState = CheckState.Checked Then
            SecaoCheckBox.Enabled = False
            AnualCheckBox.Enabled = False
            CategoriaCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            VinculoCheckBox.Enabled = False
            categoriaESocialCheckBox.Enabled = False
            segregacaoCheckBox.Enabled = False
            SecaoCheckBox.CheckState = CheckState.Unchecked
            AnualCheckBox.CheckState = CheckState.Unchecked
            CategoriaCheckBox.CheckState = CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = CheckState.Unchecked
            VinculoCheckBox.CheckState = CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = CheckState.Unchecked
            segregacaoCheckBox.CheckState = CheckState.Unchecked
        Else
            SecaoCheckBox.Enabled = True
            AnualCheckBox.Enabled = True
            CategoriaCheckBox.Enabled = True
            OcorrenciaCheckBox.Enabled = True
            VinculoCheckBox.Enabled = True
            categoriaESocialCheckBox.Enabled = True
            segregacaoCheckBox.Enabled = True
        End If
    End Sub

End Class
