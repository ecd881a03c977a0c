' Declares the controls of an admission form: a toolbar with save and back buttons, and a tab
' control whose pages hold combo boxes, labels and text boxes for admission, selection-process and
' date fields. It also provides a check for whether any instance of this form is currently open.
' Because every field is WithEvents, methods with Handles clauses can bind to their events. The
' open-form check reads Application.OpenForms and uses none of these controls.
Imports Business
Imports Business.Helper

Partial Public Class TrabalhadorAdmissaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The toolbar fields are Private while the tab-page controls are Public, so code outside the
    ''' form can reach only the latter.
    ''' </summary>
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents voltarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents houveEntregaDeclaracaoBensComboBox As System.Windows.Forms.ComboBox
    Public WithEvents houveEntregaDeclaracaoBensLabel As Label
    Public WithEvents SSTab2 As TabControl
    Public WithEvents estatutarioTabPage As TabPage
    Public WithEvents segregacaoMassaComboBox As System.Windows.Forms.ComboBox
    Public WithEvents planoSegregacaoMassaLabel As Label
    Public WithEvents celetistaTabPage As TabPage
    Public WithEvents naturezaAtividadeComboBox As System.Windows.Forms.ComboBox
    Public WithEvents regimeJornadaComboBox As System.Windows.Forms.ComboBox
    Public WithEvents tipoAdmissaoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents tipoAdmissaoLabel As Label
    Public WithEvents naturezaAtividadeLabel As Label
    Public WithEvents regimeJornadaLabel As Label
    Public WithEvents atoNormativoAdmissaoTabPage As TabPage
    Public WithEvents concursoProcessoSeletivoTabPage As TabPage
    Public WithEvents concursoProcessoSeletivoFrame As GroupBox
    Public WithEvents descricaoConcursoTextBox As TextBox
    Public WithEvents numeroConcursoTextBox As TextBox
    Public WithEvents anoConcursoTextBox As TextBox
    Public WithEvents IdConcursoTextBox As TextBox
    Public WithEvents descricaoConcursoLabel As Label
    Public WithEvents numeroConcursoLabel As Label
    Public WithEvents anoConcursoLabel As Label
    Public WithEvents classificacaoConcursoLabel As Label
    Public WithEvents classificacaoConcursoTextBox As TextBox
    Public WithEvents dataTabPage As TabPage
    Public WithEvents dataExercicioTextBox As TextBox
    Public WithEvents dataNomeacaoTextBox As TextBox
    Public WithEvents dataPosseTextBox As TextBox
    Public WithEvents dataExercicioLabel As Label
    Public WithEvents dataNomeacaoLabel As Label
    Public WithEvents dataPosseLabel As Label

    ''' <summary>
    ''' With no As clause, the Boolean result comes back typed as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        ' OfType filters the open forms by type, so the calling instance counts too if it is open.
        ' Any stops at the first match, so two open copies still just give True.
        If Application.OpenForms.OfType(Of TrabalhadorAdmissaoForm).Any Then
            Return True
        Else
            Return False
        End If

    End Function
End Class
