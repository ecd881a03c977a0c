Imports System.Data.SqlClient
Imports Business
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' Or does not short-circuit, so all three boxes are tested; an empty chapa, name or CPF
        ' rejects the save and empties the code box instead of moving focus.
        If (codigoTextBox.Text = "" Or nomeTextBox.Text = "" Or cpfTextBox.Text = "") Then
            MsgBox("Campo chapa inválido.", MsgBoxStyle.Information)
            codigoTextBox.Text = ""
        ElseIf (funcaoTextBox.Text = "" Or funcaoCargoDescricaoTextBox.Text = "") Then
            MsgBox("Campo Função/Cargo inválido.", MsgBoxStyle.Information)
            funcaoTextBox.Focus()
        ElseIf (dataExercicioTextBox.Text = "") Then
            MsgBox("Data exercício é obrigatório.", MsgBoxStyle.Information)
            dataExercicioTextBox.Focus()
        ElseIf (dataLotacaoTextBox.Text = "") Then
            MsgBox("Data lotação é obrigatório.", MsgBoxStyle.Information)
            dataLotacaoTextBox.Focus()
        ElseIf IsDate(dataExercicioTextBox.Text) = False Then
            MsgBox("Data exercício inválida.", MsgBoxStyle.Information)
            dataExercicioTextBox.Focus()
        ElseIf IsDate(dataLotacaoTextBox.Text) = False Then
            MsgBox("Data lotação inválida.", MsgBoxStyle.Information)
            dataLotacaoTextBox.Focus()
        ElseIf tipoCadastroComboBox.Text = "" Then
            MsgBox("É necessário selecionar um tipo de registro", MsgBoxStyle.Information)
            tipoCadastroComboBox.Focus()
        Else

            ' vFuncao holds the text of the Yes/No prompt each flag block builds, and is reused
            ' later for the exoneração prompt.
            Dim vFuncao As Object
            ' SelectedIndex 0 is the cargo branch; every other index, including any beyond 1,
            ' takes the histórico branch.
            If tipoCadastroComboBox.SelectedIndex = 0 Then
                'cargo
                If Condicao = "N" Then
                    ' The duplicate check runs only when Condicao is "N"; any positive count of
                    ' rows with the same chapa, função and both dates stops the save.
                    Dim vLotacaoHistoricoBusiness As New LotacaoHistoricoBusiness()
                    Dim Count As Integer = vLotacaoHistoricoBusiness.ContarLotacaoHistorico(codigoTextBox.Text, funcaoTextBox.Text, dataExercicioTextBox.Text, dataLotacaoTextBox.Text)

                    If Count > 0 Then
                        MsgBox("Já existe lotação cadastrada com essa Chapa, Função/Cargo, Data de Exercício e Data de Lotação.", MsgBoxStyle.Information)
                        Exit Sub

                    End If

                End If

                ' The Audesp fields are required only when GeraAudesp is nonzero; forma de
                ' provimento and exercício atividade come from the cargo's own record, so the
                ' message sends the user to the Cadastro do Cargo.
                If Not GeraAudesp = 0 Then
                    If funcaoGovernoComboBox.Text = "" Then
                        MsgBox("Funcao Governo inválida.", MsgBoxStyle.Information)
                        funcaoGovernoComboBox.Focus()
                        Exit Sub
                    ElseIf formaProvimentoComboBox.Text = "" Then
                        MsgBox("Forma de provimento inválida para o cargo " & funcaoTextBox.Text & "-" & funcaoCargoDescricaoTextBox.Text & "." & vbNewLine & "Preencha o campo no Cadastro do Cargo.", MsgBoxStyle.Information)
                        Exit Sub
                    ElseIf exercicioAtividadeComboBox.Text = "" Then
                        MsgBox("Exercício Atividade inválido para o cargo " & funcaoTextBox.Text & "-" & funcaoCargoDescricaoTextBox.Text & "." & vbNewLine & "Preencha o campo no Cadastro do Cargo.", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' Reads the cargo's ExercicioAtividade from AFPAI06 for the current
                    ' competência; CInt requires the função text to be numeric.
                    Dim Funcao As Object = New FuncaoBusiness().VerificaLotacaoHistorico("Select ExercicioAtividade from AFPAI06 where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and CodFun = " & CInt(funcaoTextBox.Text))

                    ' The stored value is compared with the combo's position, not its text: a
                    ' stored 2 with SelectedIndex 1 raises the prompt, and only a No answer stops
                    ' the save.
                    If Funcao.ExercicioAtividade <> exercicioAtividadeComboBox.SelectedIndex Then
                        If MsgBox("O exercício atividade selecionado na lotação é diferente do exercício atividade do Cargo/Função. Tem certeza que deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                    If cargoRemuneradoComboBox.Text = "" Then
                        MsgBox("Cargo Remunerado inválido.", MsgBoxStyle.Information)
                        cargoRemuneradoComboBox.Focus()
                        Exit Sub
                    ElseIf unidadeLotacaoTextBox.Text = "" Then
                        MsgBox("Unidade de lotação inválido.", MsgBoxStyle.Information)
                        unidadeLotacaoTextBox.Focus()
                        Exit Sub
                    ElseIf faixaSalarialTextBox.Text = "" Then
                        MsgBox("Faixa Salarial inválida.", MsgBoxStyle.Information)
                        faixaSalarialTextBox.Focus()
                        Exit Sub
                    End If

                    ' Mid(text, 1, 2) takes the two-character code that starts the combo text,
                    ' e.g. "03" from "03 - ...". A FUNÇÃO with any other code, or a CARGO with
                    ' code 03, only gets a warning and the save goes on.
                    If LblFuncao.Text = "FUNÇÃO" Then
                        If Mid(exercicioAtividadeComboBox.Text, 1, 2) = "03" Then

                        Else
                            MsgBox("Você selecionou uma Função, certifique-se de que o Exercício Atividade está correto, pois funções são temporárias.", MsgBoxStyle.Information)
                        End If

                    End If

                    If LblFuncao.Text = "CARGO" Then
                        If Mid(exercicioAtividadeComboBox.Text, 1, 2) = "03" Then
                            MsgBox("Você selecionou um Cargo, certifique-se de que o Exercício Atividade está correto, pois funções são temporárias.", MsgBoxStyle.Information)
                        Else

                        End If

                    End If

                End If

                ' The same check applies to each of the four "current" checkboxes. It counts the
                ' chapa's other cargo rows (tpregistro 1, different funcao) that already carry the
                ' flag, picks the prompt from that count, and stops on No.
                If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Then


                    ' CInt requires the chapa and função text to be numeric; they are concatenated
                    ' straight into the count query.
                    Dim Count As Integer = New LotacaoHistoricoBusiness().CountLotacaoHistorico("select count(*) from LOTACAOAGP where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and tpregistro = 1 and FuncaoAtual = 1 and funcao <> " & CInt(funcaoTextBox.Text))

                    If Count > 0 Then
                        vFuncao = "Já existe outra função cadastrada como atual. Deseja continuar e alterar a função atual do Funcionário?"
                    Else
                        vFuncao = "Confirma cadastro como função atual?"
                    End If

                    If MsgBox(vFuncao, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                End If

                If funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Then


                    Dim Count As Integer = New LotacaoHistoricoBusiness().CountLotacaoHistorico("select count(*) from LOTACAOAGP where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and tpregistro = 1 and FuncaoComissaoAtual = 1 and funcao <> " & CInt(funcaoTextBox.Text))

                    If Count > 0 Then
                        vFuncao = "Já existe outra função comissionada cadastrada como atual. Deseja continuar e alterar a função comissionada atual do Funcionário?"
                    Else
                        vFuncao = "Confirma cadastro como função comissionada atual?"
                    End If

                    If MsgBox(vFuncao, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    Else

                        ' The text in valorTextBox is compared with the number 0 by implicit
                        ' conversion. When the faixa is empty or the value is zero, the faixa is
                        ' set to "0" before AlimentaObjeto reads it.
                        If faixaSalarialTextBox.Text = "" Or valorTextBox.Text = 0 Then
                            faixaSalarialTextBox.Text = 0
                        End If

                    End If

                End If

                If FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Then

                    Dim Count As Integer = New LotacaoHistoricoBusiness().CountLotacaoHistorico("select count(*) from LOTACAOAGP where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and tpregistro = 1 and FuncaoConfiancaAtual = 1 and funcao <> " & CInt(funcaoTextBox.Text))

                    If Count > 0 Then
                        vFuncao = "Já existe outra função confiança cadastrada como atual. Deseja continuar e alterar a função confiança atual do Funcionário?"
                    Else
                        vFuncao = "Confirma cadastro como função confiança atual?"
                    End If

                    If MsgBox(vFuncao, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        ' Reads the Confianca flag of the função in AFPAI06; a value of 0 means it
                        ' is not a confiança function, and the save stops.
                        Dim Funcao As Object = New FuncaoBusiness().VerificaLotacaoHistorico("Select Confianca from AFPAI06 where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and CodFun = " & CInt(funcaoTextBox.Text))

                        If IsNothing(Funcao.Confianca) = False Then
                            If Funcao.Confianca = 0 Then
                                MsgBox("Função selecionada não é uma função confiança.", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        Else
                            If Funcao.Confianca = 0 Then
                                MsgBox("Função selecionada não é uma função confiança.", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        End If

                    End If

                End If

                If funcaoReadaptadaCheckBox.CheckState = CheckState.Checked Then

                    Dim Count As Integer = New LotacaoHistoricoBusiness().CountLotacaoHistorico("select count(*) from LOTACAOAGP where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and tpregistro = 1 and FUNCAOReadaptadaAtual = 1 and funcao <> " & CInt(funcaoTextBox.Text))

                    If Count > 0 Then
                        vFuncao = "Já existe outra função readaptada cadastrada como atual. Deseja continuar e alterar a função readaptada atual do Funcionário?"
                    Else
                        vFuncao = "Confirma cadastro como função readaptada atual?"
                    End If

                    If MsgBox(vFuncao, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                End If

            Else
                'historico
                If situacaoComboBox.Text = "" Then
                    ' Histórico branch: a situação and a valid history date are required for every
                    ' history record.
                    MsgBox("Situação inválido.", MsgBoxStyle.Information)
                    situacaoComboBox.Focus()
                    Exit Sub
                ElseIf IsDate(dataHistoricoTextBox.Text) = False Then
                    MsgBox("Data inválida.", MsgBoxStyle.Information)
                    dataHistoricoTextBox.Focus()
                    Exit Sub
                ElseIf FraAposentadoria.Visible = True Then
                    If tipoAposentadoriaComboBox.Text = "" Then
                        MsgBox("Tipo aposentadoria inválido.", MsgBoxStyle.Information)
                        tipoAposentadoriaComboBox.Focus()
                        Exit Sub
                    End If
                Else
                    tipoAposentadoriaComboBox.SelectedIndex = -1
                End If

                ' When the cedido frame is shown, município, entidade and CNPJ are required, and
                ' situação index 3 also requires the matrícula and admissão date at the other
                ' entidade.
                If FraCedido.Visible = True Then
                    If codigoMunTextBox.Text = "" Then
                        MsgBox("Município inválido", MsgBoxStyle.Information)
                        codigoMunTextBox.Focus()
                        Exit Sub
                    ElseIf codigoEntTextBox.Text = "" Then
                        MsgBox("Entidade inválido.", MsgBoxStyle.Information)
                        codigoEntTextBox.Focus()
                        Exit Sub
                    ElseIf CNPJEntidadeTextBox.Text = "" Then
                        MsgBox("Informe o CNPJ da outra entidade.", MsgBoxStyle.Information)
                        CNPJEntidadeTextBox.Focus()
                        Exit Sub
                    Else
                        If situacaoComboBox.SelectedIndex = 3 Then
                            If matriculaEntidadeTextBox.Text = "" Then
                                MsgBox("Informe a Matricula do funcionário na outra entidade.", MsgBoxStyle.Information)
                                matriculaEntidadeTextBox.Focus()
                                Exit Sub
                            ElseIf admissaoEntidadeTextBox.Text = "" Then
                                MsgBox("Informe a Data de Admissão do funcionário na outra entidade.", MsgBoxStyle.Information)
                                admissaoEntidadeTextBox.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                Else
                    ' A hidden cedido frame empties these boxes so values typed earlier are not
                    ' saved with a non-cedido history.
                    codigoMunTextBox.Text = ""
                    codigoEntTextBox.Text = ""
                    matriculaEntidadeTextBox.Text = ""
                    admissaoEntidadeTextBox.Text = ""
                    CNPJEntidadeTextBox.Text = ""
                End If

                ' The situação is matched on its exact combo text, so the "06 - " and "07 - "
                ' captions must stay as written here.
                If situacaoComboBox.Text = "06 - Encerramento de Lotação" Or situacaoComboBox.Text = "07 - Exonerado" Then

                    ' Exoneração and encerramento are refused while the competência in [Shared] is
                    ' closed.
                    If [Shared].Encerrado = True Then
                        MsgBox("Não é possível exonerar ou encerrar lotação em competência encerrada!", MsgBoxStyle.Information)
                        situacaoComboBox.Focus()
                        Exit Sub
                    End If

                    ' Loads the four current flags of the cargo row this history belongs to,
                    ' matching chapa, função, tpregistro 1 and both dates formatted as MM/dd/yyyy.
                    ' If no row matches, the r... fields keep whatever they held before.
                    Dim vLotacaoHistorico As LotacaoHistorico = New LotacaoHistoricoBusiness().GetLotacaoHistorico("select FuncaoAtual, FuncaoComissaoAtual, FuncaoConfiancaAtual,FUNCAOReadaptadaAtual from LOTACAOAGP where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and funcao = " & CInt(funcaoTextBox.Text) & " and tpregistro = 1 and dtexercicio = '" & Format(CDate(dataExercicioTextBox.Text), "MM/dd/yyyy") & "' and dtlotacao = '" & Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy") & "'")
                    If vLotacaoHistorico IsNot Nothing Then
                        rFuncaoAtual = vLotacaoHistorico.FuncaoAtual
                        rFuncaoComissaoAtual = vLotacaoHistorico.FuncaoComissaoAtual
                        rFuncaoConfiancaAtual = vLotacaoHistorico.FuncaoConfiancaAtual
                        rFUNCAOReadaptadaAtual = vLotacaoHistorico.FUNCAOReadaptadaAtual
                    End If

                    ' Reset on every pass so a flag left over from an earlier save cannot trigger
                    ' EncerraLotacao.
                    rRemoveFuncao = False

                    vFuncao = ""

                    ' Only the first set flag, in the order principal, comissão, confiança,
                    ' readaptada, is examined. A principal function needs no removal prompt, so
                    ' rRemoveFuncao stays False.
                    If rFuncaoAtual = 1 Then

                    ElseIf rFuncaoComissaoAtual = 1 Then
                        ' Removal is offered only when the employee's current comissionada
                        ' function in AFPAI07 has both the same code as the form's função and a
                        ' start date equal to the data de lotação; the prompt names the
                        ' competência month via MonthName([Shared].Mes).
                        With New FuncionarioBusiness().VerificaFuncionario("select FuncaoComissao, Data_Comissionada from AFPAI07 where  CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))

                            If .Data_Comissionada = CDate(dataLotacaoTextBox.Text) And .FuncaoComissao = funcaoTextBox.Text Then
                                rRemoveFuncao = True
                                vFuncao = "Função está como comissionada do funcionário, ao exonerar ou encerrar a lotação essa função será removida do cadastro do funcionário na competencia atual (" & MonthName([Shared].Mes) & " de " & [Shared].Ano & "). Deseja continuar?"
                            End If
                        End With

                    ElseIf rFuncaoConfiancaAtual = 1 Then
                        ' Same rule for confiança, matching FuncaoConfianca and DtNomeacao against
                        ' the form's função and data de lotação.
                        With New FuncionarioBusiness().VerificaFuncionario("select FuncaoConfianca, DtNomeacao from AFPAI07 where  CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))


                            If .FuncaoConfianca = funcaoTextBox.Text And .DtNomeacao = CDate(dataLotacaoTextBox.Text) Then
                                rRemoveFuncao = True
                                vFuncao = "Função está como confiança do funcionário, ao exonerar ou encerrar a lotação essa função será removida do cadastro do funcionário na competencia atual (" & MonthName([Shared].Mes) & " de " & [Shared].Ano & "). Deseja continuar?"
                            End If

                        End With

                    ElseIf rFUNCAOReadaptadaAtual = 1 Then
                        ' Same rule for readaptada, matching codfunr and DtIni.
                        With New FuncionarioBusiness().VerificaFuncionario("select codfunr,descfunr, DtIni from AFPAI07 where  CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))
                            If .CodFunr = funcaoTextBox.Text And .DtIni = CDate(dataLotacaoTextBox.Text) Then
                                rRemoveFuncao = True
                                vFuncao = "Função está como readaptada do funcionário, ao exonerar ou encerrar a lotação essa função será removida do cadastro do funcionário na competencia atual (" & MonthName([Shared].Mes) & " de " & [Shared].Ano & "). Deseja continuar?"
                            End If
                        End With
                    End If

                    ' A No answer stops the save with focus on situação; with no match, no
                    ' question is asked and the save continues.
                    If rRemoveFuncao = True Then
                        If MsgBox(vFuncao, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            situacaoComboBox.Focus()
                            Exit Sub
                        End If

                    End If

                End If

            End If

            ' SelectedIndex + 1 gives the record type, and only type 1 (cargo) has flags to reset.
            Select Case tipoCadastroComboBox.SelectedIndex + 1
                Case 1

                    'cargo

                    If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Or funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Or FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Or funcaoReadaptadaCheckBox.CheckState = CheckState.Checked Then

                        If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Then

                            ' VerificaConcurso runs only for a principal function, and before the
                            ' old FuncaoAtual rows are cleared.
                            VerificaConcurso()

                            'De certa forma não é um erro, pois o "If" anterior trata dos casos,
                            'mas se o banco por "ventura" tiver mais de um registro com
                            'funcao atual = 1,ele faz esse update.
                            Dim rRetorno As Boolean = New LotacaoHistoricoBusiness().UpdateLotacao("update LOTACAOAGP SET FUNCAOATUAL = 0 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & CInt(codigoTextBox.Text) & " and FuncaoAtual = 1")

                        End If

                        ' Each checked flag is first reset to 0 on all of the chapa's LOTACAOAGP
                        ' rows, with no funcao or tpregistro filter, so no older row keeps it once
                        ' this record is saved.
                        If funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Then

                            Dim rRetorno As Boolean = New LotacaoHistoricoBusiness().UpdateLotacao("update LOTACAOAGP SET FUNCAOCOMISSAOATUAL = 0 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & CInt(codigoTextBox.Text) & " and FUNCAOCOMISSAOATUAL = 1")

                        End If

                        If FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Then

                            Dim rRetorno As Boolean = New LotacaoHistoricoBusiness().UpdateLotacao("update LOTACAOAGP SET FUNCAOConfiancaAtual = 0 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & CInt(codigoTextBox.Text) & " and FUNCAOConfiancaAtual = 1")

                        End If

                        If funcaoReadaptadaCheckBox.CheckState = CheckState.Checked Then

                            Dim rRetorno As Boolean = New LotacaoHistoricoBusiness().UpdateLotacao("update LOTACAOAGP SET FUNCAOReadaptadaAtual = 0 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & CInt(codigoTextBox.Text) & " and FUNCAOReadaptadaAtual = 1")

                        End If

                    End If

            End Select

            ' Lotacao is built from the controls only after validation and the flag reset, so it
            ' reflects any value set above, such as a faixa forced to 0.
            Lotacao = AlimentaObjeto()

            ' A new record is inserted; any other operacao updates the loaded record.
            If operacao = EnumHelper.OperacaoNet.Novo Then

                Dim Resultado As Boolean = New LotacaoHistoricoBusiness().InsertLotacao(Lotacao)

                ' For a new cargo record, a No answer creates no ATIVO history; GravaFuncaoAtual
                ' and the form reset and reload at the end still run.
                If tipoCadastroComboBox.SelectedIndex = 0 Then

                    If MsgBox("Deseja criar um histórico de lotação 'ATIVO' para esta lotação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Folha de Pagamento") = MsgBoxResult.Yes Then
                        ' The ATIVO history is inserted only on Yes, and acquisition periods are
                        ' checked only when the record is also the principal function.
                        Resultado = New LotacaoHistoricoBusiness().InsertLotacaoHistórico(Lotacao)
                        If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Then
                            VerificaPeriodosAquisitivos()
                        End If
                    End If

                End If


            Else

                ' Update path: the record is rewritten from Lotacao before its history rows are
                ' considered.
                Dim Resultado2 As Boolean = New LotacaoHistoricoBusiness().UPDATE(Lotacao)
                ' The history rows take the new dates only for cargo records, and only when either
                ' date differs from the one loaded (DtExercicioAnt, DtLotacaoAnt).
                If tipoCadastroComboBox.SelectedIndex + 1 = 1 Then 'cargo
                    If DtExercicioAnt <> CDate(dataExercicioTextBox.Text) Or DtLotacaoAnt <> CDate(dataLotacaoTextBox.Text) Then
                        Resultado2 = New LotacaoHistoricoBusiness().UPDATELotacaoHistórico(Lotacao)
                    End If

                End If
                'Não dá para mudar o Dt de Exercio Antigo por causa da afpai01, pois a chave de ligação é feita pela Dt de Exercicio do cargo/funçao, portanto, quando marcar uma das checkbox, ao sair da tela, ela vai retornar com o recaman das antigas checkbox marcados.

                If FuncAtual <> cargoFuncaoPrincipalCheckBox.CheckState Or FuncComissaoAtual <> funcaoComissaoAtualCheckBox.CheckState Or FuncConfiancaAtual <> FuncaoConfiancaAtualCheckBox.CheckState Or FUNCAOReadaptadaAtual <> funcaoReadaptadaCheckBox.CheckState Then
                    ' Each checkbox whose state differs from the value loaded with the record
                    ' (FuncAtual and the others) blanks its group of columns in the employee's
                    ' AFPAI07 row for the current competência. For example, comissão going from
                    ' checked to unchecked nulls FuncaoComissao, its description, faixa, salary
                    ' and date, and sets FxSal_fc_Calc to 0. A change from unchecked to checked
                    ' blanks the columns too, and for a cargo record GravaFuncaoAtual runs further
                    ' down because the box is now checked.
                    If FuncAtual <> cargoFuncaoPrincipalCheckBox.CheckState Then
                        Resultado2 = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set CgFuncao = NULL, FuncDescr = NULL, FxSal = NULL, Salario = NULL, DataLotacao = NULL where CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))
                    End If

                    If FuncComissaoAtual <> funcaoComissaoAtualCheckBox.CheckState Then
                        Resultado2 = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoComissao = NULL, DescricaoFComissao = NULL, FxSalFuncaoComissao = NULL, SalarioFComissao = NULL, Data_Comissionada = NULL, FxSal_fc_Calc = 0 where  CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))
                    End If

                    If FuncConfiancaAtual <> FuncaoConfiancaAtualCheckBox.CheckState Then
                        Resultado2 = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoConfianca = NULL, DtNomeacao = NULL where CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))
                    End If

                    If FUNCAOReadaptadaAtual <> funcaoReadaptadaCheckBox.CheckState Then
                        ' descfunr is the readapted description GravaFuncaoAtual writes; the
                        ' principal function's FUNCDESCR stays.
                        Resultado2 = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set codfunr = NULL, descfunr = NULL, dtini = NULL where CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & CInt(codigoTextBox.Text))

                    End If

                End If

                ' ID holds the record clicked in the grid. Ler refills the controls, so the values
                ' stored below come from the reloaded record.
                With New LotacaoHistoricoBusiness().GetLotacaoHistorico("Select ID from LOTACAOAGP where id = " & ID)
                    If Not IsNothing(.ID) Then
                        ID = .ID
                        Me.Ler(ID)
                    End If

                End With


            End If

            ' These fields are taken after the reload on the update path, so they come from the
            ' controls as Ler refilled them.
            Func = funcaoTextBox.Text
            TPREGISTRO = tipoCadastroComboBox.SelectedIndex + 1
            DtExercicio = dataExercicioTextBox.Text
            DtLotacao = dataLotacaoTextBox.Text

            ' Val turns an empty or non-numeric label into 0.
            IDAntigo = Val(LBLID.Text)

            ' A cargo record with any current flag checked calls GravaFuncaoAtual. A history
            ' record (type 2) calls EncerraLotacao only for situação 06 or 07 when the removal
            ' prompt was confirmed; other types call neither.
            If TPREGISTRO = 1 Then
                If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Or funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Or FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Or funcaoReadaptadaCheckBox.CheckState = CheckState.Checked Then
                    GravaFuncaoAtual()
                End If
            ElseIf TPREGISTRO = 2 And (situacaoComboBox.Text = "06 - Encerramento de Lotação" Or situacaoComboBox.Text = "07 - Exonerado") And rRemoveFuncao = True Then
                EncerraLotacao()
            End If

            ' The form resets and reloads its grid only once a save has gone through; each earlier
            ' Exit Sub skips this block.
            MostraBotao()
            Call limpar()
            CarregaConsulta()
            Me.Trava(EnumHelper.Botoes.Inicio)

        End If
    End Sub
End Class
