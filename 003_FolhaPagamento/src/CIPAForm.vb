' Declares the controls and form-level fields of a Windows Forms window for CIPA data. Text boxes,
' combo boxes, date pickers and a button handle input. Two DevExpress grids, each with its own
' GridView and columns, show lists of records. Two BindingSources and three PowerPacks rectangle
' frames complete the controls. The private fields hold an OperacaoNet value, a current object and
' a list for each of CIPA, CIPAAcao and CIPAIntegrante, and one Funcionario.
Imports System.Windows.Forms.ListViewItem
Imports EnumHelper
Imports Business
Imports DAL
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIPAForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared Friend WithEvents, so any method with a Handles clause on it
    ''' receives that control's events. Assigning a new instance to the field moves those handlers
    ''' to the new control.
    ''' </summary>
    Friend WithEvents codigoFuncionarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dataPrevistaDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents acaoTipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents acaoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoAcaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dataRealizacaoDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents acaoIncluirButton As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' These BindingSource components, one for action records and one for member records, pass
    ''' their DataSource items on to whatever control takes them as its data source.
    ''' </summary>
    Friend WithEvents CIPAAcaoBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The GridControl is the container that holds data, while integrantesGridView, declared below,
    ''' is the view that displays it. The columns from colImageDelete through colCipa belong to that
    ''' view.
    ''' </summary>
    Friend WithEvents integrantesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents CIPAIntegranteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents integrantesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colImageDelete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colChapa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeFuncionario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRepresentividade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAtribuicao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMandato As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataInicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataFim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCipa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' The second grid pairs acaoGridView with the columns from colImageDelete1 to colDocumento.
    ''' The suffix 1 keeps names such as colTipo1 distinct from the same-named columns of the
    ''' members grid.
    ''' </summary>
    Friend WithEvents acaoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents acaoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colImageDelete1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataPrevista As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObservacoes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataRealizacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConclusaoResumida As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDocumento As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A PowerPacks shape can only be drawn inside a ShapeContainer, so the containers and
    ''' RectangleShape frames are declared in pairs.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape

#Region "   Atributos"
    ''' <summary>
    ''' From here on, the fields hold form state rather than controls. They carry no WithEvents, so
    ''' no Handles clause can attach to events raised by these objects.
    ''' </summary>
    Private operacao As OperacaoNet
    ''' <summary>
    ''' Each business type is held twice: one current object and a List of the same type. This
    ''' pattern repeats for CIPAAcao and CIPAIntegrante.
    ''' </summary>
    Private cipa As CIPA
    Private cipaList As List(Of CIPA)
    Private cipaAcao As CIPAAcao
    Private cipaAcaoList As List(Of CIPAAcao)
    Private cipaIntegrante As CIPAIntegrante
    Private cipaIntegranteList As List(Of CIPAIntegrante)
    ''' <summary>
    ''' Unlike the three types above, Funcionario is held only as a single object, with no list
    ''' beside it.
    ''' </summary>
    Private funcionario As Funcionario
#End Region


End Class
