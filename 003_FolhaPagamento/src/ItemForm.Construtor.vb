' Declares the state and lifetime of the ItemForm window, a Windows Forms form split across
' partial class files. Every business object and list field starts as a new instance, so other
' parts of the class can use them without a Nothing check; the constructor builds the designer
' controls and Dispose releases them.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports Business.ModoExecutarFormEnum
Imports Business.TipoEventoItemFormulaEnum

Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private item As New Business.Item
    ''' <summary>
    ''' Each business type is held twice, as one current object and as a list of objects, all
    ''' created when the form is constructed.
    ''' </summary>
    Private itemList As New List(Of Business.Item)

    Private itemFormula As New Business.ItemFormula
    Private itemFormulaList As New List(Of Business.ItemFormula)

    Private itemBaseCalculo As New Business.ItemBaseCalculo
    Private itemBaseCalculoList As New List(Of Business.ItemBaseCalculo)

    Private baseValorFixos As New Business.BaseValorFixos
    Private baseValorFixosList As New List(Of Business.BaseValorFixos)

    Private baseCalculo As New Business.BaseCalculo
    Private baseCalculoList As New List(Of Business.BaseCalculo)

    Private subElemento As New Business.ItemSubElemento
    Private subElementoList As New List(Of Business.ItemSubElemento)

    Private contabilizacao As New Business.Contabilizacao
    Private contabilizacaoList As New List(Of Business.Contabilizacao)

    ''' <summary>
    ''' These start as empty strings and False, so they are never Nothing before assignment.
    ''' </summary>
    Private empenhoAnterior As String = ""
    Private DescricaoEmpenhoAnterior As String = ""
    Private NaoGeraAdiantamento13Salario As Boolean = False
    Private NaoGeraFeriasESocial As Boolean = False
    Private TipMovtoAnterior As String = ""

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the managed components
            ' are left alone; components is Nothing if the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
