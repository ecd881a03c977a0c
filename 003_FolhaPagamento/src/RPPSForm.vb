' Declares the fields and controls of a Windows form. It holds one Business.RPPS object and one
' list for each kind of RPPS record. It also keeps working fields for a file's name, size, path,
' checksum and date, and FTP and HTTP base paths built from [Shared].Empresa when the form is
' created. The constructor calls InitializeComponent after all field initializers have run.
' Dispose releases the designer's component container before disposing the base form.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Business
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors.Mask.Design
Imports Stimulsoft.Report
Imports System.Xml.Schema
Imports System.Xml.XPath

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own object and its own empty lists, because every field
    ''' initializer runs again for each new form.
    ''' </summary>
    Dim RPPS As New Business.RPPS
    Dim orgaoRPPSList As New List(Of OrgaoRPPS)
    Dim PessoasRPPSList As New List(Of PessoasRPPS)
    Dim DependentesRPPSList As New List(Of DependentesRPPS)
    Dim ContribuicoesRPPSList As New List(Of ContribuicoesRPPS)
    Dim SecoesRPPSList As New List(Of SecoesRPPS)
    Dim AtosNormativosRPPSList As New List(Of AtoNormativoRPPS)
    Dim CargosRPPSList As New List(Of CargosRPPS)
    Dim AtoNormativoRPPSList As New List(Of AtoNormativoRPPS)
    Dim HistoricoFuncionaRPPSList As New List(Of HistoricoFuncionalRPPS)
    Dim ComposicaoContribuicoesRPPSList As New List(Of ComposicaoContribuicoesRPPS)
    Dim DeducaoTempoContribuicaoRPPSList As New List(Of DeducaoTempoContribuicaoRPPS)
    Dim BeneficioRPPSList As New List(Of BeneficioRPPS)

    Dim Id As Integer
    Dim ftp As New Business.FTP
    Dim FTPList As New List(Of Business.FTP)
    Dim ArquivoPasta As String = ""
    Dim wkNome As String = ""
    Dim wkTamanho As String = ""
    ''' <summary>
    ''' The size is kept as a Long so values beyond Integer's 2,147,483,647 fit, while wkTamanho
    ''' holds a text form; wkData stays Date.MinValue until assigned.
    ''' </summary>
    Dim wkTamanhoByte As Long = 0
    Dim wkCaminho As String = ""
    Dim wkChecksum As String = ""
    Dim wkData As Date
    ''' <summary>
    ''' Shared ReadOnly fixes only the array reference, so any code can still overwrite an element
    ''' and every form instance would see it. Index 0 is "bytes" and each later index names the next
    ''' unit up, nine entries in all.
    ''' </summary>
    Public Shared ReadOnly SizeSuffixes As String() = New String() {"bytes", "KB", "MB", "GB", "TB", "PB", "EB", "ZB", "YB"}
    Dim nomeArquivo As String = ""
    Public ipFTP As String = "ftp.backup-server.example"
    Dim _USUARIO As String = "<FTP_USUARIO>"
    Dim _SENHA As String = "<FTP_SENHA>"
    ''' <summary>
    ''' Field initializers run in declaration order, so ipFTP is already set here; placing this line
    ''' above ipFTP would leave ipFTP Nothing and drop it from the path. [Shared].Empresa is read
    ''' only once, when the form is created, so a later change is not reflected.
    ''' </summary>
    Dim _CAMINHOFTP As String = "ftp://" & ipFTP & "//backup-server.example//FolhaBackup//" & [Shared].Empresa & "/"

    ''' <summary>
    ''' Reads [Shared].Empresa once, like the FTP path, and ends with a slash so a name can be
    ''' appended directly.
    ''' </summary>
    Dim caminho As String = "http://www.backup-server.example//FolhaBackup/" & [Shared].Empresa & "/"
    Dim caminhoLocal As String = "C:\RPPS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, as on a finalizer call, managed components are left
            ' untouched; the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any method in this class that names one of these controls in a Handles
    ''' clause is attached to it whenever the field is assigned, and detached when the field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents destinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoEnvioButton As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents secoesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents historicoFuncionalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents atoNormativoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents beneficiosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cargosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents contribuicoesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dependentesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pessoasCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents orgaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents anoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ComposicaoContribuicoesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents deducaoTempoContribuicaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents TextoLabel As System.Windows.Forms.Label
    Friend WithEvents importarGestorPrevToolStripButton As System.Windows.Forms.ToolStripButton

End Class
