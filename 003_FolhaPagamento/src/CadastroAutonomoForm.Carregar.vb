' Copies one Business.CadastroAutonomo record into the form's controls, or hands principalPanel to
' Utils.Limpar when the record is Nothing. Single-letter or two-digit stored codes for marital
' status, sex, education and nationality are turned into the display text of the matching combo
' item. Other numeric fields set SelectedIndex directly, some shifted down by one because they are
' stored one-based. Values that are Nothing, empty or zero are shown as blank boxes or as no
' selection. The birthplace text is passed to AlimentaCidadeIBGE right after it is loaded, so that
' call sees this record's city.
Partial Public Class CadastroAutonomoForm
    Inherits Form

    ''' <summary>
    ''' Passing Nothing is how the form is reset: the Else branch at the end runs in place of all
    ''' the loading steps.
    ''' </summary>
    Public Sub Carregar(ByVal autonomo As Business.CadastroAutonomo)

        If Not autonomo Is Nothing Then

            Me.codigoTextBox.Text = autonomo.Codigo
            Me.digitoTextBox.Text = autonomo.DIGITO
            Me.nomeTextBox.Text = autonomo.NOME

            ' Autonomo
            If autonomo.DTNASC Is Nothing Then
                Me.dataNascimentoTextBox.Text = ""
            Else
                ' A missing birth date becomes an empty box; otherwise the stored value is
                ' converted to text for display.
                Me.dataNascimentoTextBox.Text = autonomo.DTNASC
            End If
            Me.CPFTextBox.Text = autonomo.CPF
            If autonomo.DtInicio Is Nothing Then
                Me.dataInicioAtividadeTextBox.Text = ""
            Else
                Me.dataInicioAtividadeTextBox.Text = autonomo.DtInicio
            End If
            ' Only a True flag checks the box; False unchecks it.
            If autonomo.Ativo = True Then
                Me.ativoCheckBox.CheckState = CheckState.Checked
            Else
                Me.ativoCheckBox.CheckState = CheckState.Unchecked
            End If

            ' Every branch writes combo text for a known code. A code with no branch writes
            ' nothing, so the text left from an earlier record or an earlier edit stays visible.
            If autonomo.ESTCIVIL = "" Then
                Me.estadoCivilComboBox.Text = ""
            ElseIf autonomo.ESTCIVIL = "S" Then
                Me.estadoCivilComboBox.Text = "Solteiro (a)"
            ElseIf autonomo.ESTCIVIL = "C" Then
                Me.estadoCivilComboBox.Text = "Casado (a)"
            ElseIf autonomo.ESTCIVIL = "M" Then
                Me.estadoCivilComboBox.Text = "Companheiro (a)"
            ElseIf autonomo.ESTCIVIL = "V" Then
                Me.estadoCivilComboBox.Text = "Viúvo (a)"
            ElseIf autonomo.ESTCIVIL = "D" Then
                Me.estadoCivilComboBox.Text = "Separado (a)"
            ElseIf autonomo.ESTCIVIL = "E" Then
                Me.estadoCivilComboBox.Text = "Desquitado (a)"
            ElseIf autonomo.ESTCIVIL = "I" Then
                Me.estadoCivilComboBox.Text = "Divorciado (a)"

            End If

            If autonomo.SEXO = "" Then
                Me.sexoComboBox.Text = ""
            ElseIf autonomo.SEXO = "F" Then
                Me.sexoComboBox.Text = "Feminino"
            ElseIf autonomo.SEXO = "M" Then
                Me.sexoComboBox.Text = "Masculino"
            End If

            ' COR is used as a zero-based index with no offset, so 0 selects the first color item.
            Me.corComboBox.SelectedIndex = autonomo.COR

            If autonomo.ALVARA = "" Then
                Me.alvaraComboBox.SelectedIndex = -1

            Else
                ' ALVARA is a one-based numeric string. For example, "2" becomes 2.0 through CDbl,
                ' minus 1 gives 1, and the second item is selected. An empty string skips the
                ' conversion and clears the selection with -1.
                Me.alvaraComboBox.SelectedIndex = CDbl(autonomo.ALVARA) - 1
            End If

            ' DEFICIENTE uses the same one-based shift as ALVARA, so "1" selects index 0. Unlike
            ' ALVARA, it has no empty-string branch before CDbl.
            Me.deficienteFisicoComboBox.SelectedIndex = CDbl(autonomo.DEFICIENTE) - 1
            ' TIPODEFICIENCIA is zero-based and assigned without an offset.
            Me.tipoCaracteristicasComboBox.SelectedIndex = autonomo.TIPODEFICIENCIA

            ' Nothing clears the selection. Codes "01" to "14" pick the text with the same
            ' two-digit prefix, and any other value leaves the combo unchanged.
            If autonomo.INSTRAIS Is Nothing Then
                Me.tipoInstrucaoComboBox.SelectedIndex = -1

            ElseIf autonomo.INSTRAIS = "01" Then
                Me.tipoInstrucaoComboBox.Text = "01 - Analfabeto"

            ElseIf autonomo.INSTRAIS = "02" Then
                Me.tipoInstrucaoComboBox.Text = "02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)"
            ElseIf autonomo.INSTRAIS = "03" Then
                Me.tipoInstrucaoComboBox.Text = "03 - 5º ano completo do Ensino Fundamental"
            ElseIf autonomo.INSTRAIS = "04" Then
                Me.tipoInstrucaoComboBox.Text = "04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)"
            ElseIf autonomo.INSTRAIS = "05" Then
                Me.tipoInstrucaoComboBox.Text = "05 - Ensino Fundamental completo"
            ElseIf autonomo.INSTRAIS = "06" Then
                Me.tipoInstrucaoComboBox.Text = "06 - Ensino médio incompleto"
            ElseIf autonomo.INSTRAIS = "07" Then
                Me.tipoInstrucaoComboBox.Text = "07 - Ensino médio completo"
            ElseIf autonomo.INSTRAIS = "08" Then
                Me.tipoInstrucaoComboBox.Text = "08 - Educação superior incompleta"
            ElseIf autonomo.INSTRAIS = "09" Then
                Me.tipoInstrucaoComboBox.Text = "09 - Educação superior completa"
            ElseIf autonomo.INSTRAIS = "10" Then
                Me.tipoInstrucaoComboBox.Text = "10 - Mestrado completo"
            ElseIf autonomo.INSTRAIS = "11" Then
                Me.tipoInstrucaoComboBox.Text = "11 - Doutorado completo"
            ElseIf autonomo.INSTRAIS = "12" Then
                Me.tipoInstrucaoComboBox.Text = "12 - Ensino técnico"
            ElseIf autonomo.INSTRAIS = "13" Then
                Me.tipoInstrucaoComboBox.Text = "13 - Pós-Doutorado"
            ElseIf autonomo.INSTRAIS = "14" Then
                Me.tipoInstrucaoComboBox.Text = "14 - Especialização"
            End If


            ' The city name is loaded first so that the next call gets this record's birthplace
            ' and not stale text.
            Me.descricaoNaturalidadeTextBox.Text = autonomo.CIDADE
            AlimentaCidadeIBGE(Me.descricaoNaturalidadeTextBox.Text)
            Me.codigoPaisTextBox.Text = autonomo.PaisNascimento

            ' Zero blanks the nationality; otherwise the value is matched against two-digit codes.
            ' Codes without a branch, such as "33", leave the previous text in place.
            If autonomo.NACRAIS = 0 Then
                Me.nacionalidadeComboBox.Text = ""

            ElseIf autonomo.NACRAIS = "10" Then
                Me.nacionalidadeComboBox.Text = "10 - Brasileiro"

            ElseIf autonomo.NACRAIS = "20" Then
                Me.nacionalidadeComboBox.Text = "20 - Naturalizado Brasileiro"

            ElseIf autonomo.NACRAIS = "21" Then
                Me.nacionalidadeComboBox.Text = "21 - Argentino"

            ElseIf autonomo.NACRAIS = "22" Then
                Me.nacionalidadeComboBox.Text = "22 - Boliviano"

            ElseIf autonomo.NACRAIS = "23" Then
                Me.nacionalidadeComboBox.Text = "23 - Chileno"

            ElseIf autonomo.NACRAIS = "24" Then
                Me.nacionalidadeComboBox.Text = "24 - Paraguaio"

            ElseIf autonomo.NACRAIS = "25" Then
                Me.nacionalidadeComboBox.Text = "25 - Uruguaio"

            ElseIf autonomo.NACRAIS = "30" Then
                Me.nacionalidadeComboBox.Text = "30 - Alemão"

            ElseIf autonomo.NACRAIS = "31" Then
                Me.nacionalidadeComboBox.Text = "31 - Belga"

            ElseIf autonomo.NACRAIS = "32" Then
                Me.nacionalidadeComboBox.Text = "32 - Britânico"

            ElseIf autonomo.NACRAIS = "34" Then
                Me.nacionalidadeComboBox.Text = "34 - Canadense"

            ElseIf autonomo.NACRAIS = "35" Then
                Me.nacionalidadeComboBox.Text = "35 - Espanhol"

            ElseIf autonomo.NACRAIS = "36" Then
                Me.nacionalidadeComboBox.Text = "36 - Norte Americano(EUA)"

            ElseIf autonomo.NACRAIS = "37" Then
                Me.nacionalidadeComboBox.Text = "37 - Francês"

            ElseIf autonomo.NACRAIS = "38" Then
                Me.nacionalidadeComboBox.Text = "38 - Suiço"

            ElseIf autonomo.NACRAIS = "39" Then
                Me.nacionalidadeComboBox.Text = "39 - Italiano"

            ElseIf autonomo.NACRAIS = "41" Then
                Me.nacionalidadeComboBox.Text = "41 - Japonês"

            ElseIf autonomo.NACRAIS = "42" Then
                Me.nacionalidadeComboBox.Text = "42 - Chinês"

            ElseIf autonomo.NACRAIS = "43" Then
                Me.nacionalidadeComboBox.Text = "43 - Coreano"

            ElseIf autonomo.NACRAIS = "45" Then
                Me.nacionalidadeComboBox.Text = "45 - Português"

            ElseIf autonomo.NACRAIS = "48" Then
                Me.nacionalidadeComboBox.Text = "48 - Outros Latino Americano"

            ElseIf autonomo.NACRAIS = "49" Then
                Me.nacionalidadeComboBox.Text = "49 - Outros Asiáticos"

            ElseIf autonomo.NACRAIS = "50" Then
                Me.nacionalidadeComboBox.Text = "50 - Outros"

            End If


            ' Both zero and Nothing show as an empty year. The zero test comes first, ahead of the
            ' Nothing test.
            If autonomo.ANOCHEGRAIS = 0 Then
                Me.anoChegadaTextBox.Text = ""
            ElseIf autonomo.ANOCHEGRAIS Is Nothing Then
                Me.anoChegadaTextBox.Text = ""

            Else
                Me.anoChegadaTextBox.Text = autonomo.ANOCHEGRAIS
            End If

            Me.nomePaiTextBox.Text = autonomo.NomePai
            Me.nomeMaeTextBox.Text = autonomo.NomeMae

            Me.codigoLogadouroTextBox.Text = autonomo.TipoLogradouro
            Me.enderecoTextBox.Text = autonomo.ENDERECO
            Me.numeroEnderecoTextBox.Text = autonomo.Numero
            Me.complementoTextBox.Text = autonomo.Complemento
            Me.bairroTextBox.Text = autonomo.BAIRRO
            Me.codigoCidadeEnderecoTextBox.Text = autonomo.CodigoCidade
            Me.CEPTextBox.Text = autonomo.CEP
            Me.CEPComplementoTextBox.Text = autonomo.EXT_CEP

            ' An area code that is Nothing or 0 shows blank rather than "0"; any other value is
            ' shown as text.
            If autonomo.DDD Is Nothing Then
                Me.DDDTextBox.Text = ""
            ElseIf autonomo.DDD = 0 Then
                Me.DDDTextBox.Text = ""
            Else
                Me.DDDTextBox.Text = autonomo.DDD
            End If

            ' The phone number follows the same rule as the area code: Nothing or 0 leaves the box
            ' empty.
            If autonomo.TELEFONE Is Nothing Then
                Me.telefoneTextBox.Text = ""
            ElseIf autonomo.TELEFONE = 0 Then
                Me.telefoneTextBox.Text = ""
            Else
                Me.telefoneTextBox.Text = autonomo.TELEFONE
            End If

            Me.RGTextBox.Text = autonomo.RG
            Me.numeroCarteiraTextBox.Text = autonomo.NROPROF
            Me.serieTextBox.Text = autonomo.SERIEPROF
            Me.ufCarteiraComboBox.Text = autonomo.UFPROF

            ' Only a TipoInscricao of "1" shows PASEP. Every other value, including an empty one,
            ' falls through to NIT.
            If autonomo.TipoInscricao = "1" Then
                Me.tipoInscricaoComboBox.Text = "PASEP"
            Else : Me.tipoInscricaoComboBox.Text = "NIT"
            End If

            Me.numeroInscricaoTextBox.Text = autonomo.PIS
            Me.secaoTextBox.Text = autonomo.Secao
            Me.secretariaTextBox.Text = autonomo.CodSecretaria
            Me.localTrabalhoTextBox.Text = autonomo.LocalTrabalho

            ' A missing or zero ISS percentage shows blank. Any other value is formatted with two
            ' decimals in the current culture, so 5 becomes "5.00", or "5,00" under a Brazilian
            ' locale.
            If autonomo.PorcISS Is Nothing Then
                Me.ISSTextBox.Text = ""
            ElseIf autonomo.PorcISS = 0 Then
                Me.ISSTextBox.Text = ""
            Else : Me.ISSTextBox.Text = FormatNumber(autonomo.PorcISS, 2)
            End If

            Me.funcaoTextBox.Text = autonomo.Cod_fun
            Me.CBOTextBox.Text = autonomo.CBO
            ' Ativid is zero-based and used as the index directly.
            Me.atividadeComboBox.SelectedIndex = autonomo.Ativid
            ' TipMovto is one-based, so 1 selects the first contract-type item.
            Me.tipoDadosContratuaisComboBox.SelectedIndex = autonomo.TipMovto - 1
            Me.codigoRetDirfTextBox.Text = autonomo.CodigoReceitaDirf

            ' SEFIP generation is shown as a checked box when the flag is True.
            If autonomo.GeraSefip Then
                Me.geraSefipCheckBox.CheckState = CheckState.Checked
            Else
                Me.geraSefipCheckBox.CheckState = CheckState.Unchecked
            End If

            ' This checkbox mirrors the opt-out flag directly: True means checked, meaning eSocial
            ' is not generated.
            If autonomo.NaoGerarEsocial Then
                Me.NaoGeraEsocialCheckBox.CheckState = CheckState.Checked
            Else
                Me.NaoGeraEsocialCheckBox.CheckState = CheckState.Unchecked
            End If

        Else
            ' When no record is given, principalPanel is passed to Utils.Limpar with Nothing as
            ' the second argument. None of the field assignments above run.
            Utils.Limpar(Me.principalPanel, Nothing)
        End If

    End Sub

End Class
