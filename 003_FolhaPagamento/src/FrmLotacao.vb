' Declares the designer-managed part of a Windows Forms form, together with the form's own state
' fields. The controls are a toolbar of record-navigation and editing buttons, lookup buttons, a
' DevExpress grid with a BindingSource, a group box of check boxes, combo boxes and text boxes,
' and PowerPacks shapes. The state fields hold an operation mode, a list of LotacaoHistorico
' records, and several string, flag, date, object and ID values. Because the class is Partial,
' every other part of FrmLotacao can use these fields directly. Option Explicit On requires every
' name used in this part to be declared.
Option Explicit On

Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer components that need disposal; it stays Nothing unless some code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the assembly reach the control, and lets any part of this
    ''' partial class attach handlers with Handles clauses; assigning a new instance to the field
    ''' moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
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
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents gerarXMLButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents pesquiEntidadeLotadoButton As System.Windows.Forms.Button
    Friend WithEvents pesqMunicipioLotadoButton As System.Windows.Forms.Button
    Friend WithEvents pesqMunicipioCedidoButton As System.Windows.Forms.Button
    Friend WithEvents pesqEntidadeCedidoButton As System.Windows.Forms.Button
    Friend WithEvents lotacaoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents lotacaoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FraLotacao As System.Windows.Forms.GroupBox
    Friend WithEvents optouSalarioEfetivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents funcaoReadaptadaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FuncaoConfiancaAtualCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents faixaSalarialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcaoComissaoAtualCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cargoFuncaoPrincipalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcaoGovernoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents formaProvimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents exercicioAtividadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cargoRemuneradoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents unidadeLotacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents continuarButton As System.Windows.Forms.Button
    Friend WithEvents consultaFuncaoCargoButton As System.Windows.Forms.Button
    Friend WithEvents pesquisaFaixaSalarialButton As System.Windows.Forms.Button
    Friend WithEvents valorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents colFuncao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoRegistro As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataExercicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataLotacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataHistorico As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuncaoGoverno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFormaProvimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colExercicioAtividade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnidadeLotacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSituacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoAposentadoria As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataAudesp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChapa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTPREGISTRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it and tracks a current
    ''' position; changing its DataSource refreshes every control bound through it.
    ''' </summary>
    Friend WithEvents LotacaoHistoricoBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' PowerPacks shapes are drawn only inside a ShapeContainer, so principalFrame depends on this
    ''' container to appear on the form.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Current operation mode, held as an EnumHelper.OperacaoNet value; until it is assigned, the
    ''' field holds the enum value zero.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Stays Nothing until assigned, so a list must be created or assigned before any code adds to
    ''' it or indexes it.
    ''' </summary>
    Private LotacaoList As List(Of LotacaoHistorico)
    ''' <summary>
    ''' codigo is the only Public field, so it is the one value code outside the assembly can set on
    ''' the form directly.
    ''' </summary>
    Public codigo As String


    ''' <summary>
    ''' At class level, Dim declares Private fields; all three names here share the String type and
    ''' start as Nothing.
    ''' </summary>
    Dim Condicao, Clica, FcConsulta As String
    Dim UndLot As String

    ''' <summary>
    ''' The names before the single As clause all become Short, and each one starts at 0.
    ''' </summary>
    Dim FuncAtual, FuncComissaoAtual, FuncConfiancaAtual, GeraAudesp As Short
    Dim rRemoveFuncao As Boolean
    ''' <summary>
    ''' These Integer fields also start at 0; when one is mixed with the Short fields in arithmetic,
    ''' the Short value widens to Integer.
    ''' </summary>
    Dim rFuncaoAtual, rFuncaoComissaoAtual, rFuncaoConfiancaAtual, rFUNCAOReadaptadaAtual As Integer
    Dim FUNCAOReadaptadaAtual As Short

    ''' <summary>
    ''' Each name here has its own As Date clause; an unassigned Date holds Date.MinValue, so any
    ''' comparison with a real date has to allow for that value.
    ''' </summary>
    Dim DtExercicioAnt As Date, DtExercicio As Date, DtLotacaoAnt As Date, DtLotacao As Date

    ''' <summary>
    ''' Object fields can hold any value, including Nothing; reading them as a specific type needs a
    ''' conversion.
    ''' </summary>
    Dim FuncaoDoFunc, TPREGISTRO, CODFUN As Object
    Dim Func As String

    ''' <summary>
    ''' Both fields are Integer and hold 0 until assigned.
    ''' </summary>
    Dim IDAntigo, ID As Integer

End Class
