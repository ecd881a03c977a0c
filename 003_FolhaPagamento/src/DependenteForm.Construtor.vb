Imports Business
Imports Business.Helper
Imports Business.CmdParameter
Imports Business.Exceptions
Imports Business.Global
Partial Public Class DependenteForm
     Inherits System.Windows.Forms.Form

    'Instancia uma classe do tipo Funcionario
    Private funcionario As Business.Funcionario = New Business.Funcionario

    'Instancia uma classe do tipo Dependente
    Private dependente As Business.Dependente = New Business.Dependente

    'Instancia uma lista de dependentes da classe Dependente
    Private dependenteList As New List(Of Business.Dependente)

    'Instancia uma lista de funcionarios da classe Funcionario
    Private funcionarioList As New List(Of Business.Funcionario)

    'Varivel utilizada para controle do Click do botao
    Dim Click As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only on explicit disposal, since managed components may already be finalized
            ' otherwise; components stays Nothing when the designer adds none.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placed in Finally so the base form is still released if a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
