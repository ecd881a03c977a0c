' Holds the admission form's controls and its public admission data, runs the designer setup in
' the constructor, and releases the component container on disposal. Callers read or set the
' public string fields and the TrabalhadorAdmissao object directly, since they are plain fields
' with no checks.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorAdmissaoForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the other controls, this text box is Public rather than Friend, so code outside the
    ''' assembly can reach it.
    ''' </summary>
    Public WithEvents descricaoProcessoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents trabalhadorSubstitutoButton As System.Windows.Forms.Button
    Friend WithEvents pesquisaProcessoButton As System.Windows.Forms.Button
    Friend WithEvents buscarButton As System.Windows.Forms.Button
    Friend WithEvents anoAtoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents numeroAtoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents idAtoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents anoLabel As System.Windows.Forms.Label
    Friend WithEvents numeroLabel As System.Windows.Forms.Label
    Friend WithEvents atoNormativoLabel As System.Windows.Forms.Label
    Friend WithEvents pesquisaConcursoButton As System.Windows.Forms.Button
    Friend WithEvents declaracaoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents admissaoTemporariaSemProcessoSeletivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents grupoEspecialComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tipoConvocacaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each form instance creates and owns its own CargosFuncoes.
    ''' </summary>
    Private cargos As New CargosFuncoes
    Public codigo As String
    Public Categoria As String
    Public Sefip As String
    Public Funcao As String
    Public NaturezaAdmissao As String
    ''' <summary>
    ''' Regime is the only public string here that starts as an empty string; the others stay
    ''' Nothing until assigned.
    ''' </summary>
    Public Regime As String = ""
    Public Atividade As String
    Private IdAto As String
    ''' <summary>
    ''' Created with the form, so it is not Nothing unless a caller replaces it.
    ''' </summary>
    Public TrabalhadorAdmissao As New Business.TrabalhadorAdmissao

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The container is released only on explicit disposal, not during finalization.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases, after the container.
        MyBase.Dispose(Disposing)
    End Sub

End Class
