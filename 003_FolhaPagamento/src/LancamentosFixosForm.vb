' Declares the fields behind one Windows Forms window: a toolbar of ToolStripButton and
' ToolStripSeparator items, a DevExpress GridControl with its grid views and columns, group boxes
' holding text boxes, combo boxes, labels and a button, and PowerPacks rectangle shapes in a
' ShapeContainer. The controls are WithEvents Friend fields, and the last lines add private and
' public state fields that start at their type defaults. The Imports line lets types from the
' Business namespace be written without qualification, which the state fields rely on for
' LancamentoFixo and EnumHelper.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LancamentosFixosForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, these fields let Handles clauses elsewhere in the class bind to their
    ''' events, and assigning a new control to a field moves those handlers from the old control to
    ''' the new one. Friend makes them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents calcularButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' As a BindingSource, it keeps a current position in the list assigned as its DataSource, and
    ''' controls bound through it read and write that current item.
    ''' </summary>
    Friend WithEvents LancamentoFixoBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Typed as separators, not buttons, whatever the name says, and the same holds for
    ''' ToolStripButton3 below.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents funcionarioButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The GridControl shows data through a view object, and each GridColumn declared below takes
    ''' one field of each row, chosen by its FieldName property.
    ''' </summary>
    Friend WithEvents lancamentoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents lancamentoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColDescricaoItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClasse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colParcelas As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataInicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataFinal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuncionario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLimite As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDecimoTerceiro As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMovimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPensao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigoPensao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigitoPensao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObservacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoAto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNroAto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAnoAto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataAto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSecao As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A second GridView field alongside lancamentoGridView.
    ''' </summary>
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Setting a GroupBox's Enabled to False also disables every child control it contains, so a
    ''' whole section can be switched at once.
    ''' </summary>
    Friend WithEvents opcaoParaPagamentoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents naoPagaNo13CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents descricaoItemPagTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoItemPagTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoPagTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoFuncPagTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoSecaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents secaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lancamentoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents numeroParcelaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ContratoConsignadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents parcelasComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents quantidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents descricaoDependenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoDependenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ReferenciaItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Values typed into these text boxes, including the dates further down, come back as strings
    ''' and must be parsed before use as numbers or dates.
    ''' </summary>
    Friend WithEvents valorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents baseComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents lancamentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents atoNormativoGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A plain Button, unlike the toolbar's ToolStripButton items, so it raises its own Click event
    ''' rather than the ToolStrip's ItemClicked.
    ''' </summary>
    Friend WithEvents buscarButton As System.Windows.Forms.Button
    Friend WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents idAtoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents dataLabel As System.Windows.Forms.Label
    Friend WithEvents anoLabel As System.Windows.Forms.Label
    Friend WithEvents numeroLabel As System.Windows.Forms.Label
    Friend WithEvents atoNormativoLabel As System.Windows.Forms.Label
    Friend WithEvents obsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codvendesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents valorLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents vencimentoDescontoLabel As System.Windows.Forms.Label
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents p As System.Windows.Forms.Panel
    ''' <summary>
    ''' PowerPacks shapes are not controls themselves; they are drawn by a ShapeContainer, which is
    ''' why the three RectangleShape fields need this container.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' These fields are state the designer does not create: the Integer fields start at 0 and the
    ''' object fields at Nothing until code assigns them.
    ''' </summary>
    Private RANDLE As Integer
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Public, unlike the other state fields, so code outside the class can read or assign it
    ''' directly.
    ''' </summary>
    Public chapa As Integer
    Private lancamento As LancamentoFixo
    ''' <summary>
    ''' No New is used here, so the list is Nothing until one is assigned, and calling a member such
    ''' as Add before that raises a NullReferenceException.
    ''' </summary>
    Private lancamentoList As List(Of LancamentoFixo)
    ''' <summary>
    ''' In VB.NET a single As clause after several names gives every name that type, so all seven
    ''' fields here are Integer and each starts at 0.
    ''' </summary>
    Private Digito, DigPensao, fechar, codigoAnt, AntigoCODIVENDES, Click, Funcionario As Integer
End Class
