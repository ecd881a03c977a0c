Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManadForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Base disposal sits in Finally so it still runs if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not when the
            ' finalizer runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SessentaUmRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Holds the destination folder path for the generated file.
    ''' </summary>
    Friend WithEvents DestinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BuscarDestinoButton As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnoIniTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MesIniTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AnoFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MesFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TelEmpresaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataServicoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NomeEmpresaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

#Region "Global Variables"

    ' Variáveis de exemplo para layout do arquivo Manad

    Dim Informar As Integer
    Dim CodigoFinalidade As Integer
    ' Código da finalidade (num(1, 0)): poderá ser preenchido com os seguintes valores: 1: Folha de Pagamento; 2: Recibo de Adiantamento; 3: Recibo de Férias; 4: Rescisão Contratual. Pode ser gerado mais de um arquivo com finalidades distintas
    Dim CodigoLeiaute As Integer
    ' Código do leiaute (num(3, 0)): preencher com o valor da versão do
    ' leiaute. Ex: versão do código do leiaute (atual 1.04, levando-se em
    ' consideração as versões desse leiaute já publicadas), código = 104
    Dim Ind_Centr As Integer
    ' Indicador da Centralização da Escrituração (num(1, 0)):
    ' - 0 = Não
    ' - 1 = Sim
    Dim DataInicial As String
    ' Data Inicial (alfanumérico(8)): Formato: ddmmaaaa
    Dim DataFinal As String
    ' Data Final (alfanumérico(8)): Formato: ddmmaaaa
    Dim Ind_Ed As Integer
    ' Indicador de Edição (informação para uso interno):
    ' - 1 grupo - Dados Gerais da Folha de Pagamento (Códigos 0000
    ' a 0020 e 9000 a 9999)
    ' - 2 grupos - Folha de Pagamento por estabelecimento (Códigos 0150
    ' e 0165) e/ou Informações dos Contribuintes do PIS (Código 0300)
    ' - 3 grupos - Rubricas utilizadas na Folha de Pagamento (Códigos 0070 a 0117)
    Dim Ind_Mov As Integer = 0
    ' Indicador do tipo de movimento:
    ' - 0 = Arquivo sem movimento (sem livro digital) - apenas o registro 0000
    ' - 1 = Arquivo com movimento
    ' - 2 = Arquivo digital contendo documentos ilegíveis ou ilegíveis, referente ao movimento do mês, conforme o Código Civil, art. 1.194. O documento poderá ser formado por páginas não contíguas, mas obrigatoriamente deve ter sequência cronológica.
    Dim Emp_Tec As String
    ' Nome do responsável técnico (alfanumérico(120)): responsável pelas informações
    Dim CargoEmp As String
    ' Cargo do responsável pela empresa (alfanumérico(50))
    Dim Dt_ini_Serv_inf As String
    ' Data inicial a que se refere a movimentação de pessoal (alfanumérico(08))
    Dim Dt_fim_Serv_inf As String
    ' Data final a que se refere a movimentação de pessoal (alfanumérico(08))
    Dim CnpjEmp As Integer
    ' CNPJ da empresa (alfanumérico(14))
    Dim CPFEmp As Integer
    ' CPF do responsável pela empresa (alfanumérico(11))
    Dim FoneEmp As String
    ' Nº do telefone da empresa (alfanumérico(11))
    Dim FaxEmp As String
    ' Nº do fax da empresa (alfanumérico(11))
    Dim emailEmp As String
    ' email da empresa (alfanumérico(100))
    Dim Qtd_Lin_0 As Integer = 0
    ' Quantidade total de linhas do bloco 0 (num())
    Dim Ind_Esc As String
    ' Indicadores do mês de escrituração (alfanumérico(02)) –meses abreviados - JA FEB MA AB MA JU JL AG SE OU NO DE */
    Dim Cod_CTA As String

    ' Lista de servidores selecioneados na folha de pagamento

    Private funcionariosSelecionados As IEnumerable(Of Integer)

    ' Lista de funcionarios e autonomos

    Dim trabalhadorList As New List(Of Business.Funcionario)
    ''' <summary>
    ''' Employees and self-employed workers are held apart so either group, or both, can be chosen
    ''' with the radio buttons below.
    ''' </summary>
    Dim funcionariosList As New List(Of Business.Funcionario)
    Dim autonomosList As New List(Of Business.Funcionario)

    Private itensList As New List(Of Business.Item)

    ' variaveis relativa Dados da empresa de serviços
    Dim empresa As New Business.Manad

    ' variaveis dos dados das autoridades/responsaveis pela empresa
    Private responsavelInformacoes As New List(Of ResponsavelInformacoesEletronica)


    ' variavel para determinar se o resultado da query do período está correto
    Dim result As Boolean

    ''' <summary>
    ''' The period bounds are kept as separate year and month integers, one pair each for the start
    ''' and the end of the period.
    ''' </summary>
    Dim AnoIni As Integer
    Dim MesIni As Integer
    Dim AnoFim As Integer
    Dim MesFim As Integer

    ' contadores
    Dim countB0 As Integer = 0
    ''' <summary>
    ''' The per-block record counters all start at zero for each new instance of the form.
    ''' </summary>
    Dim countB50 As Integer = 0
    Dim countB9 As Integer = 0
    Dim countK001 As Integer = 0
    Dim countK50 As Integer = 0
    Dim countK100 As Integer = 0
    Dim countK150 As Integer = 0
    Dim countK200 As Integer = 0
    Dim countK250 As Integer = 0
    Dim countK300 As Integer = 0
    Dim countK990 As Integer = 0
    Dim count9900 As Integer = 0

    Dim tipodecalculo As String

    ''' <summary>
    ''' Starts False on every new form, so a fresh screen begins with no inconsistency recorded.
    ''' </summary>
    Dim inconsis As Boolean = False
    ''' <summary>
    ''' The log starts with a header and a separator line joined by vbCrLf, the Windows line break,
    ''' so entries appended later begin on their own line.
    ''' </summary>
    Dim inconsisText As String = "LOG DE INCONSISTENCIAS DO GERADOR DE ARQUIVO MANAD:" + vbCrLf + _
    "__________________________________________________________________"


#End Region

    ''' <summary>
    ''' InitializeComponent builds every control declared above, so no control may be touched before
    ''' this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
