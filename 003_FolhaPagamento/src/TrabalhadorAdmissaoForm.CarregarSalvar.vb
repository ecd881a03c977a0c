' Loads, validates and saves a worker's admission record through the Business layer. On load, the
' record for codigo is fetched and shown by Carregar. The cargo looked up from Funcao then sets
' Regime to "CLT" or "Estatutario", and asterisks mark the fields that become required. On save,
' salvarButton_Click checks fields in a fixed order. The first failure shows a message, switches
' SSTab1/SSTab2/SSTab3 to the tab holding that field and stops. Once every check passes,
' AlimentaObjeto encodes the controls into a TrabalhadorAdmissao, and VerificaTrabalhador decides
' between Update and Insert. The save checks read Regime, Categoria, NaturezaAdmissao and IdAto,
' so they depend on load having run first.
Imports Business
Partial Public Class TrabalhadorAdmissaoForm
    Inherits Form

    Private Sub FrmTrabalhadorAdmissao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area. For example, a working width of
        ' 1366 and a form width of 800 give X = (1366 - 800) / 2 = 283; the Double result is
        ' converted to Integer for Point.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()

        ' These five natureza codes make the concurso, nomeação, posse, exercício and declaração
        ' de bens fields required. salvarButton_Click tests the same list, so the two lists must
        ' change together or the asterisks will not match the checks.
        If NaturezaAdmissao = "1" Or NaturezaAdmissao = "2" Or NaturezaAdmissao = "8" Or NaturezaAdmissao = "20" Or NaturezaAdmissao = "22" Then
            concursoProcessoSeletivoFrame.Text = "Concurso/Processo Seletivo*"
            classificacaoConcursoLabel.Text = "Classificação*"
            dataNomeacaoLabel.Text = "Data da Nomeação*"
            dataPosseLabel.Text = "Data da Posse*"
            dataExercicioLabel.Text = "Data da Exercício*"
            houveEntregaDeclaracaoBensLabel.Text = "Houve Entrega Declaração Bens*"
        Else
            concursoProcessoSeletivoFrame.Text = "Concurso/Processo Seletivo"
            classificacaoConcursoLabel.Text = "Classificação"
            dataNomeacaoLabel.Text = "Data da Nomeação"
            dataPosseLabel.Text = "Data da Posse"
            dataExercicioLabel.Text = "Data da Exercício"
            houveEntregaDeclaracaoBensLabel.Text = "Houve Entrega Declaração Bens"
        End If

        ' The record is looked up by codigo. When none is returned, only the message is shown: no
        ' controls are filled, Regime is not set and no tab is selected.
        TrabalhadorAdmissao = New TrabalhadorAdmissaoBusiness().GetTrabalhadorAdmissao(codigo)

        If TrabalhadorAdmissao Is Nothing Then
            MsgBox("Falha na identificação do funcionário em alteração. Campo Chapa não pode ficar vazio. Saia e entre nesta tela novamente. Se o problema persistir contate o suporte.", MsgBoxStyle.Critical)
        Else
            ' Carregar fills the controls first. Setting IdConcursoTextBox there raises its
            ' TextChanged handler, which fills the concurso description before any save check
            ' reads it.
            Carregar(TrabalhadorAdmissao)

            If Not codigo Is Nothing Then

                ' When no cargo is found for Funcao, the tabs go back to their first pages and
                ' Regime is left unset. salvarButton_Click then skips both the CLT and the
                ' Estatutario checks.
                cargos = New CargosFuncoesBusiness().GetCargosFuncoes(Funcao)

                If (cargos Is Nothing) Then
                    SSTab2.SelectedIndex = 0
                    SSTab3.SelectedIndex = 0
                    SSTab1.SelectedIndex = 0
                    Exit Sub
                End If

                ' Regime 1 gives "CLT" and Regime 2 gives "Estatutario"; any other value leaves
                ' Regime unchanged. These exact strings are compared in salvarButton_Click, so
                ' they must not be reworded.
                If cargos.Regime = 1 Then
                    Regime = "CLT"

                    tipoAdmissaoLabel.Text = "Tipo de Admissão*"
                    regimeJornadaLabel.Text = "Regime de Jornada*"

                    ' Categories 901 and 771 are exempt from Natureza da Atividade. The same
                    ' exemption is applied in the CLT checks on save.
                    If Not Categoria = 901 And Not Categoria = 771 Then
                        naturezaAtividadeLabel.Text = "Natureza da Atividade*"
                    End If

                    SSTab1.SelectedIndex = 0
                    ' Opens the CLT page of the inner tab, where tipo de admissão and regime de
                    ' jornada are entered.
                    SSTab2.SelectedIndex = 1

                ElseIf cargos.Regime = 2 Then
                    Regime = "Estatutario"
                    planoSegregacaoMassaLabel.Text = "Plano de Segregação da Massa*"
                    SSTab1.SelectedIndex = 0
                    SSTab2.SelectedIndex = 0

                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Validates the form in a fixed order. The order is: indicativo, ato normativo and concurso
    ''' (unless Atividade is 1), the regime-specific fields, the contract fields, and finally the
    ''' database write. Each failed check focuses its control, selects the tabs that contain it and
    ''' exits, so at most one message appears per click.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        Cursor.Current = Cursors.WaitCursor

        Dim chapas As String = ""
        Dim insert As Boolean
        Dim achou As Integer

        If indicativoAdmissaoComboBox.Text = "" Then
            MsgBox("Campo Indicativo de Admissão obrigatório em branco!", MsgBoxStyle.Information)
            SSTab1.SelectedIndex = 0
            indicativoAdmissaoComboBox.Select()
            Exit Sub
        End If

        ' When Atividade is 1, the whole block of act, concurso and date checks is skipped.
        If Not Atividade = 1 Then
            ' The act is verified only when number, year and combo are all filled. The combo text
            ' is split on "-" and the part before the first dash is passed as the act id; for
            ' example, "12-Decreto" passes "12".
            If numeroAtoTextBox.Text <> "" And anoAtoTextBox.Text <> "" And idAtoComboBox.Text <> "" Then
                Dim ato As String() = Split(idAtoComboBox.Text, "-")
                Dim achou4 As Integer
                achou4 = New Business.AtoNormativoBusiness().VerificaNumero(numeroAtoTextBox.Text, anoAtoTextBox.Text, ato(0))

                ' VerificaNumero returning 0 is treated as "no such act"; any other value lets the
                ' save continue.
                If achou4 = 0 Then
                    MsgBox("Ato normativo não encontrado.", MsgBoxStyle.Information)
                    idAtoComboBox.Focus()
                    SSTab1.SelectedIndex = 0
                    SSTab2.SelectedIndex = 2
                    Exit Sub
                End If
            End If

            'aba 2
            If Categoria = 101 Or Categoria = 105 Or Categoria = 106 Or Categoria = 301 Then
                ' Only categories 101, 105, 106 and 301 combined with the required natureza codes
                ' enforce the act, concurso, date and declaração fields.
                If NaturezaAdmissao = "1" Or NaturezaAdmissao = "2" Or NaturezaAdmissao = "8" Or NaturezaAdmissao = "20" Or NaturezaAdmissao = "22" Then
                    ' The check uses the IdAto field, not the combo text, while AlimentaObjeto
                    ' stores IdAto only when the combo text is not blank.
                    If IdAto = "" Then
                        MsgBox("Campo Ato Normativo da Admissão obrigatório em branco!", MsgBoxStyle.Information)
                        SSTab1.SelectedIndex = 0
                        SSTab2.SelectedIndex = 2
                        idAtoComboBox.Focus()
                        Exit Sub
                    Else
                        ' This block runs when a concurso id is typed or the description is blank.
                        ' It is skipped only when the id is empty and a description is still
                        ' shown.
                        If IdConcursoTextBox.Text <> "" Or descricaoConcursoTextBox.Text = "" Then
                            If descricaoConcursoTextBox.Text = "" Then
                                MsgBox("Campo Concurso/Processo Seletivo obrigatório em branco!", MsgBoxStyle.Information)
                                IdConcursoTextBox.Focus()
                                SSTab1.SelectedIndex = 0
                                SSTab2.SelectedIndex = 3
                                Exit Sub
                            ElseIf classificacaoConcursoTextBox.Text = "" Then
                                MsgBox("Campo Classificação obrigatório em branco!", MsgBoxStyle.Information)
                                classificacaoConcursoTextBox.Focus()
                                SSTab1.SelectedIndex = 0
                                SSTab2.SelectedIndex = 3
                                Exit Sub
                            ElseIf tipoConvocacaoComboBox.Text = "" Then
                                MsgBox("Campo Tipo Convocação obrigatório em branco!", MsgBoxStyle.Information)
                                tipoConvocacaoComboBox.Focus()
                                SSTab1.SelectedIndex = 0
                                SSTab2.SelectedIndex = 3
                                Exit Sub
                            End If
                            Dim concurso As String = IdConcursoTextBox.Text

                            ' A positive result from VerificaTrabalhadorConcurso leads to a
                            ' per-worker scan. That scan decides whether this classification
                            ' collides with another worker in the same cargo.
                            achou = New TrabalhadorAdmissaoBusiness().VerificaTrabalhadorConcurso(codigo, concurso, classificacaoConcursoTextBox.Text)

                            If achou > 0 Then

                                pode = ""

                                ' With Funcao blank, no cargo comparison is made, pode stays ""
                                ' and the save continues.
                                If Not Funcao = "" Then

                                    pode = ""

                                    chapas = ""

                                    Dim lista As New List(Of Business.TrabalhadorAdmissao)
                                    lista = New TrabalhadorAdmissaoBusiness().ListTrabalhador(codigo, concurso, classificacaoConcursoTextBox.Text)

                                    ' Each listed worker's cargo is fetched, and the function
                                    ' codes are compared as integers, so "07" matches "7". Every
                                    ' matching code is joined into chapas; for example, two
                                    ' matches give "101, 205" in the message.
                                    For Each item In lista
                                        Dim cargo = New TrabalhadorAdmissaoBusiness().VerificaFuncao(item.Codigo)

                                        If CInt(Funcao) = CInt(cargo.CgFuncao) Then
                                            pode = "N"

                                            If chapas = "" Then
                                                chapas = item.Codigo
                                            Else
                                                chapas = chapas & ", " & item.Codigo
                                            End If

                                        End If
                                    Next

                                End If

                                ' pode is reset before the message so that the next click starts
                                ' clean.
                                If pode = "N" Then
                                    pode = ""
                                    MsgBox("Classificação do concurso público já cadastrada para o(s) trabalhador(es) " & chapas & ", no mesmo cargo.", MsgBoxStyle.Information)
                                    classificacaoConcursoTextBox.Focus()
                                    SSTab1.SelectedIndex = 0
                                    SSTab2.SelectedIndex = 3
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                    ' The dates are checked in the order nomeação, posse, exercício on tab 4, then
                    ' the declaração de bens combo on tab 5. Only the first blank one is reported.
                    If dataNomeacaoTextBox.Text = "" Then
                        MsgBox("Campo Data da Nomeação obrigatório em branco!", MsgBoxStyle.Information)
                        SSTab1.SelectedIndex = 0
                        SSTab2.SelectedIndex = 4
                        dataNomeacaoTextBox.Focus()
                        Exit Sub
                    ElseIf dataPosseTextBox.Text = "" Then
                        MsgBox("Campo Data da Posse obrigatório em branco!", MsgBoxStyle.Information)
                        SSTab1.SelectedIndex = 0
                        SSTab2.SelectedIndex = 4
                        dataPosseTextBox.Focus()
                        Exit Sub
                    ElseIf dataExercicioTextBox.Text = "" Then
                        MsgBox("Campo Data da Exercício obrigatório em branco!", MsgBoxStyle.Information)
                        SSTab1.SelectedIndex = 0
                        SSTab2.SelectedIndex = 4
                        dataExercicioTextBox.Focus()
                        Exit Sub
                    ElseIf houveEntregaDeclaracaoBensComboBox.Text = "" Then
                        MsgBox("Campo Houve Entrega Declaração Bens obrigatório em branco!", MsgBoxStyle.Information)
                        SSTab1.SelectedIndex = 0
                        SSTab2.SelectedIndex = 5
                        houveEntregaDeclaracaoBensComboBox.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The Regime string set during load chooses which group of fields is required; any other
        ' value skips both groups.
        If Regime = "CLT" Then
            If tipoAdmissaoComboBox.Text = "" Then
                MsgBox("Campo Tipo de Admissão obrigatório em branco!", MsgBoxStyle.Information)
                SSTab1.SelectedIndex = 0
                SSTab2.SelectedIndex = 1
                tipoAdmissaoComboBox.Focus()
                Exit Sub
            ElseIf regimeJornadaComboBox.Text = "" Then
                MsgBox("Campo Regime de Jornada obrigatório em branco!", MsgBoxStyle.Information)
                SSTab1.SelectedIndex = 0
                SSTab2.SelectedIndex = 1
                regimeJornadaComboBox.Focus()
                Exit Sub
            ElseIf Not Categoria = 901 And Not Categoria = 771 Then
                If naturezaAtividadeComboBox.Text = "" Then
                    MsgBox("Campo Natureza da Atividade obrigatório em branco!", MsgBoxStyle.Information)
                    SSTab1.SelectedIndex = 0
                    SSTab2.SelectedIndex = 1
                    naturezaAtividadeComboBox.Focus()
                    Exit Sub
                End If
            End If
        ElseIf Regime = "Estatutario" Then
            If segregacaoMassaComboBox.Text = "" Then
                MsgBox("Campo Plano de Segregação da Massa obrigatório em branco!", MsgBoxStyle.Information)
                SSTab1.SelectedIndex = 0
                SSTab2.SelectedIndex = 0
                segregacaoMassaComboBox.Focus()
                Exit Sub
            End If
        End If

        If tipoContratoComboBox.Text = "" Then
            MsgBox("Campo Tipo de contrato obrigatório em branco!", MsgBoxStyle.Information)
            SSTab1.SelectedIndex = 1
            tipoContratoComboBox.Focus()
            Exit Sub
        Else
            ' The first two characters of the combo text are the contract code. Code "02" requires
            ' a data de término, and code "03" requires a descrição do fato.
            If Mid(tipoContratoComboBox.Text, 1, 2) = "02" Then
                If dataTerminoTextBox.Text = "" Then
                    MsgBox("Para tipo de contrato igual a 02. É obrigatório preencher o campo Data do término.", MsgBoxStyle.Information, "Folha de Pagamento")
                    dataTerminoTextBox.Focus()
                    SSTab1.SelectedIndex = 1
                    SSTab3.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If Mid(tipoContratoComboBox.Text, 1, 2) = "03" Then
                If descricaoFatoTextBox.Text = "" Then
                    MsgBox("Para tipo de contrato igual a 03. É obrigatório preencher o campo Descrição do Fato.", MsgBoxStyle.Information, "Folha de Pagamento")
                    descricaoFatoTextBox.Focus()
                    SSTab1.SelectedIndex = 1
                    Exit Sub
                End If
            End If

            ' A filled data de término with any category other than 105 stops the save. After the
            ' message, the form is closed, so nothing is written.
            If Not Categoria = 105 And dataTerminoTextBox.Text <> "" Then
                MsgBox("Para funcionários com data de término de contrato é necessário preencher a informação categoria do esocial 105, favor prencher o campo na aba Integrações/eSocial campo Categoria!", MsgBoxStyle.Information, "Folha de Pagamento")
                dataTerminoTextBox.Focus()
                SSTab1.SelectedIndex = 1
                SSTab3.SelectedIndex = 0
                Me.Close()
                Exit Sub
            End If

            If tempoParcialComboBox.Text = "" Then
                MsgBox("Campo Tipo de Tempo Parcial obrigatório em branco!", MsgBoxStyle.Information)
                SSTab1.SelectedIndex = 1
                SSTab3.SelectedIndex = 2
                tempoParcialComboBox.Focus()
                Exit Sub
            End If

        End If

        ' AlimentaObjeto runs only after every check has passed, so it encodes values that have
        ' already been validated.
        TrabalhadorAdmissao = AlimentaObjeto()

        'verifica se o funcionario já existe no cadastro
        achou = New TrabalhadorAdmissaoBusiness().VerificaTrabalhador(codigo)

        ' VerificaTrabalhador returning a positive count for codigo means a record exists and is
        ' updated; zero leads to an insert. Both calls return False on failure.
        If achou > 0 Then
            insert = New TrabalhadorAdmissaoBusiness().Update(TrabalhadorAdmissao)
        Else
            insert = New TrabalhadorAdmissaoBusiness().Insert(TrabalhadorAdmissao)
        End If

        If insert = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Cursor.Current = Cursors.Default

        MsgBox("Operação realizada com sucesso.", MsgBoxStyle.Information)
        ' After success, focus goes to the tool strip and voltarButton is selected, so Enter
        ' leaves the screen rather than saving again.
        botoesToolStrip.Focus() : voltarButton.Select()

    End Sub

    ''' <summary>
    ''' Builds the business object from the controls. Blank text maps to Nothing, -1 or 0 depending
    ''' on the field. Some combos are stored as SelectedIndex and others as SelectedIndex + 1; for
    ''' example, the second tipo de admissão item (index 1) is stored as 2. Carregar reverses each
    ''' mapping, so the two methods must change together. No return type is declared, but a
    ''' Business.TrabalhadorAdmissao is returned.
    ''' </summary>
    Public Function AlimentaObjeto()
        Dim dadosAdmissao As New Business.TrabalhadorAdmissao

        dadosAdmissao.Codigo = codigo

        If indicativoAdmissaoComboBox.Text = "" Then
            dadosAdmissao.IndicativoAdmissao = Nothing
        Else
            ' The indicativo is stored as the raw zero-based index, so the first item is stored as
            ' 0.
            dadosAdmissao.IndicativoAdmissao = indicativoAdmissaoComboBox.SelectedIndex
        End If

        If processoTextBox.Text = "" Then
            dadosAdmissao.IdProcesso = Nothing
        Else
            dadosAdmissao.IdProcesso = processoTextBox.Text
        End If

        If idAtoComboBox.Text = "" Then
            dadosAdmissao.IdAtosNormativo = Nothing
        Else
            ' The act is stored as the IdAto value, not the combo text that is displayed.
            dadosAdmissao.IdAtosNormativo = IdAto
        End If

        If IdConcursoTextBox.Text = "" Then
            dadosAdmissao.IdConcurso = Nothing
        Else
            dadosAdmissao.IdConcurso = IdConcursoTextBox.Text
        End If

        If classificacaoConcursoTextBox.Text = "" Then
            dadosAdmissao.ClassificacaoConcurso = Nothing
        Else
            dadosAdmissao.ClassificacaoConcurso = classificacaoConcursoTextBox.Text
        End If

        If dataNomeacaoTextBox.Text = "" Then
            dadosAdmissao.DataNomeacao = Nothing
        Else
            dadosAdmissao.DataNomeacao = dataNomeacaoTextBox.Text
        End If

        If dataPosseTextBox.Text = "" Then
            dadosAdmissao.DataPosse = Nothing
        Else
            dadosAdmissao.DataPosse = dataPosseTextBox.Text
        End If

        If dataExercicioTextBox.Text = "" Then
            dadosAdmissao.DataExercicio = Nothing
        Else
            dadosAdmissao.DataExercicio = dataExercicioTextBox.Text
        End If

        If dataTerminoTextBox.Text = "" Then
            dadosAdmissao.DataPrazoDeterminado = Nothing
        Else
            dadosAdmissao.DataPrazoDeterminado = dataTerminoTextBox.Text
        End If

        If hipoteseLegalComboBox.Text = "" Then
            ' A blank hipótese legal or tipo de inclusão is encoded as -1. Carregar shows both as
            ' blank because the offset-1 lookup rejects values of 0 or less.
            dadosAdmissao.HipoteseLegal = -1
        Else
            dadosAdmissao.HipoteseLegal = hipoteseLegalComboBox.SelectedIndex + 1
        End If

        dadosAdmissao.DescricaoFato = descricaoFatoTextBox.Text

        If tipoInclusaoComboBox.Text = "" Then
            dadosAdmissao.TipoInclusao = -1
        Else
            dadosAdmissao.TipoInclusao = tipoInclusaoComboBox.SelectedIndex + 1
        End If

        If tipoAdmissaoComboBox.Text = "" Then
            ' Tipo de admissão, regime de jornada and natureza da atividade use 0 for blank; real
            ' choices start at 1.
            dadosAdmissao.TpAdmissao = 0
        Else
            dadosAdmissao.TpAdmissao = tipoAdmissaoComboBox.SelectedIndex + 1
        End If

        If regimeJornadaComboBox.Text = "" Then
            dadosAdmissao.TpRegJorn = 0
        Else
            dadosAdmissao.TpRegJorn = regimeJornadaComboBox.SelectedIndex + 1
        End If

        If naturezaAtividadeComboBox.Text = "" Then
            dadosAdmissao.NatAtividade = 0
        Else
            dadosAdmissao.NatAtividade = naturezaAtividadeComboBox.SelectedIndex + 1
        End If

        If segregacaoMassaComboBox.Text = "" Then
            dadosAdmissao.TpPlanRP = Nothing
        Else
            ' Plano de segregação is stored as the raw zero-based index, like the indicativo and
            ' tempo parcial.
            dadosAdmissao.TpPlanRP = segregacaoMassaComboBox.SelectedIndex
        End If

        If tipoContratoComboBox.Text = "" Then
            dadosAdmissao.TipoContrato = Nothing
        Else
            ' Only the two-character code prefix is stored. Carregar finds the combo item again by
            ' comparing that prefix.
            dadosAdmissao.TipoContrato = Mid(tipoContratoComboBox.Text, 1, 2)
        End If

        ' CheckState is stored as its numeric value: 0 for unchecked, 1 for checked and 2 for
        ' indeterminate. Carregar reads it back through Val.
        dadosAdmissao.TrabalhoParcial = trabalhoParcialCheckBox.CheckState
        dadosAdmissao.TeleTrabalho = teletrabalhoCheckBox.CheckState
        dadosAdmissao.TrabalhoIntermitente = trabalhoIntermitenteCheckBox.CheckState

        If tempoParcialComboBox.Text = "" Then
            dadosAdmissao.TempoParcial = Nothing
        Else
            dadosAdmissao.TempoParcial = tempoParcialComboBox.SelectedIndex
        End If

        ' The cláusula is stored from the Boolean Checked. Carregar accepts either "True" or "1"
        ' as checked.
        dadosAdmissao.ClausulaAssecuratoria = clausulaCheckBox.Checked

        ' Only the exact texts "Sim" and "Não" map to "S" and "N"; any other text is stored as
        ' Nothing.
        If houveEntregaDeclaracaoBensComboBox.Text = "Sim" Then
            dadosAdmissao.houveEntregaDeclaracaoBens = "S"
        ElseIf houveEntregaDeclaracaoBensComboBox.Text = "Não" Then
            dadosAdmissao.houveEntregaDeclaracaoBens = "N"
        Else
            dadosAdmissao.houveEntregaDeclaracaoBens = Nothing
        End If

        dadosAdmissao.admissaoTemporariaSemProcessoSeletivo = admissaoTemporariaSemProcessoSeletivoCheckBox.CheckState

        If grupoEspecialComboBox.Text = "" Then
            dadosAdmissao.CodigoTipoGrupoEspecial = Nothing
        Else
            ' Grupo especial and tipo de convocação are stored one-based, so the first item is
            ' stored as 1.
            dadosAdmissao.CodigoTipoGrupoEspecial = grupoEspecialComboBox.SelectedIndex + 1
        End If

        If tipoConvocacaoComboBox.Text = "" Then
            dadosAdmissao.CodigoTipoConvocacao = Nothing
        Else
            dadosAdmissao.CodigoTipoConvocacao = tipoConvocacaoComboBox.SelectedIndex + 1
        End If

        Return dadosAdmissao
    End Function

    ''' <summary>
    ''' Resets the inputs. Most combos go blank (-1), but tipo de admissão, regime de jornada,
    ''' natureza da atividade and segregação go to index 0. A save right after clearing therefore
    ''' stores 1, 1, 1 and 0 for them instead of blank codes.
    ''' </summary>
    Public Sub limpar()
        indicativoAdmissaoComboBox.SelectedIndex = -1
        processoTextBox.Text = ""
        idAtoComboBox.SelectedIndex = -1
        anoAtoTextBox.Text = ""
        numeroAtoTextBox.Text = ""
        IdConcursoTextBox.Text = ""
        classificacaoConcursoTextBox.Text = ""
        dataNomeacaoTextBox.Text = ""
        dataPosseTextBox.Text = ""
        dataExercicioTextBox.Text = ""
        dataTerminoTextBox.Text = ""
        hipoteseLegalComboBox.SelectedIndex = -1
        descricaoFatoTextBox.Text = ""
        tipoInclusaoComboBox.SelectedIndex = -1
        tipoAdmissaoComboBox.SelectedIndex = 0
        regimeJornadaComboBox.SelectedIndex = 0
        naturezaAtividadeComboBox.SelectedIndex = 0
        segregacaoMassaComboBox.SelectedIndex = 0
        tipoContratoComboBox.SelectedIndex = -1
        teletrabalhoCheckBox.CheckState = CheckState.Unchecked
        trabalhoIntermitenteCheckBox.CheckState = CheckState.Unchecked
        trabalhoParcialCheckBox.CheckState = CheckState.Unchecked
        tempoParcialComboBox.SelectedIndex = -1
        clausulaCheckBox.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Runs on every change of the id, including the assignment made in Carregar. A known id fills
    ''' ano, número and descrição; an unknown or empty id clears all three. The concurso check on
    ''' save relies on the description filled here.
    ''' </summary>
    Private Sub IdConcursoTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdConcursoTextBox.TextChanged
        If IdConcursoTextBox.Text <> "" Then

            Dim concurso As Business.Concurso = New Business.ConcursoBusiness().GetDescricaoConcurso(IdConcursoTextBox.Text)

            If Not concurso Is Nothing Then
                anoConcursoTextBox.Text = concurso.Ano
                numeroConcursoTextBox.Text = concurso.Numero
                descricaoConcursoTextBox.Text = concurso.Descricao
            Else
                descricaoConcursoTextBox.Text = ""
                anoConcursoTextBox.Text = ""
                numeroConcursoTextBox.Text = ""
            End If
        Else
            descricaoConcursoTextBox.Text = ""
            anoConcursoTextBox.Text = ""
            numeroConcursoTextBox.Text = ""
        End If
    End Sub

    ' Cleared before each scan of the worker's records and set to "N" when one of them stops the
    ' save (see salvarButton_Click).
    Private pode As String = ""

    ''' <summary>
    ''' Shows a stored admission: the inverse of AlimentaObjeto. Combos stored as SelectedIndex get
    ''' that index back, those stored as SelectedIndex + 1 the index minus one; a blank, -1 or 0 code
    ''' leaves the combo blank. The act is loaded through CarregarAto.
    ''' </summary>
    Public Sub Carregar(ByVal dados As Business.TrabalhadorAdmissao)
        ' A Nothing record leaves every control as it is.
        If dados Is Nothing Then Exit Sub
        ' Val reads the leading number of the stored text, and the offset converts a stored code
        ' back to an index. For example, code "3" with offset 1 selects index 2. Blank text, a
        ' result below 0, a result past the last item, or a value of 0 or less with offset 1 all
        ' leave the combo blank.
        Dim indice = Sub(combo As System.Windows.Forms.ComboBox, valor As String, deslocamento As Integer)
                         Dim n As Integer = CInt(Val(If(valor, "")))
                         If Trim(If(valor, "")) = "" OrElse n - deslocamento < 0 OrElse n - deslocamento >= combo.Items.Count OrElse (deslocamento = 1 And n <= 0) Then
                             combo.SelectedIndex = -1
                         Else
                             combo.SelectedIndex = n - deslocamento
                         End If
                     End Sub
        ' Dates are shown as dd/MM/yyyy, and a missing date becomes an empty box.
        Dim data = Function(d As Date?) If(d Is Nothing, "", Format(d, "dd/MM/yyyy"))
        indice(indicativoAdmissaoComboBox, dados.IndicativoAdmissao, 0)
        ' A process id of 0 is shown as empty rather than "0".
        processoTextBox.Text = If(dados.IdProcesso = 0, "", CStr(dados.IdProcesso))
        ' The act is loaded only when its id is not blank; otherwise the act controls keep their
        ' current contents.
        If Trim(If(dados.IdAtosNormativo, "")) <> "" Then CarregarAto(dados.IdAtosNormativo)
        ' This assignment raises IdConcursoTextBox_TextChanged, which fills the concurso ano,
        ' número and descrição.
        IdConcursoTextBox.Text = dados.IdConcurso
        classificacaoConcursoTextBox.Text = dados.ClassificacaoConcurso
        dataNomeacaoTextBox.Text = data(dados.DataNomeacao)
        dataPosseTextBox.Text = data(dados.DataPosse)
        dataExercicioTextBox.Text = data(dados.DataExercicio)
        dataTerminoTextBox.Text = data(dados.DataPrazoDeterminado)
        indice(hipoteseLegalComboBox, dados.HipoteseLegal, 1)
        descricaoFatoTextBox.Text = dados.DescricaoFato
        indice(tipoInclusaoComboBox, dados.TipoInclusao, 1)
        indice(tipoAdmissaoComboBox, dados.TpAdmissao, 1)
        indice(regimeJornadaComboBox, dados.TpRegJorn, 1)
        indice(naturezaAtividadeComboBox, dados.NatAtividade, 1)
        indice(segregacaoMassaComboBox, CStr(dados.TpPlanRP), 0)
        ' The combo is cleared first, so a blank code or an unknown code leaves it blank. If
        ' several items share the same prefix, the last match wins.
        tipoContratoComboBox.SelectedIndex = -1
        For i = 0 To tipoContratoComboBox.Items.Count - 1
            If Trim(If(dados.TipoContrato, "")) <> "" AndAlso Mid(tipoContratoComboBox.Items(i).ToString, 1, 2) = dados.TipoContrato Then tipoContratoComboBox.SelectedIndex = i
        Next
        ' An empty value gives Val 0, which is CheckState.Unchecked; a value of 1 checks the box.
        trabalhoParcialCheckBox.CheckState = CInt(Val(If(dados.TrabalhoParcial, "")))
        teletrabalhoCheckBox.CheckState = CInt(Val(If(dados.Teletrabalho, "")))
        trabalhoIntermitenteCheckBox.CheckState = CInt(Val(If(dados.TrabalhoIntermitente, "")))
        indice(tempoParcialComboBox, dados.TempoParcial, 0)
        clausulaCheckBox.Checked = (dados.ClausulaAssecuratoria = "True" Or dados.ClausulaAssecuratoria = "1")
        ' Only "S" and "N" are shown as "Sim" and "Não"; anything else clears the combo text.
        houveEntregaDeclaracaoBensComboBox.Text = If(dados.houveEntregaDeclaracaoBens = "S", "Sim", If(dados.houveEntregaDeclaracaoBens = "N", "Não", ""))
        admissaoTemporariaSemProcessoSeletivoCheckBox.CheckState = CInt(Val(If(dados.admissaoTemporariaSemProcessoSeletivo, "")))
        indice(grupoEspecialComboBox, dados.CodigoTipoGrupoEspecial, 1)
        ' Tipo de convocação uses offset 1, matching the SelectedIndex + 1 written by
        ' AlimentaObjeto.
        indice(tipoConvocacaoComboBox, dados.codigoTipoConvocacao, 1)
    End Sub

End Class
