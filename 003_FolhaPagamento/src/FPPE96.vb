' Declares a Windows Forms form whose members are fields only: controls held as Friend WithEvents
' references, a components container, and private string and Object variables. Being Friend, the
' controls can be reached from any code in the same assembly. Being WithEvents, a method with a
' Handles clause on one of them is attached to whichever instance the field holds, and assigning a
' new control to the field moves those handlers to it. Every field starts as Nothing, so any code
' that reads them must run after they are assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FPPE96
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be stored here; it
    ''' stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents TipoCalculoGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Unlike the other controls, this list comes from the DevExpress XtraEditors library rather
    ''' than System.Windows.Forms, so its checked-item members and events follow that library's API.
    ''' </summary>
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents ordemGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents valorRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FederalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PropriaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AfastadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DemitidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AtivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AgNaoPoliticoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AgPoliticoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AgTodosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GuiasRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents RelatorioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ContribuicaoAdicionalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TaxaAdministrativaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PatronalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FuncionalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContribuicaoPrevRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TaxaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents VelsadexRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents PatroRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FuncRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TodosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SepremRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GRPSRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents RecolhimentoFuncionalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RecolhimentoPatronalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents JurosFuncionalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents JurosPatronalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Anual13CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AnualCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OcorrenciaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaltarCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CategoriaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VinculoSelecionarRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents VinculoTodosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents VinculoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecaoSelecionarRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecaoTodosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents secaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoSecaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CalTodMovCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NormalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents segregacaoCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' As a WithEvents field, dialog events such as FileOk can be bound through Handles clauses;
    ''' the dialog shows nothing until ShowDialog is called on it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents categoriaESocialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents contribuicaoPrevCheckBox As System.Windows.Forms.CheckBox

#Region "Declaração de variáveis"

    ''' <summary>
    ''' These private strings start as Nothing rather than holding text, so string concatenation
    ''' treats them as empty, but member calls such as Length on them throw until a value is
    ''' assigned.
    ''' </summary>
    Private Txt As String
    Private SecaoDiv As String

    Private Clica As String
    Private FConsulta As String
    Private SQLT2 As String

    ''' <summary>
    ''' Dim at class level makes these Private fields. Because they are typed as Object, any member
    ''' call on them is late-bound, which compiles only with Option Strict Off and fails at run time
    ''' if the object held lacks that member.
    ''' </summary>
    Dim fucaoNaoSelecionadosList As Object
    Dim secoesNaoSelecionadosList As Object
    Dim localTrabalhoNaoSelecionadosList As Object
    Dim especialidadeNaoSelecionadosList As Object
#End Region

End Class
