Imports Business
Imports FolhaPagamento.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports FolhaPagamento.EnumHelper

Partial Public Class LancamentosFaltasForm
    Inherits System.Windows.Forms.Form

#Region "Atributos"

    ' Estado de edição do form

    ' Atributos

    'Criando objeto para ser utilizado no formulário 

#End Region

#Region "Controles"

#End Region

#Region "Métodos"

    'Verifica se o formulario ja esta aberto
    Public Function VerificaAbertura()
        ' Also True when the only open instance is this form itself.
        If Application.OpenForms.OfType(Of LancamentosFaltasForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub LancamentosFaltasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Para o form iniciar normalmente
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' Centralizando o form
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        ' Trazendo o form para frente
        Me.Activate()
        ' Enable visual styles.
        Application.EnableVisualStyles()

        'Desabilita atalhos das caixas de hora
        horaInicioTextBox.ShortcutsEnabled = False
        ' With shortcuts off, clipboard shortcuts cannot paste text into the hour boxes.
        horaRetornoTextBox.ShortcutsEnabled = False

        'Exibe dados para edição
        faltas = (New FaltasBusiness).GetFirst()
        ' GetFirst can return Nothing, which Carregar ignores, leaving the form empty.
        Carregar(faltas)

        'Desabilita contorno
        principalFrame2.Enabled = False

        'Trava o formulário
        Trava(Botoes.Inicio)
    End Sub

    Public Sub Carregar(ByVal faltas As Faltas)

        ' When no record is passed the form is left as it was.
        If Not faltas Is Nothing Then
            ' Passando o dado para o formulário
            codigoTextBox.Text = faltas.Codigo
            ' Values before editing are kept so changes can be detected later.
            codigoAnt = faltas.Codigo
            Digito = faltas.Digito
            dataInicioTextBox.Text = faltas.Inicio
            inicioAnt = faltas.Inicio
            ' Retorno is nullable, so a record without a return date shows an empty box.
            dataRetornoTextBox.Text = If(faltas.Retorno.HasValue, CStr(faltas.Retorno.Value), "")

            'Passando dados para o formulário para dias afastado aposentado
            If faltas.Dias Is Nothing Then
                diasTextBox.Text = ""
            Else
                diasTextBox.Text = faltas.Dias
            End If

            horaInicioTextBox.Text = faltas.HoraInicio
            horaRetornoTextBox.Text = faltas.HoraRetorno

            ' Hours are marked required only when the day count is exactly "0" and both hour boxes
            ' are empty; a missing day count shows "" and gets no asterisk.
            If diasTextBox.Text = "0" And horaInicioTextBox.Text = "" And horaRetornoTextBox.Text = "" Then
                horaInicioLabel.Text = "Hora Início" + "*"
                horaRetornoLabel.Text = "Hora Retorno" + "*"
            Else
                horaInicioLabel.Text = "Hora Início"
                horaRetornoLabel.Text = "Hora Retorno"
            End If

            horaTextBox.Text = faltas.Horas
            ' TipoFalta is stored 1-based and the combo is 0-based, so type 3 selects the third
            ' item (index 2).
            tipoFaltaComboBox.SelectedIndex = faltas.TipoFalta - 1
            ' Keeps the type code as the first two characters of the item text, so every item must
            ' start with a number; with no selection the empty text cannot be converted to
            ' Integer.
            tipoFaltaAnt = Mid(tipoFaltaComboBox.Text, 1, 2)
            If faltas.Especificacao = "" Then
                especificacaoComboBox.SelectedIndex = -1
            Else
                especificacaoComboBox.Text = faltas.Especificacao
            End If

            ' Passando o profissional de saúde
            If faltas.IdProfissionalSaude Is Nothing Then
                medicoTextBox.Text = ""
            Else
                medicoTextBox.Text = faltas.IdProfissionalSaude
            End If

            codigoPrimarioTextBox.Text = faltas.CID

            ' " - " is the value that means there is no primary CID description, so it is shown as
            ' empty.
            If faltas.NomeCID = " - " Then
                descricaoPrimarioTextBox.Text = ""
            Else
                descricaoPrimarioTextBox.Text = faltas.NomeCID
            End If

            codigoSecundarioTextBox.Text = faltas.CID1

            ' Same rule for the secondary CID description.
            If faltas.NomeCid1 = " - " Then
                descricaoSecundarioTextBox.Text = ""
            Else
                descricaoSecundarioTextBox.Text = faltas.NomeCid1
            End If

            ' Vacation, leave bonus, year-end salary and length of service are stored 1-based like
            ' the type, and Nothing clears the selection.
            If faltas.Ferias Is Nothing Then
                feriasComboBox.SelectedIndex = -1
            Else
                feriasComboBox.SelectedIndex = faltas.Ferias - 1
            End If
            If faltas.LicencaPremio Is Nothing Then
                licencaPremioComboBox.SelectedIndex = -1
            Else
                licencaPremioComboBox.SelectedIndex = faltas.LicencaPremio - 1
            End If
            If faltas.DecimoTerceiro Is Nothing Then
                salarioComboBox.SelectedIndex = -1
            Else
                salarioComboBox.SelectedIndex = faltas.DecimoTerceiro - 1
            End If
            If faltas.Adicional Is Nothing Then
                tempoServicoComboBox.SelectedIndex = -1
            Else
                tempoServicoComboBox.SelectedIndex = faltas.Adicional - 1
            End If

            observacaoTextBox.Text = faltas.Observacao
            ' Reloads every absence of this employee code for the grid.
            faltasList = (New FaltasBusiness).GetFaltas(faltas.Codigo)
            ' The list is sorted by start date in memory, newest first, before it is bound.
            faltasList = faltasList.OrderByDescending(Function(x) x.Inicio).ToList
            ' Clears any column sort left on the grid so it shows the list in the order set above.
            Me.lancamentoGridView.ClearSorting()
            Me.lancamentoGridControl.DataSource = Me.faltasList
            Me.lancamentoGridControl.RefreshDataSource()
            Me.lancamentoGridView.FocusedRowHandle = RANDLE
        End If

    End Sub

    Private Sub Trava(ByVal botao As Botoes)
        If botao = Botoes.Editar Then
        End If
        ' Trava os controles do formulário
        Utils.Trava(botoesToolStrip, botao, principalFrame1, Nothing)
    End Sub

#End Region

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' With Funcionario = 1 the whole panel and the grid are cleared and only the header stays
        ' enabled, so a new employee code is entered first.
        If Funcionario = 1 Then
            ' Indica modo de edição
            operacao = OperacaoNet.Novo
            ' Mudando para modo de edição
            'Função que trava os botões
            Trava(Botoes.Editar)
            'Função que limpa os campos
            Utils.Limpar(principalPanel, Nothing)
            'Limpa grid associação
            Me.lancamentoGridControl.DataSource = Nothing
            'Desabilita botão funcionário
            Me.funcionarioButton.Enabled = False
            'Desabilita conteudo
            Me.principalFrame.Enabled = False
            'Habilita cabeçalho
            Me.principalFrame2.Enabled = True
            ' Foco no codigoTextBox
            codigoTextBox.Focus()
            ' Keeps the ordinary new-absence path below from also running.
            Exit Sub
        End If
        ' Indica modo de edição
        operacao = OperacaoNet.Novo
        ' Mudando para modo de edição
        'Função que trava os botões
        Trava(Botoes.Editar)
        'Função que limpa os campos
        Limpar()
        'Desabilita botão funcionário
        Me.funcionarioButton.Enabled = False
        'Habilita conteudo
        Me.principalFrame.Enabled = True
        'Habilita cabeçalho
        Me.principalFrame2.Enabled = True

        ' Foco no Codigo
        If faltas Is Nothing Then
            ' With no record loaded there is no employee, so entry starts at the code.
            codigoTextBox.Focus()
        Else
            ' Foco no dataInicioTextBox
            dataInicioTextBox.Focus()
        End If

    End Sub

    'Rotina para limpar campos
    Public Sub Limpar()
        ' Função que limpa os campos
        Utils.Limpar(funcionarioGroupBox, Nothing)
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        ' Editing needs a loaded employee code.
        If codigoTextBox.Text = "" Then
            MsgBox("Selecione um funcionário para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Salvando modo de edição
        operacao = OperacaoNet.Alteracao
        'Função que trava os botões
        Trava(Botoes.Editar)
        'Desabilita botão funcionário
        Me.funcionarioButton.Enabled = False
        'Habilita cabeçalho
        Me.principalFrame2.Enabled = True

        'Variaveis para verificação de alteração
        codigoAnt = CType(codigoTextBox.Text, Integer)
        ' Month and year of start and return are kept for comparison after editing. The start box
        ' must hold a date valid in the current culture, or CType fails; an empty return gives 0.
        MesInicioAnt = Month(CType(dataInicioTextBox.Text, Date))
        AnoInicioAnt = Year(CType(dataInicioTextBox.Text, Date))
        MesRetornoAnt = If(IsDate(dataRetornoTextBox.Text), Month(CType(dataRetornoTextBox.Text, Date)), 0)
        AnoRetornoAnt = If(IsDate(dataRetornoTextBox.Text), Year(CType(dataRetornoTextBox.Text, Date)), 0)

        ' Foco no dataInicioTextBox
        dataInicioTextBox.Focus()

    End Sub

End Class
