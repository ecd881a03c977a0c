' Keeps one CAT record, lists of CAT records, body parts and causing agents, separate UPDATE
' lists, and four Boolean flags as public state for the rest of this partial form; the constructor
' builds the designer controls.
Partial Public Class CATForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public CAT As New Business.CAT
    Public CATList As New List(Of Business.CAT)
    Public CATPartesCorpo As New Business.CATPartesCorpo
    Public CATAgenteCausador As New Business.CATAgentesCausadores
    Public CATPartesCorpoList As New List(Of Business.CATPartesCorpo)
    Public CATAgenteCausadorList As New List(Of Business.CATAgentesCausadores)
    ''' <summary>
    ''' Kept apart from the main lists, and like every list here starts empty on each new form.
    ''' </summary>
    Public CATPartesCorpoUPDATEList As New List(Of Business.CATPartesCorpo)
    Public CATAgenteCausadorUPDATEList As New List(Of Business.CATAgentesCausadores)
    ''' <summary>
    ''' All four flags start False on every new form.
    ''' </summary>
    Public AlterarParteCorpo As Boolean = False
    Public AlterarAgenteCausador As Boolean = False
    Public IncluirNaAlteracaoParteCorpo As Boolean = False
    Public IncluirNaAlteracaoAgenteCausador As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form's cleanup still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
