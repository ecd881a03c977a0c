' Handles keys and selection for a payroll report form's search fields. Pressing Enter in an empty
' final-function box opens a search dialog that fills in a code; Enter then moves focus to the
' print button. The selection dialog returns the lists of excluded items, which this form keeps.
Imports Business.Folhas.Relatorios.FolhamPagamento
Imports Business.Empresas
Imports Business.Folhas.Relatorios
Imports Business
Imports Business.Folhas
Imports Business.Folhas.Calculos
Imports Business.Repositorio
Imports Business.Repositorio.EmpresaRepositorio
Imports DevExpress.Printing.Native
Imports DevExpress.XtraEditors.Mask.Design

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form


    Private Sub funcaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoFinalTextBox.KeyDown
        Dim pesquisa As PesquisaFuncaoForm
        Dim resultado As DialogResult
        ' The search opens only when the box is empty, so Enter on a typed code just moves on.
        If Me.funcaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                pesquisa = New PesquisaFuncaoForm
                resultado = pesquisa.ShowDialog()
                funcaoFinalTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If


        End If


        ' This runs after the search too, so one Enter both fills the code and moves to printing.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If

    End Sub
    Private Sub funcaoFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        Dim Codigo As Int16
        Codigo = CShort(Asc(e.KeyChar))
        Codigo = Utils.SoNumeros(Codigo, "")
        ' Utils.SoNumeros returning 0 for the character code means the key is discarded.
        If Codigo = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click
        Dim selecaoForm As New SelecaoForm
        selecaoForm.gbtela = Me.Name
        selecaoForm.ShowDialog()
        ' All five lists are read before the dialog is disposed.
        Me.secoesNaoSelecionadosList = selecaoForm.secoesNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = selecaoForm.fucaoNaoSelecionadosList
        Me.funcionariosNaoSelecionadosList = selecaoForm.funcionariosNaoSelecionadosList
        Me.itemNaoSelecionadosList = selecaoForm.itemNaoSelecionadosList
        Me.localTrabalhoNaoSelecionadosList = selecaoForm.localTrabalhoNaoSelecionadosList
        selecaoForm.Dispose()

    End Sub

End Class
