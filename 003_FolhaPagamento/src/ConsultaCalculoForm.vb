' Declares a Windows Forms form that shows calculation rows in a DevExpress grid bound through a
' BindingSource, filtered by several combo boxes and framed by a PowerPacks rectangle. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer's
' component container before the base form tears itself down.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ConsultaCalculoBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' This view holds the five columns declared below it and lives inside consultaGridControl.
    ''' </summary>
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoras As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVencimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDesconto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLiquido As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents exercicioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents movimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents alfabericaButton As ToolStripButton

#Region " Variáveis "

    ''' <summary>
    ''' These business objects and lists are created as field initializers, which run before the
    ''' constructor body, so none of them is Nothing when the form starts.
    ''' </summary>
    Private calculo As New Calculo
    Private calculoList As New List(Of Calculo)
    Private valores As New Valores
    Private item As New Item
    Private itemList As New List(Of Item)
    Private funcionario As New Funcionario
    Private funcionarioList As New List(Of Funcionario)
    Private consultaCalculo As New ConsultaCalculo
    Private consultaCalculoList As New List(Of ConsultaCalculo)
    Private afastamentoList As New List(Of Afastamento)
    Private tempoAnteriorList As New List(Of TempoAnterior)
    Private advertenciasList As New List(Of Advertencias)

    ''' <summary>
    ''' These three fields are public, so code creating the form can set them before showing it.
    ''' </summary>
    Public IDTipoCalculo As Integer
    Public IDTipoCal As Integer
    Public CodigoFuncionario As Integer
    Private TipoCalc As String
    Private Ano As Integer
    Private Mes As Integer
    Private dia As Integer
    Private AnoCovid As Integer
    Private MesCovid As Integer
    Private diaCovid As Integer
    Private ANO_TRABCovid As Integer
    Private MES_TRABCovid As Integer
    Private DIAS_TRABCovid As Integer
    Private DIA_TRABCovid As Integer
    ''' <summary>
    ''' Click and auxi start at 0 explicitly; the other Integer fields also start at 0 by default.
    ''' </summary>
    Private Click As Integer = 0
    Private auxi As Integer = 0
    Private verifica As Integer
    Private ExisteIDTipoCal As Integer

#End Region

    ''' <summary>
    ''' Every WithEvents control stays Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
