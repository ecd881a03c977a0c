' Keeps the form's state: one instance and one list each for entities, coats of arms, SEFIP
' parameters and health plans, plus two separate manager lists. The constructor builds the
' designer controls, and Dispose frees them.
Imports Business
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Private entidade As New Entidade
    Private entidadeList As New List(Of Entidade)

    Private brazao As New Brazao
    Private brazaoList As New List(Of Brazao)

    Private sefip As New SefipParametros
    Private sefipList As New List(Of SefipParametros)

    Private plano As New PlanoSaude
    Private planoList As New List(Of PlanoSaude)

    Private gestores As New CadastroGestores
    Private gestoresList As New List(Of CadastroGestores)
    Private gestoresUpDateList As New List(Of CadastroGestores)

    Public AlterarGestores As Boolean = False
    Public IncluirNaAlteracaoGestores As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only when disposing is True and the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is always disposed, even if freeing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
