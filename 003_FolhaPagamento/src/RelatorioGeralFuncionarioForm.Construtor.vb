' Holds the form's shared state (report, dependent and previous-period lists, a counter starting
' at zero and an empty title) and handles building and disposing its designer components.
Imports System.ComponentModel
Imports Business
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns


Partial Public Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim funcionario As New RelatorioGeralFuncionario()
    Dim ContarTodos As New List(Of RelatorioGeralFuncionario)
    Dim funcionarioList As New List(Of RelatorioGeralFuncionario)
    Dim dependenteList As New List(Of Business.Dependente)
    Dim dependente As New Dependente()
    Dim continuar As Integer = 0
    Dim TituloTexto As String = ""
    Dim tempoAnteriorList As New List(Of Business.TempoAnterior)

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls that the form's other
    ''' code expects to exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally, so the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
