' Event handlers for the payroll report form's options. Checking a report mode enables or disables
' groups of controls so that incompatible modes cannot be combined. Pressing Enter moves focus
' from the date and value fields toward the print button. Closing the form saves the selected
' calculation type into IDTipoCalculo, and a button opens a Stimulsoft report of invalid sections
' built from relatorioSecao, the company record and Usuario.
Imports Business
Imports Business.[Shared]
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form
#Region "Eventos Controles"
    ''' <summary>
    ''' Turning the summarized gross/net mode on forces numeric ordering and locks out the section,
    ''' function and general orderings and the other report variants. Turning it off unlocks them,
    ''' resets both gross/net filters and empties the value range.
    ''' </summary>
    Private Sub brutoLiquidoResumidoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles brutoLiquidoResumidoCheckBox.CheckedChanged
        If brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then
            brutoLiquidoGroupBox.Enabled = True
            naturezaAdmissãoCheckBox.Enabled = True
            ' If section or general was selected, numeric becomes the choice before those options
            ' are disabled, so a disabled option never stays checked.
            If secaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                secaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            ' General was already cleared by the block above, so here only a selected function
            ' option changes anything.
            If funcaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                funcaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            secaoRadioButton.Enabled = False
            funcaoRadioButton.Enabled = False
            geralRadioButton.Enabled = False
            folhaResumidaCheckBox.Enabled = False
            folhaEducacaoCheckBox.Enabled = False
            brutoLiquidoCheckBox.Enabled = False
            agruparGroupBox.Enabled = False
            ocultarValorCheckBox.Enabled = False
        Else
            brutoLiquidoGroupBox.Enabled = False
            apenasBrutoRadioButton.Checked = False
            apenasLiquidoRadioButton.Checked = False
            naturezaAdmissãoCheckBox.Enabled = False
            naturezaAdmissãoCheckBox.Checked = False
            secaoRadioButton.Enabled = True
            funcaoRadioButton.Enabled = True
            geralRadioButton.Enabled = True
            folhaResumidaCheckBox.Enabled = True
            folhaEducacaoCheckBox.Enabled = True
            brutoLiquidoCheckBox.Enabled = True
            agruparGroupBox.Enabled = True
            ocultarValorCheckBox.Enabled = True
            ' The value range belongs only to the summarized mode, so it is emptied and not
            ' carried into other reports.
            valorInicialTextBox.Clear()
            valorFinalTextBox.Clear()
        End If
    End Sub
    Private Sub dataInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focus goes to the tool strip before the print button is selected, so Enter on the last date
    ''' leads straight to printing.
    ''' </summary>
    Private Sub dataFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub valorInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles valorInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the final value leads to printing only when one of the gross or net filters is
    ''' chosen. Otherwise it warns and moves focus to the gross option.
    ''' </summary>
    Private Sub valorFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles valorFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If apenasBrutoRadioButton.Checked = False And apenasLiquidoRadioButton.Checked = False Then
                MsgBox("Favor selecionar um filtro, Mostras Apenas Bruto ou Mostrar Apenas Líquido!", MsgBoxStyle.Information)
                apenasBrutoRadioButton.Focus()
            Else
                botoesToolStrip.Focus()
                imprimirButton.Select()
            End If
        End If
    End Sub

#End Region

    Private Sub RelatorioFolhaPagamentoForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The combo's selected value is split on "-" and its first part is taken as the id. For
        ' example, "3-X" gives 3.
        Dim Tipo_Calculo As String() = Split(tipoCalculoComboBox.SelectedValue, "-")


        ' An empty selection splits into a single empty part, which is stored as 0.
        If Tipo_Calculo(0) = "" Then
            IDTipoCalculo = 0
        Else
            IDTipoCalculo = Tipo_Calculo(0)
        End If


    End Sub

    Private Sub secaoInvalidaButton_Click(sender As Object, e As EventArgs) Handles secaoInvalidaButton.Click
        Dim report As New Stimulsoft.Report.StiReport
        Dim firma = New FirmaBusiness().GetFirma

        ' The template is loaded from a fixed local path. Data must be registered before Compile,
        ' and Compile must run before Show.
        report.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_FolPagSecaoInvalida.mrt")
        report.RegData("RelatorioSecao", relatorioSecao)

        ' Clearing the template's database definitions leaves the registered objects as the only
        ' data sources.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Usuario
        report.RegData("Firma", firma)
        report.Compile()
        report.Show()
    End Sub


    ''' <summary>
    ''' The 13th-salary social security closing disables the period, the other options, GroupBox6,
    ''' the general and position choices and the grouping. Unchecking it enables all of them again.
    ''' </summary>
    Private Sub previdenciaFec13SalarioCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles previdenciaFec13SalarioCheckBox.CheckedChanged
        If previdenciaFec13SalarioCheckBox.CheckState = CheckState.Checked Then
            outrasOpcoesGroupBox.Enabled = False
            periodoGroupBox.Enabled = False
            GroupBox6.Enabled = False
            geralRadioButton.Enabled = False
            cargoRadioButton.Enabled = False
            agruparGroupBox.Enabled = False
        Else
            outrasOpcoesGroupBox.Enabled = True
            periodoGroupBox.Enabled = True
            GroupBox6.Enabled = True
            geralRadioButton.Enabled = True
            cargoRadioButton.Enabled = True
            agruparGroupBox.Enabled = True
        End If

    End Sub

End Class
