' Validates the payroll calculation form before a calculation starts, and provides helpers that
' narrow the employee, section and item selections, log the calculation summary to a text file and
' lock the form while work runs. The click handler runs its checks in a fixed order (employee,
' incorporation period, item filter, calculation type, dates, advance item, COVID-19 decision) and
' stops at the first failure or "No" answer. Only when every check passes does it clear Incorpora
' and hand off to BtCalculoClick. The selection helpers read filters saved under this form's Name
' and write their results into form-level fields.
Imports Business
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Windows.Forms

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region " Public "
#End Region

#Region " Private "
#End Region

#Region " Properties "
#End Region

#Region " Parameters "
#End Region

#Region " Constructors "
#End Region

#Region " Overridable methods "
#End Region

#Region " Methods "
    Private Sub CalcularButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcularButton.Click
        ' With "all" checked and an employee code typed, the user confirms calculating everyone
        ' from that employee onward. Answering No unchecks "all" and aborts. VB's And evaluates
        ' both operands, but they are only text comparisons.
        If todosCheckBox.Checked = True And funcionarioTextBox.Text <> "" Then
            If MsgBox("Deseja calcular todos os funcionários a partir do " + funcionarioTextBox.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                todosCheckBox.Checked = False
                Exit Sub
            End If
        ElseIf funcionarioTextBox.Text <> "" And nomeTextBox.Text = "" Then
            ' A typed code whose name field stayed empty is treated as an employee that was not
            ' found.
            MsgBox("Funcionário não encontrado!", vbInformation)
            Exit Sub
        End If

        ' If either field is blank, both are reset to the current competence, so a lone year or
        ' month the user typed is discarded.
        If AnoIncorpTextBox.Text = "" Or MesIncorpTextBox.Text = "" Then
            AnoIncorpTextBox.Text = [Shared].Ano
            MesIncorpTextBox.Text = [Shared].Mes
        End If

        ' The year must be numeric and have at least four characters, and the month must be numeric.
        If AnoIncorpTextBox.Text.Length < 4 Or Not IsNumeric(AnoIncorpTextBox.Text) Then
            MsgBox("Ano de incorporação incorreto!", vbInformation)
            AnoIncorpTextBox.Focus()
            Exit Sub
        End If

        If Not IsNumeric(MesIncorpTextBox.Text) Then
            MsgBox("Mês de incorporação incorreto!", vbInformation)
            MesIncorpTextBox.Focus()
            Exit Sub
        End If

        ' Incorporating from any period other than the current competence needs a payroll movement
        ' to incorporate from. When the year and month equal [Shared].Ano and [Shared].Mes, the
        ' movement field may stay empty.
        If CDbl(AnoIncorpTextBox.Text) <> [Shared].Ano Or CDbl(MesIncorpTextBox.Text) <> [Shared].Mes Then
            If MovtoIncorpTextBox.Text = "" Then
                MsgBox("Informe o movimento da folha que irá incorporar!", vbInformation)
                MovtoIncorpTextBox.Focus()
                Exit Sub

            End If

        End If

        ' Items saved in the selection filter for this form are the ones excluded from the
        ' calculation. The user is told how many there are and may cancel.
        Dim dt As List(Of SelecaoItem) = (New SelecaoItemBusiness).List(Me.Name)
        Dim listItensNaoCalcular As List(Of Integer) = dt.Select(Function(x) x.Item).ToList

        If listItensNaoCalcular.Count > 0 Then
            If MsgBox(listItensNaoCalcular.Count & " itens não serão calculados devido ao filtro no botão seleção. Deseja continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' An empty type code and a code whose description lookup left the description blank are
        ' both rejected with the same message.
        If Me.tipoCalculoTextBox.Text = "" Then
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information)
            tipoCalculoTextBox.Focus()
            Exit Sub
        ElseIf Me.tipoCalculoTextBox.Text <> "" And tipoCalculoDescricaoTextBox.Text = "" Then
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information)
            tipoCalculoTextBox.Focus()
            Exit Sub
        End If

        If Me.dataPagamentoTextBox.Text = "" Or Me.dataFechamentoTextBox.Text = "" Then
            MsgBox("Favor informar á Data de Pagamento e a Data de Fechamento para realizar o Cálculo do funcionário(s)!", MsgBoxStyle.Information)
            dataPagamentoTextBox.Focus()
            Exit Sub
        Else
        End If

        ' Calculation type 11 (salary advance) additionally requires an advance item whose
        ' description was resolved.
        If Me.tipoCalculoTextBox.Text = "11" Then

            If Me.itemAdiantamentoTextBox.Text = "" Then
                MsgBox("Para cálculo de adiantamento salarial é obrigatório selecionar um item com Classificação 19.", vbInformation)
                itemAdiantamentoTextBox.Focus()
                Exit Sub
            End If

            If Me.itemAdiantamentoDescricaoTextBox.Text = "" Then
                MsgBox("Item de Adiantamento salarial inválido.", MsgBoxStyle.Information)
                itemAdiantamentoTextBox.Focus()
                Exit Sub
            End If
        End If

        covid19 = (New CalculoBusiness).LeiCovid19()

        ' Only the values 0 and 3 trigger the warning. Any other value proceeds without asking.
        If covid19 = 0 Or covid19 = 3 Then

            If MsgBox("Atenção, necessário decisão sobre a Lei Complementar Nº 173/2020, " +
                      "acessando o item '9.13 - COVID19' no menu Utilitários. Ao continuar, " +
                      "NÃO serão aplicadas as alterações previstas em lei. Deseja continuar sem decidir?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        ' Incorpora is reset on every run before control passes to BtCalculoClick.
        Incorpora = ""

        BtCalculoClick()

    End Sub

    Sub SelecaoFuncionarios()
        Try
            ' A non-empty saved filter keeps only employees whose Codigo is in it. Otherwise, if
            ' funcionariosNaoSelecionadosList is set, only nonzero codes found in that list are
            ' kept. On an exception funcionarioList is left as it was, because it is assigned
            ' last.
            Dim localListItens = (New SelecaoFuncionarioBusiness).List(Me.Name)
            Dim listItens As List(Of Integer) = localListItens.Select(Function(x) x.Chapa).ToList

            If listItens.Count > 0 Then
                funcionarioList = funcionarioList.Where(Function(x) listItens.Contains(x.Codigo) = True).ToList
            ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
                funcionarioList = funcionarioList.Where(
                    Function(x)
                        Return x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True
                    End Function).ToList
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub SelecaoSecoes()
        ' The selection is built once and reused until the field is set back to Nothing. An empty
        ' filter produces an empty list, not Nothing, so it is not reloaded. Intersecting with
        ' secaoList drops saved codes that no longer exist.
        If secoesSelecionadas Is Nothing Then
            Dim localListitens = (New SelecaoSecaoBusiness).List(Me.Name)
            Dim listitens As List(Of Integer) = localListitens.Select(Function(x) x.Codigo).ToList

            secoesSelecionadas = (From n In secaoList
                             Where listitens.Contains(n.Codigo) = True
                             Select n.Codigo).ToList
        End If
    End Sub

    Sub SelecaoItens()
        ' Same caching and intersection as SelecaoSecoes, applied to itemList and the saved item
        ' filter.
        If itensSelecionados Is Nothing Then
            Dim localListitens = (New SelecaoItemBusiness).List(Me.Name)
            Dim listitens As List(Of Integer) = localListitens.Select(Function(x) x.Item).ToList

            itensSelecionados = (From n In itemList
                             Where listitens.Contains(n.Codigo) = True
                             Select n.Codigo).ToList
        End If
    End Sub

    Sub LogResumoCalculo()
        'Cria o diretório do arquivo txt e o próprio arquivo
        Dim caminho As String = ""
        ' The path is C:\LogResumoCalculo\<Ano>-<month name>\<calculation type
        ' description>\calculo.txt. For example, Mes 3 adds "Março\". A month outside 1 to 12 adds
        ' no month folder, so the description follows the hyphen directly.
        caminho = "C:\LogResumoCalculo\" & ([Shared].Ano & "-")

        If [Shared].Mes = 1 Then
            caminho += "Janeiro\"
        ElseIf [Shared].Mes = 2 Then
            caminho += "Fevereiro\"
        ElseIf [Shared].Mes = 3 Then
            caminho += "Março\"
        ElseIf [Shared].Mes = 4 Then
            caminho += "Abril\"
        ElseIf [Shared].Mes = 5 Then
            caminho += "Maio\"
        ElseIf [Shared].Mes = 6 Then
            caminho += "Junho\"
        ElseIf [Shared].Mes = 7 Then
            caminho += "Julho\"
        ElseIf [Shared].Mes = 8 Then
            caminho += "Agosto\"
        ElseIf [Shared].Mes = 9 Then
            caminho += "Setembro\"
        ElseIf [Shared].Mes = 10 Then
            caminho += "Outubro\"
        ElseIf [Shared].Mes = 11 Then
            caminho += "Novembro\"
        ElseIf [Shared].Mes = 12 Then
            caminho += "Dezembro\"
        End If

        caminho += tipoCalculoDescricaoTextBox.Text

        Dim arquivo As String = caminho + "\calculo.txt"
        'caso o subdiretório já exista, o arquivo calculo.txt existente é excluído para ser criado novamente
        If Not Directory.Exists(caminho) Then
            Directory.CreateDirectory(caminho)

        Else
            Dim arquivos() As String

            ' An existing calculo.txt in the folder is deleted so that each calculation's log
            ' replaces the previous one.
            arquivos = Directory.GetFiles(caminho, "calculo.txt")

            If arquivos.Length > 0 Then
                File.Delete(arquivos(0))

            End If
        End If

        'cria o arquivo
        Dim fs As FileStream = File.Create(arquivo)
        ' The stream is closed at once so that the StreamWriter below can open the same file.
        fs.Close()

        'Escreve o resumo do cálculo dentro do arquivo texto
        If File.Exists(arquivo) Then
            Try
                ' Append mode writes to a file that has just been created empty, so the file holds
                ' only the current contents of calculoTextBox.
                Using arq As StreamWriter = New StreamWriter(arquivo, True)
                    arq.WriteLine(calculoTextBox.Text)
                End Using
            Catch ex As Exception
                ' Only errors while writing are caught here. Directory and file creation above run
                ' outside the Try.
                MsgBox("ERRO AO ESCREVER DENTRO DO ARQUIVO TXT!", vbInformation, "LogResumoCalculo")
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Trava(True) disables the whole form and shows the wait cursor, enabling lblF and tempoLabel.
    ''' Trava(False) re-enables the form and restores the arrow cursor.
    ''' </summary>
    Sub Trava(ByVal tr As Boolean)

        Me.Enabled = Not (tr)
        If (tr = True) Then
            Me.Cursor = Cursors.WaitCursor
            lblF.Enabled = True
            tempoLabel.Enabled = True
        Else
            Me.Cursor = Cursors.Arrow
        End If


    End Sub

#End Region

#Region " Shortcuts "
#End Region

End Class

#Region " Arranged classes "
#End Region

#Region " Public enums "
#End Region
