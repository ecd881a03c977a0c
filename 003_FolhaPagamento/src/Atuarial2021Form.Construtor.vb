' Defines the form's disposal and constructor, and holds its working state: one list per record
' type, plus a single standalone AtuarialDependentes instance.
Imports Business
Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not on the finalizer path, and
            ' only if they were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base disposal still happens if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Each list starts empty rather than Nothing.
    ''' </summary>
    Private ativos As List(Of AtuarialAtivos) = New List(Of AtuarialAtivos)()
    Private aposentados As List(Of AtuarialAposentados) = New List(Of AtuarialAposentados)()
    Private pensionistas As List(Of AtuarialPensionista) = New List(Of AtuarialPensionista)()
    Private dependentesList As List(Of AtuarialDependentes) = New List(Of AtuarialDependentes)()
    Private dependentes As AtuarialDependentes = New AtuarialDependentes()
    Private ativoFalecidos As List(Of AtuarialAtivosFalecidosExonerados) = New List(Of AtuarialAtivosFalecidosExonerados)()
    Private aposentadoFalecidos As List(Of AtuarialAposentadosFalecidos) = New List(Of AtuarialAposentadosFalecidos)()
    Private pensionistaFalecidos As List(Of AtuarialPensionistaFalecidos) = New List(Of AtuarialPensionistaFalecidos)()

    ''' <summary>
    ''' InitializeComponent builds the controls, so it must run before they are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
