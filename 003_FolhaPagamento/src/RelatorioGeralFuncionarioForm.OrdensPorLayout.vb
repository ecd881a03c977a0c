Partial Public Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

#Region "Informações para calculo"


    ''' <summary>
    ''' Maps the three data-group boxes (dadosCalculo, bancoPagamento, informacoesRAIS) to the sort
    ''' options that may be chosen. The eight blocks cover every Checked/Unchecked combination, and
    ''' together they follow an additive rule. codigo, nome, secao, atividade and tipoMovimento are
    ''' always on. dadosCalculo adds dataAdmissao, codigoFuncao, descricaoFuncao, faixaSalarial,
    ''' valorSalario and dataDemissao. bancoPagamento adds bancoPagamento, agencia and
    ''' ordemCategoria. informacoesRAIS adds vinculoRais. CPF, RG, PIS and ordemEscolaridade stay
    ''' off in every case. A change to one group's options has to be repeated in every block where
    ''' that box is ticked.
    ''' </summary>
    Sub FiltroInformacoesParaCalculo()
        ' The method reads only the CheckState of the three group boxes and writes only Checked
        ' and Enabled on the nineteen sort radios, so its outcome depends on nothing else on the
        ' form and it returns no value. If an assignment throws, the Catch discards the exception
        ' and the method returns normally. The radios then keep whatever the running block had set
        ' up to that point.
        Try
            ' The eight conditions are mutually exclusive, so at most one block runs per call. A
            ' box in CheckState.Indeterminate matches none of them and leaves every sort option as
            ' it was.
            If dadosCalculoCheckBox.CheckState = CheckState.Unchecked And bancoPagamentoCheckBox.CheckState = CheckState.Unchecked And informacoesRAISCheckBox.CheckState = CheckState.Unchecked Then
                ' Selecting codigo first moves the choice off any option this block is about to
                ' disable, so a disabled radio does not stay selected. codigo is enabled in every
                ' table in this file, which makes it the one default that always remains pickable.
                codigoRadioButton.Checked = True
                ' Assigning Checked works on a radio that is still disabled, so codigo can be
                ' selected before it is re-enabled here. If codigo was already the checked radio,
                ' the assignment changes nothing and raises no CheckedChanged.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                ' With all three boxes clear, five of the nineteen sorts stay enabled and these
                ' fourteen are switched off. Example: a user with valorSalario selected who
                ' unticks dadosCalculo lands in this block. The codigo selection above moves the
                ' choice first, so valorSalario ends up both unchecked and disabled.
                dataAdmissaoRadioButton.Enabled = False
                codigoFuncaoRadioButton.Enabled = False
                descricaoFuncaoRadioButton.Enabled = False
                faixaSalarialRadioButton.Enabled = False
                valorSalarioRadioButton.Enabled = False
                dataDemissaoRadioButton.Enabled = False
                bancoPagamentoRadioButton.Enabled = False
                agenciaRadioButton.Enabled = False
                vinculoRaisRadioButton.Enabled = False
                ' No block in this method ever enables CPF, RG or PIS. Among the handlers below,
                ' inforPermanentes, the three NascAdmCpfRgPis layouts and unticking
                ' listarDependented turn all three on.
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = False

            End If

            ' Only informacoesRAIS ticked: the base five plus vinculoRais.
            If dadosCalculoCheckBox.CheckState = CheckState.Unchecked And bancoPagamentoCheckBox.CheckState = CheckState.Unchecked And informacoesRAISCheckBox.CheckState = CheckState.Checked Then
                codigoRadioButton.Checked = True
                ' Trace for this block: dadosCalculo Unchecked, bancoPagamento Unchecked and
                ' informacoesRAIS Checked leave six sorts enabled (the base five and vinculoRais)
                ' and thirteen disabled.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = False
                codigoFuncaoRadioButton.Enabled = False
                descricaoFuncaoRadioButton.Enabled = False
                faixaSalarialRadioButton.Enabled = False
                valorSalarioRadioButton.Enabled = False
                dataDemissaoRadioButton.Enabled = False
                bancoPagamentoRadioButton.Enabled = False
                agenciaRadioButton.Enabled = False
                ' vinculoRais is the only sort the informacoesRAIS box contributes. Each block
                ' where that box is Checked sets it True, and each block where it is Unchecked
                ' sets it False.
                vinculoRaisRadioButton.Enabled = True
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = False

            End If

            ' Only bancoPagamento ticked: the base five plus bancoPagamento, agencia and
            ' ordemCategoria.
            If dadosCalculoCheckBox.CheckState = CheckState.Unchecked And bancoPagamentoCheckBox.CheckState = CheckState.Checked And informacoesRAISCheckBox.CheckState = CheckState.Unchecked Then
                codigoRadioButton.Checked = True
                ' Only bancoPagamento ticked gives eight enabled sorts and eleven disabled ones.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = False
                codigoFuncaoRadioButton.Enabled = False
                descricaoFuncaoRadioButton.Enabled = False
                faixaSalarialRadioButton.Enabled = False
                valorSalarioRadioButton.Enabled = False
                dataDemissaoRadioButton.Enabled = False
                ' bancoPagamento, agencia and ordemCategoria are switched together in every table
                ' of this file, data-group blocks and layout handlers alike. ordemCategoria is
                ' listed last but follows the bancoPagamento box, not its position in the list.
                bancoPagamentoRadioButton.Enabled = True
                agenciaRadioButton.Enabled = True
                vinculoRaisRadioButton.Enabled = False
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = True

            End If


            ' bancoPagamento and informacoesRAIS ticked: the union of the two blocks above, still
            ' without the dadosCalculo sorts.
            If dadosCalculoCheckBox.CheckState = CheckState.Unchecked And bancoPagamentoCheckBox.CheckState = CheckState.Checked And informacoesRAISCheckBox.CheckState = CheckState.Checked Then
                codigoRadioButton.Checked = True
                ' bancoPagamento plus informacoesRAIS yields nine enabled sorts: the base five,
                ' bancoPagamento, agencia, vinculoRais and ordemCategoria. The six dadosCalculo
                ' sorts stay off.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = False
                codigoFuncaoRadioButton.Enabled = False
                descricaoFuncaoRadioButton.Enabled = False
                faixaSalarialRadioButton.Enabled = False
                valorSalarioRadioButton.Enabled = False
                dataDemissaoRadioButton.Enabled = False
                bancoPagamentoRadioButton.Enabled = True
                agenciaRadioButton.Enabled = True
                vinculoRaisRadioButton.Enabled = True
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = True

            End If

            'segunda leva dos comandos from marcados
            If dadosCalculoCheckBox.CheckState = CheckState.Checked And bancoPagamentoCheckBox.CheckState = CheckState.Unchecked And informacoesRAISCheckBox.CheckState = CheckState.Unchecked Then
                ' Only dadosCalculo ticked: the base five plus the six admission, function, salary
                ' and dismissal sorts.
                codigoRadioButton.Checked = True
                ' Only dadosCalculo ticked gives eleven enabled sorts and eight disabled ones.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                ' Within this method the six dadosCalculo sorts move as one unit. Every block sets
                ' all six to the same value, which matches the state of the dadosCalculo box. No
                ' block enables, for instance, dataAdmissao without valorSalario.
                dataAdmissaoRadioButton.Enabled = True
                codigoFuncaoRadioButton.Enabled = True
                descricaoFuncaoRadioButton.Enabled = True
                faixaSalarialRadioButton.Enabled = True
                valorSalarioRadioButton.Enabled = True
                dataDemissaoRadioButton.Enabled = True
                bancoPagamentoRadioButton.Enabled = False
                agenciaRadioButton.Enabled = False
                vinculoRaisRadioButton.Enabled = False
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = False
            End If
            ' dadosCalculo and informacoesRAIS ticked: the dadosCalculo sorts plus vinculoRais,
            ' with no bank sorts.
            If dadosCalculoCheckBox.CheckState = CheckState.Checked And bancoPagamentoCheckBox.CheckState = CheckState.Unchecked And informacoesRAISCheckBox.CheckState = CheckState.Checked Then
                codigoRadioButton.Checked = True
                ' dadosCalculo plus informacoesRAIS gives twelve enabled sorts and seven disabled
                ' ones.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = True
                codigoFuncaoRadioButton.Enabled = True
                descricaoFuncaoRadioButton.Enabled = True
                faixaSalarialRadioButton.Enabled = True
                valorSalarioRadioButton.Enabled = True
                dataDemissaoRadioButton.Enabled = True
                bancoPagamentoRadioButton.Enabled = False
                agenciaRadioButton.Enabled = False
                vinculoRaisRadioButton.Enabled = True
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = False
            End If

            'terceira leva dos comandos from marcados
            If dadosCalculoCheckBox.CheckState = CheckState.Checked And bancoPagamentoCheckBox.CheckState = CheckState.Checked And informacoesRAISCheckBox.CheckState = CheckState.Unchecked Then
                ' dadosCalculo and bancoPagamento ticked: every optional sort except vinculoRais.
                codigoRadioButton.Checked = True
                ' Trace: Checked, Checked, Unchecked gives fourteen enabled sorts, the base five
                ' plus the six dadosCalculo sorts plus the three bank-related ones. The five left
                ' off are vinculoRais, CPF, RG, PIS and ordemEscolaridade.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = True
                codigoFuncaoRadioButton.Enabled = True
                descricaoFuncaoRadioButton.Enabled = True
                faixaSalarialRadioButton.Enabled = True
                valorSalarioRadioButton.Enabled = True
                dataDemissaoRadioButton.Enabled = True
                bancoPagamentoRadioButton.Enabled = True
                agenciaRadioButton.Enabled = True
                vinculoRaisRadioButton.Enabled = False
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = True
            End If
            ' All three ticked: every sort except CPF, RG, PIS and ordemEscolaridade.
            If dadosCalculoCheckBox.CheckState = CheckState.Checked And bancoPagamentoCheckBox.CheckState = CheckState.Checked And informacoesRAISCheckBox.CheckState = CheckState.Checked Then
                codigoRadioButton.Checked = True
                ' This is the widest table the method can produce, with fifteen sorts enabled and
                ' four disabled. It still differs from the table applied when listarDependented is
                ' unticked: here tipoMovimento is on, while CPF, RG and PIS are off.
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = True
                tipoMovimentoRadioButton.Enabled = True
                dataAdmissaoRadioButton.Enabled = True
                codigoFuncaoRadioButton.Enabled = True
                descricaoFuncaoRadioButton.Enabled = True
                faixaSalarialRadioButton.Enabled = True
                valorSalarioRadioButton.Enabled = True
                dataDemissaoRadioButton.Enabled = True
                bancoPagamentoRadioButton.Enabled = True
                agenciaRadioButton.Enabled = True
                vinculoRaisRadioButton.Enabled = True
                ' Even with every group ticked, the identity-document sorts stay off. They are
                ' only reached through a layout table or through unticking listarDependented.
                CPFRadioButton.Enabled = False
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = True
            End If

        Catch ex As Exception

        End Try


    End Sub

#End Region


#Region "Saídas de impressão e opções de campos"

    ''' <summary>
    ''' Each layout handler below sets all twenty sort radios. Whichever table ran last therefore
    ''' wins outright. Picking a layout discards what FiltroInformacoesParaCalculo enabled, and a
    ''' later call of that method discards the layout's table. A new sort radio must be added to
    ''' every table, or it keeps whatever state the previous table left.
    ''' </summary>
    Private Sub inforPermanentesRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles inforPermanentesRadioButton.CheckedChanged

        ' CheckedChanged also fires for the radio that loses the check. This guard lets only the
        ' newly selected layout apply its table. inforPermanentes allows codigo, nome, CPF, RG and
        ' PIS.
        If inforPermanentesRadioButton.Checked = True Then
            ' codigo is selected first, as in every table in this file, so any sort this layout is
            ' about to disable cannot stay selected. Example: a prior choice of secao is moved to
            ' codigo before secao is disabled two assignments later.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            ' secao, atividade and tipoMovimento are enabled by every data-group block but are
            ' switched off here. If FiltroInformacoesParaCalculo runs after this layout and one of
            ' its blocks matches, they come back on.
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub permResumidoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles permResumidoRadioButton.CheckedChanged

        ' Same table as permResuConjugeRadioButton: codigo, nome and CPF only.
        If permResumidoRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            ' CPF is the only identity-document sort this layout keeps. RG and PIS, which
            ' inforPermanentes allows, are disabled here.
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Its table matches permResumido's value for value, but the two handlers share no code. An
    ''' edit to one has to be copied by hand to keep them equal.
    ''' </summary>
    Private Sub permResuConjugeRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles permResuConjugeRadioButton.CheckedChanged

        If permResuConjugeRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on both tick and untick. While dependents are listed, codigo is the only sort left
    ''' enabled, and it is selected.
    ''' </summary>
    Private Sub listarDependentedCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles listarDependentedCheckBox.CheckedChanged

        ' The test is on CheckState rather than Checked, so a box left Indeterminate falls to the
        ' Else branch and receives the wide table.
        If listarDependentedCheckBox.CheckState = CheckState.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            ' Every sort but codigo is disabled, the narrowest table in the file. While the box
            ' stays ticked the user cannot move the selection away from codigo, because the other
            ' radios do not accept clicks.
            nomeRadioButton.Enabled = False
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        Else
            ' Unticking does not return to the selected layout's table or to the data-group rules.
            ' Whatever layout is active, it enables every sort except tipoMovimento and
            ' ordemEscolaridade.
            codigoRadioButton.Checked = True
            ' Example: with filtroEscolaridade as the layout, ordemEscolaridade is enabled.
            ' Ticking and then unticking this box leaves ordemEscolaridade disabled, codigo
            ' selected and seventeen of the nineteen sorts enabled.
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = True
            ' tipoMovimento stays off in this table, while every block of
            ' FiltroInformacoesParaCalculo enables it.
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = True
            valorSalarioRadioButton.Enabled = True
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = True
            agenciaRadioButton.Enabled = True
            vinculoRaisRadioButton.Enabled = True
            ' CPF, RG and PIS all come on here together, alongside every data-group and
            ' bank-related sort.
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = True
        End If

    End Sub

    Private Sub rhControleRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles rhControleRadioButton.CheckedChanged
        ' rhControle, localTrabalho, enderecoSecao and separadoSecao share one table: codigo,
        ' nome, secao, codigoFuncao and descricaoFuncao. A change meant for all four has to be
        ' made in each handler.
        If rhControleRadioButton.Checked = True Then
            ' When the layout loses the check the guard skips everything. The sort radios are then
            ' left to whichever handler applies the newly chosen layout's table.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            ' codigoFuncao and descricaoFuncao are enabled here without the other four
            ' dadosCalculo sorts. No block of FiltroInformacoesParaCalculo produces that pairing.
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub localTrabalhoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles localTrabalhoRadioButton.CheckedChanged
        ' Applies the rhControle table unchanged. Like every layout here it writes all nineteen
        ' Enabled values, so nothing enabled by the previous layout survives.
        If localTrabalhoRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub enderecoSecaoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles enderecoSecaoRadioButton.CheckedChanged
        If enderecoSecaoRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            ' secao stays enabled in this table, unlike in enderecoRadioButton's table, which
            ' allows only codigo and nome.
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub enderecoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles enderecoRadioButton.CheckedChanged
        ' Same table as emailRadioButton: only codigo and nome.
        If enderecoRadioButton.Checked = True Then
            ' Two sorts enabled and seventeen disabled. After this runs, the selection can only be
            ' codigo or nome.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub filtroEscolaridadeRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles filtroEscolaridadeRadioButton.CheckedChanged
        ' This is the only place ordemEscolaridade is enabled. Besides it, only codigo and nome
        ' are allowed.
        If filtroEscolaridadeRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ' When any other layout is applied later, ordemEscolaridade is disabled again. If it
            ' was the selected sort, that layout's codigo selection clears it before the disable.
            ordemEscolaridadeRadioButton.Enabled = True
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub nomCpfAdmDemRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles nomCpfAdmDemRadioButton.CheckedChanged
        ' This is the only layout that opens the extra hiring and dismissal filters. The flyout
        ' pops up and outrosFiltrosGroupBox becomes usable. Its sorts are codigo, nome,
        ' dataAdmissao, dataDemissao and CPF.
        If nomCpfAdmDemRadioButton.Checked = True Then
            FlyoutPanelControl2.FlyoutPanel.ShowPopup()
            ToolStrip3.Focus()
            ' The group is enabled before the sort table is applied. The Else branch below is the
            ' only code in this file that disables it again.
            outrosFiltrosGroupBox.Enabled = True
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            ' dataAdmissao and dataDemissao are enabled without the other four dadosCalculo sorts.
            ' This layout therefore allows them whatever state the dadosCalculo box is in.
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        Else
            ' This branch runs whenever another layout takes the selection, so leaving this layout
            ' always resets the extra filters. It clears the six contract-type boxes, the three
            ' comparison radios and demissaoTextBox, then disables the group. Those values never
            ' carry over to a report printed with a different layout.
            FlyoutPanel3.HideBeakForm()
            ' Focus goes to botoesToolStrip, the same target both Voltar buttons use after hiding
            ' their flyouts.
            botoesToolStrip.Focus()
            ' The contract-type boxes are reset through CheckState rather than Checked, which also
            ' clears a box left Indeterminate.
            estatutarioCheckBox.CheckState = CheckState.Unchecked
            celetistaCheckBox.CheckState = CheckState.Unchecked
            determinadoCheckBox.CheckState = CheckState.Unchecked
            indeterminadoCheckBox.CheckState = CheckState.Unchecked
            politicoCheckBox.CheckState = CheckState.Unchecked
            naoPoliticoCheckBox.CheckState = CheckState.Unchecked
            ' With all three unchecked, no comparison is chosen until the user picks one again.
            menorQueRadioButton.Checked = False
            igualARadioButton.Checked = False
            maiorQueRadioButton.Checked = False
            demissaoTextBox.Clear()
            ' Disabling the group last leaves the cleared values behind a disabled group until
            ' this layout is checked again and re-enables it.
            outrosFiltrosGroupBox.Enabled = False
        End If
    End Sub

    Private Sub nomCpfAdmDemVoltarButton_Click(sender As Object, e As EventArgs) Handles nomCpfAdmDemVoltarButton.Click
        ' Only hides the flyout and returns focus to the main toolbar. Unlike leaving the layout,
        ' this keeps the filter values already entered.
        FlyoutPanel3.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    Private Sub desligadosVoltarButton_Click(sender As Object, e As EventArgs) Handles desligadosVoltarButton.Click
        ' Hides FlyoutPanel2 and hands focus to botoesToolStrip. No check box, radio button or
        ' text box value is changed.
        FlyoutPanel2.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    Private Sub emailRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles emailRadioButton.CheckedChanged
        If emailRadioButton.Checked = True Then
            ' The two-sort table here must be edited together with enderecoRadioButton's, because
            ' the handlers share no code.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If

    End Sub

    Private Sub separadoSecaoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles separadoSecaoRadioButton.CheckedChanged
        If separadoSecaoRadioButton.Checked = True Then
            ' This is the fourth copy of the rhControle table, and none of the nineteen values
            ' differ among the four copies.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If

    End Sub

    Private Sub NascAdmCpfRgPisRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles NascAdmCpfRgPisRadioButton.CheckedChanged
        ' NascAdmCpfRgPis, nascAdmCpfRgPisSecao and nascAdmCpfRgPisMae share one table: codigo,
        ' nome, secao, dataAdmissao, CPF, RG and PIS.
        If NascAdmCpfRgPisRadioButton.Checked = True Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            ' dataAdmissao is the single dadosCalculo sort this table allows. dataDemissao, which
            ' nomCpfAdmDem enables alongside it, stays off here.
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub nascAdmCpfRgPisSecaoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles nascAdmCpfRgPisSecaoRadioButton.CheckedChanged
        If nascAdmCpfRgPisSecaoRadioButton.Checked = True Then
            ' This is the second copy of the seven-sort table; seven sorts are enabled and twelve
            ' disabled. All three copies have to change together to stay in step.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    Private Sub nascAdmCpfRgPisMaeRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles nascAdmCpfRgPisMaeRadioButton.CheckedChanged
        If nascAdmCpfRgPisMaeRadioButton.Checked = True Then
            ' This is the third copy of the NascAdmCpfRgPis table. Like the other two, it leaves
            ' RG and PIS selectable together with CPF.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub
#End Region


End Class
