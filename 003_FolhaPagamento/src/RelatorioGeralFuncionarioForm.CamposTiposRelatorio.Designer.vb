Partial Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents NascAdmCpfRgPisRadioButton As RadioButton
    Friend WithEvents separadoSecaoRadioButton As RadioButton
    Friend WithEvents emailRadioButton As RadioButton
    Friend WithEvents desligadosRadioButton As RadioButton
    Friend WithEvents filtroEscolaridadeRadioButton As RadioButton
    Friend WithEvents enderecoRadioButton As RadioButton
    Friend WithEvents enderecoSecaoRadioButton As RadioButton
    Friend WithEvents aniversariantesRadioButton As RadioButton
    Friend WithEvents fichaRegistroRadioButton As RadioButton
    Friend WithEvents permResuConjugeRadioButton As RadioButton
    Friend WithEvents permResumidoRadioButton As RadioButton
    Friend WithEvents inforPermanentesRadioButton As RadioButton
    Friend WithEvents inforCalculoRadioButton As RadioButton
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents especialidadeGroupBox As GroupBox
    Private WithEvents especialidadeInicialTextBox As TextBox
    Private WithEvents Label6 As Label
    Private WithEvents Label7 As Label
    Private WithEvents descricaoEspecialidadeFinalTextBox As TextBox
    Private WithEvents especialidadeFinalTextBox As TextBox
    Friend WithEvents descricaoEspecialidadeInicialTextBox As TextBox
    Friend WithEvents nomeCpfAssinaturaRadioButton As RadioButton
    Friend WithEvents nomCpfAdmDemRadioButton As RadioButton
    Friend WithEvents servFuncSecEscoRadioButton As RadioButton
    Friend WithEvents CNHRadioButton As RadioButton
    Friend WithEvents nomeCPFRadioButton As RadioButton
    Friend WithEvents categoriaRadioButton As RadioButton
    Friend WithEvents funcionarioRadioButton As RadioButton
    Friend WithEvents dadosPessoaisRadioButton As RadioButton
    Friend WithEvents dadosPagamentoRadioButton As RadioButton
    Friend WithEvents dadosCadastraisRadioButton As RadioButton
    Friend WithEvents separadoFuncaoRadioButton As RadioButton
    Friend WithEvents nascAdmCpfRgPisMaeRadioButton As RadioButton
    Friend WithEvents nascAdmCpfRgPisSecaoRadioButton As RadioButton
    Friend WithEvents nomFuncAdmFuncInstFormRadioButton As RadioButton
    Friend WithEvents nomAtivSecaoRadioButton As RadioButton
    Friend WithEvents nomFuncAtivSecaoRadioButton As RadioButton
    Friend WithEvents informacoesCTPSRadioButton As RadioButton
    Friend WithEvents tempoAnteriorRadioButton As RadioButton
    Friend WithEvents servAdmNascSecrCarFunSecRadioButton As RadioButton
    Friend WithEvents rhResponsavelGroupBox As GroupBox
End Class
