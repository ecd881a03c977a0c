Partial Public Class TransparenciaForm

    Private Sub tipoCalculoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tipoCalculoComboBox.SelectedIndexChanged
        ' Fires on every selection change, including each index tried by the matching loop in
        ' Load, so TipoCalc follows the current item.
        TipoCalculo()
    End Sub

    ' Each report type opens only the options that gerarButton reads for it.
    Private Sub tipoRelatorioRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles folhaPagamentoRadioButton.CheckedChanged, tipoRelatorio1RadioButton.CheckedChanged, tipoRelatorio2RadioButton.CheckedChanged, tipoRelatorio3RadioButton.CheckedChanged, tipoRelatorio4RadioButton.CheckedChanged, tipoRelatorio5RadioButton.CheckedChanged, tipoRelatorio7RadioButton.CheckedChanged, tipoRelatorio8RadioButton.CheckedChanged, tipoRelatorio9RadioButton.CheckedChanged, tipoRelatorio11RadioButton.CheckedChanged, tipoRelatorio14RadioButton.CheckedChanged
        incluiReferenciaCheckBox.Enabled = tipoRelatorio5RadioButton.Checked
        ' A disabled option is also unchecked, so it cannot stay set from an earlier report type.
        If Not incluiReferenciaCheckBox.Enabled Then incluiReferenciaCheckBox.Checked = False
        ' Only report types 2 and 3 offer the net-pay option.
        LiquidoCheckBox.Enabled = tipoRelatorio2RadioButton.Checked Or tipoRelatorio3RadioButton.Checked
        If Not LiquidoCheckBox.Enabled Then LiquidoCheckBox.Checked = False
        efetivoComissionadoGroupBox.Enabled = tipoRelatorio8RadioButton.Checked
        efetivoComissionado11GroupBox.Enabled = tipoRelatorio11RadioButton.Checked
        ' Switching to or from Folha de Pagamento changes whether the relation choice is open.
        ResumidoRelacao()
    End Sub

    Private Sub resumidoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles resumidoCheckBox.CheckedChanged
        ResumidoRelacao()
    End Sub

    ' The summary chooses between the nominal and the cargo/salário relation, except on the Folha
    ' de Pagamento, where it picks the summarised layout itself.
    Private Sub ResumidoRelacao()
        ' The relation is open only when resumido is checked and Folha de Pagamento is not
        ' selected.
        Dim relacao As Boolean = resumidoCheckBox.Checked And Not folhaPagamentoRadioButton.Checked
        relacaoNominalRadioButton.Enabled = relacao
        relacaoCargoSalRadioButton.Enabled = relacao
        ' When the relation opens with cargo/salário unchecked, nominal becomes the default.
        If relacao And Not relacaoCargoSalRadioButton.Checked Then relacaoNominalRadioButton.Checked = True
    End Sub

End Class
