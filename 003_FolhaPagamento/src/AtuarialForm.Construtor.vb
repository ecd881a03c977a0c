' Builds and disposes the payroll actuarial form, which holds lists for active, retired and
' pensioner records plus representative data.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Business
Imports Business.Data

Partial Public Class AtuarialForm
    Inherits System.Windows.Forms.Form

#Region "Atributos"

    'Exigido pelo Windows Form Designer

    Private ativos As New List(Of AtuarialAtivos)
    ''' <summary>
    ''' These lists start empty rather than Nothing.
    ''' </summary>
    Private aposentados As New List(Of AtuarialAposentados)
    Private pensionistas As New List(Of AtuarialPensionista)
    Private dadosRepresentantesList As New List(Of DadosRepresentantes)

#End Region

#Region "Methods"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit Dispose call, not from
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally, so base cleanup happens even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
