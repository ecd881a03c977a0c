' Defines the fields of a Windows Forms window: a toolbar of record and file buttons, ten numbered
' check boxes, a year picker, a folder path box with its browse dialog, code and name boxes for
' two people, and a progress bar. Beside the controls it keeps one Business.SISCAA object, nine
' typed lists (one per record type) and an integer Id, all held for the life of the form. The
' constructor must build the controls before any of these control fields is used.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SISCAAForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses;
    ''' each field stays Nothing until the constructor builds the controls.
    ''' </summary>
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents abrirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The two-digit suffixes 01 to 10 number the ten options in order, and each option has a
    ''' matching list below except the tenth pair, which shares its type name pattern with the last
    ''' two lists.
    ''' </summary>
    Friend WithEvents pensaoEmendaCheckBox04 As System.Windows.Forms.CheckBox
    Friend WithEvents pensaoCheckBox03 As System.Windows.Forms.CheckBox
    Friend WithEvents tempoDeterminadoCheckBox02 As System.Windows.Forms.CheckBox
    Friend WithEvents concursoPublicoCheckBox01 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aposentadoriaEmendaCheckBox06 As System.Windows.Forms.CheckBox
    Friend WithEvents aposentadoriaCheckBox05 As System.Windows.Forms.CheckBox
    Friend WithEvents complementacaoCheckBox08 As System.Windows.Forms.CheckBox
    Friend WithEvents reformaTransferenciaCheckBox07 As System.Windows.Forms.CheckBox
    Friend WithEvents baixarConcursoPublicoCheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents baixaTempoDeterminadoCheckBox09 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ajudaLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents caminhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents xmlEnvioButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its name this is a DateTimePicker, so a year is read from its Value as a DateTime,
    ''' not from a Text string.
    ''' </summary>
    Friend WithEvents anoTextBox As System.Windows.Forms.DateTimePicker
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents codigoElaboradorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nomeResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeEleboradorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' This control comes from the DevExpress XtraEditors library, so the project must reference
    ''' that library to build.
    ''' </summary>
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' One SISCAA object is created with each form and kept for its whole lifetime.
    ''' </summary>
    Private SisCAA As New Business.SISCAA

    ''' <summary>
    ''' Each of the nine lists is created empty when the form is constructed, so code reading one
    ''' sees an empty list rather than Nothing unless it is reassigned.
    ''' </summary>
    Private concursoPublicoSISCAAList As New List(Of ConcursoPublicoSISCAA)
    Private tempoDeterminadoSISCAAList As New List(Of TempoDeterminadoSISCAA)
    Private pensaoSISCAAList As New List(Of PensaoSISCAA)
    Private pensaoEmendaSISCAAList As New List(Of PensaoEmendaSISCAA)
    Private aposentadoriaSiSCAAList As New List(Of AposentadoriaSISCAA)
    Private reformaTransfrenciaSISCAAList As New List(Of ReformaTransferanciaSISCAA)
    Private complementacaoAposentadoriaPensaoSISCAAList As New List(Of ComplementacaoAposentadoriaPensaoSISCAA)
    Private baixaTempoDeterminadoSISCAAList As New List(Of BaixaTempoDeterminadoSISCAA)
    Private baixaConcursoPublicoSISCAAList As New List(Of BaixaConcursoPublicoSISCAA)

    ''' <summary>
    ''' Starts at 0 as an Integer default until code assigns it.
    ''' </summary>
    Private Id As Integer

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class release the window handle even if disposing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and the
            ' Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
