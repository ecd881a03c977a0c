' Gathers the data for an actuarial export and shows it before export. Loading the form only warns
' when the logged month is not 12. The query button first looks for spouse birth dates of
' 01/01/1900 and can null them. It then fetches active insured workers, retirees, pensioners and
' representative data from AtuarialBusiness, sharing one progress bar and status label. The
' results go into form-level fields, are filtered to positive amounts and bound to grids, and the
' export button is enabled only when at least one list has rows.
Imports Business
Partial Public Class AtuarialForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the application's open forms contain any AtuarialForm, which includes this
    ''' instance once it is shown; the If only turns the Any() result into the return value.
    ''' </summary>
    Function VerificaAbertura()

        Dim formulario = (From f In System.Windows.Forms.Application.OpenForms.OfType(Of AtuarialForm)()
                         Select f).Any()

        If formulario = True Then
            Return True
        End If

        Return False

    End Function

    Private Sub AtuarialForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The month is compared as text against "12", so any other month only raises this warning,
        ' and loading continues either way.
        If [Shared].Mes.ToString() <> "12" Then
            MsgBox("As informações que serão geradas para o cálculo atuarial tem como referência a competência logado. Portanto é recomendado que os dados sejam gerados no mês de Dezembro do ano em que se deseja gerar as informações!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub consultarButton_Click(sender As System.Object, e As System.EventArgs) Handles consultarButton.Click

        Dim errosEncontrados As Integer

        ' The count comes from the business layer; per the message below, it is the number of
        ' spouse records dated 01/01/1900.
        errosEncontrados = New FuncionarioBusiness().VerificaDtNasConj()

        If errosEncontrados > 0 Then

            If MsgBox("Foram encontrados " & errosEncontrados & " registros de cônjuges com data de nascimento '01/01/1900'." + vbNewLine + vbNewLine +
                      "Alguma conversão de dados efetuada anteriormente pode ter gerado esta data ao invés de valor nulo. " +
                      "Caso essa quantidade de registros com a data mencionada, realmente esteja incorreta, é recomendado permitir que o sistema faça uma manutenção no banco de dados!" + vbNewLine +
                      "Deseja que o sistema corrija essa informação alterando os registros em que constam essa data para nulo? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                ' A False result from the correction aborts the whole query before anything is
                ' loaded, while answering No skips the correction and the query goes on with the
                ' dates unchanged.
                If New FuncionarioBusiness().AlteraDtNasConj() Then
                    MsgBox("Registros alterados com sucesso. O sistema dará continuidade na geração dos dados!", MsgBoxStyle.Information)
                Else
                    Exit Sub
                End If

            End If

        End If

        informacaoLabel.Text = "Consultando informações dos ativos para exportação..."

        ' Each list is fetched by a fresh AtuarialBusiness instance in sequence, and all of them
        ' report through the same progress bar, so the label text is set before each call to tell
        ' the user which stage is running.
        ativos = New AtuarialBusiness().GetSeguradosAtivos(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos aposentados para exportação..."

        aposentados = New AtuarialBusiness().GetAposentados(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos pensionistas para exportação..."

        pensionistas = New AtuarialBusiness().GetPensionistas(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações Dados dos Representantes para exportação..."

        dadosRepresentantes = New AtuarialBusiness().GetDadosRepresentantes(atuarialProgressBar)
        ' Add runs on each query that reaches this point, so the list gains one entry per click.
        dadosRepresentantesList.Add(dadosRepresentantes)

        Carregar(dadosRepresentantes)

        ' With the box unchecked, active workers whose monthly pay is not above zero are dropped;
        ' for example, pays of 0 and 1500 leave only the 1500 record, while a checked box keeps
        ' both.
        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            ativos = ativos.Where(Function(x) x.RemuneracaoMensal > 0).ToList
        End If

        ' Retirees and pensioners are always limited to positive benefit values, whatever the
        ' checkbox state.
        aposentados = aposentados.Where(Function(x) x.ValorAposentadoria > 0).ToList
        pensionistas = pensionistas.Where(Function(x) x.ValorBeneficio > 0).ToList

        ' A grid is rebound only when its list has rows, so an empty result leaves that grid's
        ' previous data source in place.
        If ativos IsNot Nothing AndAlso ativos.Count > 0 Then
            ativosGridControl.DataSource = ativos
        End If

        If aposentados IsNot Nothing AndAlso aposentados.Count > 0 Then
            aposentadosGridControl.DataSource = aposentados
        End If

        If pensionistas IsNot Nothing AndAlso pensionistas.Count > 0 Then
            pensionistasGridControl.DataSource = pensionistas
        End If

        ' Export is enabled when any of the three lists has rows and disabled only when all three
        ' are empty.
        If (ativos IsNot Nothing AndAlso ativos.Count > 0) Or (aposentados IsNot Nothing AndAlso aposentados.Count > 0) Or (pensionistas IsNot Nothing AndAlso pensionistas.Count > 0) Then
            informacaoLabel.Text = "Informações prontas para serem exportadas"
            exportarButton.Enabled = True
        Else
            informacaoLabel.Text = "Não foram encontrados registros para exportação"
            exportarButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Copies each representative field into its textbox; when dados is Nothing, every textbox
    ''' keeps whatever it held before.
    ''' </summary>
    Private Sub Carregar(ByVal dados As Business.DadosRepresentantes)

        'Dados preefeitura
        If dados IsNot Nothing Then
            cpfEnteTextBox.Text = dados.CPFEnte
            nomeEnteTextBox.Text = dados.NomeEnte
            cargoEnteTextBox.Text = dados.CargoEnte
            complementoCargoEnteTextBox.Text = dados.ComplementoCargoEnte
            telefoneEnteTextBox.Text = dados.TelefoneEnte
            ' A missing start date is shown as an empty box, and a present one is turned into text
            ' by the assignment; the same pattern repeats for the representative and the board
            ' dates.
            If dados.DataInicioEnte Is Nothing Then
                dataInicioEnteTextBox.Text = ""
            Else
                dataInicioEnteTextBox.Text = dados.DataInicioEnte
            End If
            emailEnteTextBox.Text = dados.EmailEnte

            'Endereço local de funcionamento da prefeitura
            enderecoPrefeituraTextBox.Text = dados.EnderecoPrefeitura
            complementoPrefeituraTextBox.Text = dados.ComplementoPrefeitura
            bairroPrefeituraTextBox.Text = dados.BairroPrefeitura
            cepPrefeituraTextBox.Text = dados.CEPPrefeitura
            telefonePrefeituraTextBox.Text = dados.TelefonePrefeitura

            'Dados representante legal
            cpfRepresentanteTextBox.Text = dados.CPFRepresentante
            nomeRepresentanteTextBox.Text = dados.NomeRepresentante
            cargoRepresentanteTextBox.Text = dados.CargoRepresentante
            complementoCargoRepresentanteTextBox.Text = dados.ComplementoCargoRepresentante
            telefoneRepresentanteTextBox.Text = dados.TelefoneRepresentante
            If dados.DataInicioRepresentante Is Nothing Then
                dataInicioRepresentanteTextBox.Text = ""
            Else
                dataInicioRepresentanteTextBox.Text = dados.DataInicioRepresentante
            End If
            emailRepresentanteTextBox.Text = dados.EmailRepresentante

            'Dados unidade
            cnpjUnidadeTextBox.Text = dados.CNPJUnidade
            nomeUnidadeTextBox.Text = dados.NomeUnidade
            enderecoUnidadeTextBox.Text = dados.EnderecoUnidade
            complementoUnidadeTextBox.Text = dados.ComplementoUnidade
            bairroUnidadeTextBox.Text = dados.BairroUnidade
            cepUnidadeTextBox.Text = dados.CEPUnidade
            telefoneUnidadeTextBox.Text = dados.TelefoneUnidade
            emailUnidadeTextBox.Text = dados.EmailUnidade
            naturezaUnidadeTextBox.Text = dados.NaturezaUnidade

            'Dados dirigente atuarial
            numeroEnteTextBox.Text = dados.NumeroEnte
            ' NumeroResponsavel is the value placed in the representative number box.
            numeroRepresentanteTextBox.Text = dados.NumeroResponsavel

            'Dados colegiado
            cpfColegiadoTextBox.Text = dados.CPFColegiado
            nomeColegiadoTextBox.Text = dados.NomeColegiado
            cargoColegiadoTextBox.Text = dados.CargoColegiado
            complementoColegiadoTextBox.Text = dados.ComplementoCargoColegiado
            telefoneColegiadoTextBox.Text = dados.TelefoneColegiado
            If dados.DataInicioColegiado Is Nothing Then
                dataInicioColegiadoTextBox.Text = ""
            Else
                dataInicioColegiadoTextBox.Text = dados.DataInicioColegiado
            End If
            emailColegiadoTextBox.Text = dados.EmailColegiado
        End If

    End Sub

End Class
