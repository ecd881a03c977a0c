' Keeps form-wide state for this partial class (SQL text, selected ID sequences and several
' Liquidos lists) and builds the designer-defined controls when constructed.
#Region "      Imports"
Imports System.String
Imports System.Data.SqlClient
Imports Business
Imports Business.Helper
Imports DevExpress.XtraEditors
#End Region

Partial Public Class LiquidosForm

#Region "      Variáveis Globais"

    Dim Sql As String = ""
    ''' <summary>
    ''' Declared without an As clause, so this and the next field are typed Object and are accessed
    ''' late-bound.
    ''' </summary>
    Dim funcionariosSelecionadosList
    Dim secoesNaoSelecionadosList
    Dim funcionariosSelecionados As IEnumerable(Of Int32)
    Dim secoesSelecionados As IEnumerable(Of Int32)
    Dim convenio As New Convenio
    Dim liquido As New Liquidos
    Dim ContarTodos As New List(Of Liquidos)
    Dim liquidoList As New List(Of Liquidos)
    Dim liquidoListTotal As New List(Of Liquidos)
    Dim consultaLiquidoList As New List(Of Liquidos)

#End Region

    ''' <summary>
    ''' InitializeComponent runs first so that the designer-created controls exist before any later
    ''' constructor code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
