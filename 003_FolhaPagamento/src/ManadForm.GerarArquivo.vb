' Builds the Manad text file for the chosen period by calling one generator per register type and
' appending the lines each one returns, in a fixed order: block 0 (0000 to 0990), block K (K001 to
' K300, then K990) and block 9 (9001 to 9999). GerarArquivo creates or empties the output file
' once, then reopens it in append mode for every block, so the order of the calls here is the
' order of lines in the file. K250 and K300 are built inside this method from business-layer
' lookups for each competência and each worker, with bases, indicators and table codes computed
' inline. Along the way the method reads or sets form state: the period fields, the worker-type
' radio buttons, trabalhadorList, tipodecalculo and the count fields. A failed write shows a
' message and returns False, which keeps the lines already appended; a full run returns True.
Imports System.IO
Imports Business

Partial Public Class ManadForm
    Inherits System.Windows.Forms.Form

#Region "Arquivo Texto"

    ''' <summary>
    ''' Returns True when every block was appended, and False as soon as any write block fails. The
    ''' declared type is Object, so callers receive a boxed Boolean. Generator calls, directory
    ''' creation and file creation all sit outside the Try blocks, so their exceptions reach the
    ''' caller instead of producing the message box.
    ''' </summary>
    Private Function GerarArquivo() As Object

        ' The destination folder is taken from the text box as typed. CreateDirectory also creates
        ' any missing parent folders, so a nested path that does not exist yet is accepted.
        Dim dir As String = DestinoTextBox.Text
        If Not System.IO.Directory.Exists(dir) Then
            System.IO.Directory.CreateDirectory(dir)
        End If

        ' The month is padded to two digits and the year is appended after it. For example, MesIni
        ' 3, AnoIni 2020, MesFim 12 and AnoFim 2021 give "Manad (032020a122021).txt".
        Dim Arquivo As String = "Manad (" & Format(MesIni, "00") & AnoIni & "a" & Format(MesFim, "00") & AnoFim & ").txt"
        ' The folder and the file name are joined with a literal backslash, so the text box value
        ' is expected without a trailing separator.
        Dim caminho = dir + "\" + Arquivo
        ' File.Create empties any existing file of the same name, so a second run for the same
        ' period replaces the earlier output instead of adding to it. Closing the stream at once
        ' releases the handle, because every block below opens its own StreamWriter on this path
        ' in append mode and relies on this empty start.
        Dim arq1 = File.Create(caminho)
        arq1.Close()

        '(****Esse é o objeto que vai receber a linha tipo 0000****)
        Dim tipo0000linha As Object = tipo0000()
        ' Every block below follows this pattern. The generator runs first, outside the Try.
        ' Inside the Try, the file is reopened for append, each entry of the returned enumerable
        ' that is not Nothing is written as one line, and Using disposes the writer. Disposing
        ' flushes the writer before the next block opens the file again.
        Try
            ' If the file is missing at this point, the block is skipped without any message and
            ' the method goes on to the next register.
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)
                    ' A generator that returns Nothing adds no lines for its register and is not
                    ' treated as an error.
                    If tipo0000linha IsNot Nothing Then
                        ' The generator result is typed Object, so this For Each is late-bound. A
                        ' result that cannot be enumerated raises inside the Try and ends in the
                        ' Catch below.
                        For Each item In tipo0000linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            ' DoEvents lets the form handle pending window messages between lines,
                            ' which keeps the window responsive. It also means user input is
                            ' processed while the file is still being written.
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            ' Returning here leaves the file with only the lines appended so far. No later
            ' register is written, and the closing block 9 is not written either.
            MsgBox("Erro ao inserir linha tipo0000", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo 0001****)
        Dim tipo0001linha As Object = tipo0001()
        ' Register 0001 is appended directly after 0000. Each block opens a new writer, so no
        ' buffered data carries over from one block to the next.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipo0001linha IsNot Nothing Then
                        For Each item In tipo0001linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo0001", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo 0050****)
        Dim tipo0050Linha As Object = tipo0050()
        ' The 0050 count reported later in block 9 comes from the countB50 field, not from the
        ' number of lines written in this loop.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipo0050Linha IsNot Nothing Then
                        For Each item In tipo0050Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo0050", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo 0100****)
        Dim tipo0100Linha As Object = tipo0100()
        ' Register 0100 is the last register of block 0 before its closing register.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipo0100Linha IsNot Nothing Then
                        For Each item In tipo0100Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo0100", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo 0990****)
        Dim tipo0990linha As Object = tipo0990()
        ' Register 0990 closes block 0. It must be written before block K begins.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipo0990linha IsNot Nothing Then
                        For Each item In tipo0990linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo0990", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K001****)
        Dim tipoK001Linha As Object = tipoK001()
        ' Register K001 opens block K. Every K register below, including K250 and K300, is written
        ' after this one.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipoK001Linha IsNot Nothing Then
                        For Each item In tipoK001Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipoK001", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K050****)
        Dim tipoK050Linha As Object = tipoK050()
        ' K050 lines follow K001. Their count for block 9 is read later from countK50.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipoK050Linha IsNot Nothing Then
                        For Each item In tipoK050Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipoK050", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K100****)
        Dim tipoK100Linha As Object = tipoK100((From x In trabalhadorList
                                                Where x.Secao <> 0
                                                Select x.Secao).Distinct.ToList, (From x In trabalhadorList
                                                                                  Where x.SecaoDescricao <> ""
                                                                                  Select x.SecaoDescricao).Distinct.ToList)
        ' tipoK100 receives two lists built from trabalhadorList: the distinct non-zero Secao
        ' values and the distinct non-blank SecaoDescricao values. Each list is deduplicated
        ' separately, so this code does not pair their lengths or positions with each other.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipoK100Linha IsNot Nothing Then
                        For Each item In tipoK100Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipoK100", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K150****)
        Dim tipoK150Linha As Object = tipoK150()
        ' K150 comes after K100 and before K200, and this order is kept in the file.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipoK150Linha IsNot Nothing Then
                        For Each item In tipoK150Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipoK150", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K200****)
        Dim tipoK200Linha As Object = tipoK200()
        ' K200 is the last register produced by a generator with no arguments before the loops
        ' over competências build K250 and K300.
        Try
            If File.Exists(caminho) Then
                Using outputFile As New StreamWriter(caminho, True)
                    If tipoK200Linha IsNot Nothing Then
                        For Each item In tipoK200Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipoK200", MsgBoxStyle.Critical)
            Return False
        End Try

        '(****Esse é o objeto que vai receber a linha tipo K250****)
        Dim tipoK250Linha As Object
        '(****Esse é o objeto que vai receber a linha tipo K300****)
        Dim tipoK300Linha As Object

        '********************************************************************
        '* Essa é uma lista de meses que possui competencias no intervalo
        '* informado
        '********************************************************************
        Dim CompetenciaList = New ManadBusiness().BuscaTpCalc(AnoIni, MesIni, AnoFim, MesFim)

        '*********************************************************************************
        '* Rastrear todas as competencias que possuem movimento
        '* para montar detalhes para o registro K250
        '*********************************************************************************
        For Each Competencia In CompetenciaList
            ' Maps IDTipoCalculo to tipodecalculo: 10 gives "1", 21 gives "2", 40 gives "3",
            ' 12 gives "4", 22 gives "5", and 11, 13, 20, 30 and 31 give "6". Any other ID
            ' leaves the form field with the value set for the previous competência.
            ' The same mapping is repeated for the K300 pass, and both must stay equal.
            If Competencia.IDTipoCalculo = 10 Then
                ' tipodecalculo is a form field, not a local variable. It is set once per
                ' competência, before any K250 line of that competência is generated, and it keeps
                ' its value after the loop ends.
                tipodecalculo = "1"
            Else
                If Competencia.IDTipoCalculo = 21 Then
                    tipodecalculo = "2"
                Else
                    If Competencia.IDTipoCalculo = 40 Then
                        tipodecalculo = "3"
                    Else
                        If Competencia.IDTipoCalculo = 12 Then
                            tipodecalculo = "4"
                        Else
                            If Competencia.IDTipoCalculo = 22 Then
                                tipodecalculo = "5"
                            Else
                                ' IDs 11 and 13 share code "6" with 20, 30 and 31 below. The
                                ' separate tests give the same result as one combined test.
                                If Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 13 Then
                                    tipodecalculo = "6"
                                Else
                                    If Competencia.IDTipoCalculo = 20 Then
                                        tipodecalculo = "6"
                                    Else
                                        If Competencia.IDTipoCalculo = 30 Then
                                            tipodecalculo = "6"
                                        Else
                                            If Competencia.IDTipoCalculo = 31 Then
                                                tipodecalculo = "6"
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The worker list is rebuilt for every competência from the radio buttons. If none of
            ' the three buttons is checked, the list stays empty and that competência produces no
            ' K250 lines.
            Dim TrabalhadorCompList As New List(Of Business.Funcionario)
            ' The radio buttons are read again for each competência. Because the loops call
            ' DoEvents, a change made by the user during generation affects the competências
            ' processed after it.
            If ApenasFuncioRadioButton.Checked = True Then
                Dim x = New FuncionarioBusiness().GetFuncionarioManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                TrabalhadorCompList = x
            Else
                If ApenasAutonoRadioButton.Checked = True Then
                    Dim y = New FuncionarioBusiness().GetAutonomosManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                    TrabalhadorCompList = y
                Else
                    ' With both kinds selected, AddRange appends the autônomos to the same List
                    ' object that GetFuncionarioManad returned. Employees therefore come first and
                    ' autônomos after them, in the order each lookup returned them.
                    If AmbosRadioButton.Checked = True Then
                        Dim x = New FuncionarioBusiness().GetFuncionarioManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                        Dim y = New FuncionarioBusiness().GetAutonomosManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                        TrabalhadorCompList = x
                        TrabalhadorCompList.AddRange(y)
                    End If
                End If
            End If

            '*********************************************************************************
            '* enquanto houver trabalhador na competencia, gera o registro k250 para cada um
            '*********************************************************************************
            For Each Trabalhador In TrabalhadorCompList
                '****************************************************************
                '* Trabalhador autonomo (categoria 13)
                '****************************************************************
                If Trabalhador.Categoria = "13" Then

                    ' For an autônomo, these two zeros go into the last two arguments of tipoK250,
                    ' the same positions that receive the dependent counts for other workers.
                    Dim TotalDeVantagem As Integer = 0
                    Dim TotalDeDeducao As Integer = 0
                    ' The description is overwritten on the worker object itself, so tipoK250 sees
                    ' "TRABALHADOR AUTONOMO" whatever the lookup returned.
                    Trabalhador.FUNCDESCR = "TRABALHADOR AUTONOMO"
                    Dim ValorDeVantagem As Decimal = Trabalhador.RendimentoAutonomo
                    ' The two-decimal truncation converts the Decimal to text in the current
                    ' culture and looks for a comma. For example, 1234,5678 finds the comma at
                    ' position 5, adds 2 to get 7, keeps "1234,56" and converts that back. The cut
                    ' moves toward zero, so -12,345 becomes -12,34. If no comma is found, for
                    ' example with a whole number or a culture that writes a dot, the value is
                    ' kept unchanged.
                    Dim nposition As Integer = InStr(ValorDeVantagem, ",")
                    If nposition > 0 Then
                        nposition = nposition + 2
                        ValorDeVantagem = Mid(ValorDeVantagem, 1, nposition)
                    End If
                    ' The deduction value is also taken from RendimentoAutonomo and truncated the
                    ' same way, so both K250 values for an autônomo start from the same amount.
                    Dim ValorDeDeducao As Decimal = Trabalhador.RendimentoAutonomo
                    Dim nposition1 As Integer = InStr(ValorDeDeducao, ",")
                    If nposition1 > 0 Then
                        nposition1 = nposition1 + 2
                        ValorDeDeducao = Mid(ValorDeDeducao, 1, nposition1)
                    End If

                    ' Argument order for tipoK250: competência, worker, the two base values, then
                    ' the two numbers that hold dependent counts for other workers and zeros here.
                    tipoK250Linha = tipoK250(Competencia, Trabalhador, ValorDeVantagem, ValorDeDeducao, TotalDeVantagem, TotalDeDeducao)
                    Try
                        If File.Exists(caminho) Then
                            Using outputFile As New StreamWriter(caminho, True)
                                If tipoK250Linha IsNot Nothing Then
                                    For Each item In tipoK250Linha
                                        If item <> Nothing Then
                                            outputFile.WriteLine(item)
                                        End If
                                        Application.DoEvents()
                                    Next
                                End If
                            End Using
                        End If
                    Catch ex As Exception
                        MsgBox("Erro ao inserir linha tipoK250", MsgBoxStyle.Critical)
                        Return False
                    End Try

                Else
                    ' The worker's entries are looked up with the code as it stands before the
                    ' company mapping below changes it. An empty result skips the worker
                    ' completely, so no K250 line is written for someone with no entries in that
                    ' competência.
                    Dim TrabalhadorLancamentoList As List(Of Business.Item) = New ManadBusiness().BuscaItensFunc(Competencia.Tabela, Competencia.Codfirma, Competencia.Ano, Competencia.Mes, Competencia.Movto, Trabalhador.Codigo)
                    If TrabalhadorLancamentoList.Count > 0 Then
                        ' The two dependent counts come from different sources: a Utils lookup and
                        ' the number of rows in DependenteBusiness.List. They are passed to
                        ' tipoK250 as separate arguments.
                        Dim qtdDependente As Long = New Utils().busca_dependente_qtd(Trabalhador.Codigo, Competencia.Codfirma)
                        Dim qtdDependenteIrrf As Integer = New Business.DependenteBusiness().List(Trabalhador.Codigo, Competencia.Codfirma).Count
                        ' The calculation source depends on the competência's calculation type.
                        ' IDs 10, 11, 12, 13 and 40 use VerificaIRRF, IDs 20, 21 and 22 use
                        ' VerificaIRRF_13, and every other ID uses VerificaIRRFRec.
                        Dim CalculoIrrf As New List(Of Business.Calculo)
                        '*****************************************************************
                        '* Aqui estão sendo buscados os itens de calculo do funcionario
                        '* conforme o tipo de calculo
                        '*****************************************************************

                        If Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 12 Or Competencia.IDTipoCalculo = 13 Or Competencia.IDTipoCalculo = 40 Then
                            CalculoIrrf = New ManadBusiness().VerificaIRRF(Trabalhador.Codigo, Competencia.Ano, Competencia.Mes, Competencia.Codfirma, Competencia.Movto)
                        Else
                            If Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or Competencia.IDTipoCalculo = 22 Then
                                CalculoIrrf = New ManadBusiness().VerificaIRRF_13(Trabalhador.Codigo, Competencia.Ano, Competencia.Mes, Competencia.Codfirma, Competencia.Movto)
                            Else
                                ' This fallback covers 30 and 31 and also any ID not listed in the
                                ' two tests above.
                                CalculoIrrf = New ManadBusiness().VerificaIRRFRec(Trabalhador.Codigo, Competencia.Ano, Competencia.Mes, Competencia.Codfirma, Competencia.Movto)
                            End If
                        End If

                        ' BaseDeINSS starts at zero for each worker and is built only from the
                        ' calculation items that incide on INSS.
                        Dim BaseDeINSS As Decimal = 0

                        '*****************************************************************
                        '* Se existir IRRF ficará retornando nessa lista (CalculoIrrf)
                        '* todos os itens da tabela de calculo dele, para logo mais
                        '* apropriar os valores
                        '*****************************************************************
                        Dim verificaExisteINSS = New ManadBusiness().VerificaExisteIRRFSob13Separado(Competencia.Ano, Competencia.Mes, Competencia.Codfirma)
                        Dim ValorDeINSS As Decimal

                        ' Each calculation item is classified through its description record.
                        ' Items in tables "11" and "14" are kept out of the base. The other items
                        ' that incide on INSS are added when their code is below 500 and
                        ' subtracted from 500 up. For example, item 001 at 3000 and item 510 at
                        ' 200, both incident, give a base of 2800.
                        For Each IrrflistemsList In CalculoIrrf
                            Dim ItemDeTodaFolha As New Business.Item
                            ' The description lookup supplies CodigoTabela and IncideINSS, because
                            ' the calculation item itself carries only its code and value.
                            ItemDeTodaFolha = New ManadBusiness().verificaDescricaoItem(IrrflistemsList.Item, Competencia.Ano, Competencia.Mes, Competencia.Codfirma)
                            ' The company-level flag is checked once per competência before the
                            ' loop. When it is True, the other branch applies the same rules but
                            ' also leaves out table "04" items.
                            If verificaExisteINSS = False Then

                                ' Table "11" and "14" items only set ValorDeINSS. Each one
                                ' replaces the previous value, so the last one in the list
                                ' remains.
                                If ItemDeTodaFolha.CodigoTabela = "11" Or ItemDeTodaFolha.CodigoTabela = "14" Then
                                    ValorDeINSS = IrrflistemsList.Valor

                                Else
                                    '***************************************************************
                                    '* Essas somas é referente a incidencia de INSS
                                    '***************************************************************
                                    If ItemDeTodaFolha.IncideINSS = "S" Then
                                        ' Codes below 500 count as earnings and add to the base.
                                        ' Codes of 500 and above count as deductions and reduce
                                        ' it.
                                        If IrrflistemsList.Item < 500 Then
                                            BaseDeINSS = BaseDeINSS + IrrflistemsList.Valor
                                        Else
                                            BaseDeINSS = BaseDeINSS - IrrflistemsList.Valor
                                        End If
                                    End If
                                End If

                            Else
                                If ItemDeTodaFolha.CodigoTabela = "11" Or ItemDeTodaFolha.CodigoTabela = "14" Then
                                    ValorDeINSS = IrrflistemsList.Valor

                                Else
                                    ' In this branch a table "04" item never reaches the base,
                                    ' even when it incides on INSS.
                                    If ItemDeTodaFolha.IncideINSS = "S" And ItemDeTodaFolha.CodigoTabela <> "04" Then
                                        If IrrflistemsList.Item < 500 Then
                                            BaseDeINSS = BaseDeINSS + IrrflistemsList.Valor
                                        Else
                                            BaseDeINSS = BaseDeINSS - IrrflistemsList.Valor
                                        End If
                                    End If

                                End If
                            End If
                            Application.DoEvents()
                        Next
                        ' BaseDeINSS is cut to two decimals with the same comma search used for
                        ' the autônomo values, and it is left as is when no comma appears.
                        Dim nposition1 As Integer = InStr(BaseDeINSS, ",")
                        If nposition1 > 0 Then
                            nposition1 = nposition1 + 2
                            BaseDeINSS = Mid(BaseDeINSS, 1, nposition1)
                        End If

                        '***********************************************************
                        '* Aqui ficará sendo retornado os itens de lançamento do
                        '* Trabalhador
                        '***********************************************************

                        Dim TrabalhadorLancamentoListINSS As List(Of Business.Item) = New ManadBusiness().BuscaItensFunc(Competencia.Tabela, Competencia.Codfirma, Competencia.Ano, Competencia.Mes, Competencia.Movto, Trabalhador.Codigo)

                        '*****************************************************************
                        '* Troca de chapa conforme a empresa
                        '*****************************************************************
                        If Competencia.Codfirma = 2 Then
                            ' From this point Trabalhador.Codigo holds the mapped number, and
                            ' tipoK250 receives the worker with that code. Every lookup that needs
                            ' the original code has already run above, so any new lookup by code
                            ' must be placed before this mapping.
                            Dim NovaChapa1 As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa-Firma2", Trabalhador.Codigo)
                            Trabalhador.Codigo = NovaChapa1
                        Else
                            If Competencia.Codfirma = 3 Then
                                Dim NovaChapa As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa-Firma3", Trabalhador.Codigo)
                                Trabalhador.Codigo = NovaChapa
                            Else
                                ' Company 4 uses the map without a company suffix. Companies other
                                ' than 2, 3 and 4 keep their original worker code.
                                If Competencia.Codfirma = 4 Then
                                    Dim NovaChapa As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa", Trabalhador.Codigo)
                                    Trabalhador.Codigo = NovaChapa
                                End If
                            End If
                        End If

                        ' BaseIrrf is built from the entry list fetched above, not from the
                        ' calculation items used for BaseDeINSS.
                        Dim BaseIrrf As Decimal = 0

                        '*****************************************************************
                        '* Proventos (codigo abaixo de 500) somam e descontos subtraem,
                        '* quando o item incide em INSS (previdencia 1) ou em RPPS
                        '* (previdencia 2), conforme o tipo de calculo
                        '*****************************************************************
                        For Each Item In TrabalhadorLancamentoListINSS
                            ' All six branches follow one rule. For IDs 10, 11, 12, 13, 40, 20,
                            ' 21, 22, 30 and 31, an entry counts when it incides on the worker's
                            ' own scheme: IncideINSS for INSS, IncideRPPS for RPPS. It adds below
                            ' 500 and subtracts from 500 up. For example, an INSS worker with 001
                            ' at 2500 and 520 at 300, both with IncideINSS "S", gets 2200. Any
                            ' other ID leaves the base at zero.
                            If Item.Codigo < 500 And (Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 12 Or Competencia.IDTipoCalculo = 13 Or Competencia.IDTipoCalculo = 40) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf + Item.Valor
                            ElseIf Item.Codigo > 499 And (Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 12 Or Competencia.IDTipoCalculo = 13 Or Competencia.IDTipoCalculo = 40) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf - Item.Valor
                            ElseIf Item.Codigo < 500 And (Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or Competencia.IDTipoCalculo = 22) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf + Item.Valor
                            ElseIf Item.Codigo > 499 And (Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or Competencia.IDTipoCalculo = 22) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf - Item.Valor
                            ElseIf Item.Codigo < 500 And (Competencia.IDTipoCalculo = 30 Or Competencia.IDTipoCalculo = 31) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf + Item.Valor
                            ElseIf Item.Codigo > 499 And (Competencia.IDTipoCalculo = 30 Or Competencia.IDTipoCalculo = 31) And ((Item.IncideINSS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS) Or (Item.IncideRPPS = "S" And Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                                BaseIrrf = BaseIrrf - Item.Valor
                            End If
                            Application.DoEvents()
                        Next

                        ' BaseIrrf is truncated to two decimals in the same way before it is
                        ' passed on.
                        Dim nposition As Integer = InStr(BaseIrrf, ",")
                        If nposition > 0 Then
                            nposition = nposition + 2
                            BaseIrrf = Mid(BaseIrrf, 1, nposition)
                        End If

                        ' For other workers, the third and fourth arguments are the two computed
                        ' bases and the last two are the dependent counts.
                        tipoK250Linha = tipoK250(Competencia, Trabalhador, BaseDeINSS, BaseIrrf, qtdDependente, qtdDependenteIrrf)
                        Try
                            If File.Exists(caminho) Then
                                Using outputFile As New StreamWriter(caminho, True)
                                    If tipoK250Linha IsNot Nothing Then
                                        For Each item In tipoK250Linha
                                            If item <> Nothing Then
                                                outputFile.WriteLine(item)
                                            End If
                                            Application.DoEvents()
                                        Next
                                    End If
                                End Using
                            End If
                        Catch ex As Exception
                            ' A failure here stops the whole run while a competência is only
                            ' partly written, so later workers, K300 and block 9 are missing from
                            ' the file.
                            MsgBox("Erro ao inserir linha tipoK250", MsgBoxStyle.Critical)
                            Return False
                        End Try

                    End If
                End If
                ' DoEvents runs once per worker, in addition to the calls inside each write loop.
                Application.DoEvents()

            Next
            Application.DoEvents()
        Next

        '**************************************************************************************************
        '* O registro K300 detalha os itens dos valores apresentados no K250
        '**************************************************************************************************
        For Each Competencia In CompetenciaList
            ' The second pass sets tipodecalculo again for each competência, so K300 lines are
            ' built with the same code their K250 counterparts had.
            If Competencia.IDTipoCalculo = 10 Then
                tipodecalculo = "1"
            Else
                If Competencia.IDTipoCalculo = 21 Then
                    tipodecalculo = "2"
                Else
                    If Competencia.IDTipoCalculo = 40 Then
                        tipodecalculo = "3"
                    Else
                        If Competencia.IDTipoCalculo = 12 Then
                            tipodecalculo = "4"
                        Else
                            If Competencia.IDTipoCalculo = 22 Then
                                tipodecalculo = "5"
                            Else
                                If Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 13 Then
                                    tipodecalculo = "6"
                                Else
                                    If Competencia.IDTipoCalculo = 20 Then
                                        tipodecalculo = "6"
                                    Else
                                        If Competencia.IDTipoCalculo = 30 Then
                                            tipodecalculo = "6"
                                        Else
                                            If Competencia.IDTipoCalculo = 31 Then
                                                tipodecalculo = "6"
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If
            ' The worker lists are fetched again with the same radio-button rules, because the
            ' first pass does not keep them. As a result, K300 lines come after all K250 lines of
            ' every competência.
            Dim TrabalhadorCompList As New List(Of Business.Funcionario)
            If ApenasFuncioRadioButton.Checked = True Then
                Dim x = New FuncionarioBusiness().GetFuncionarioManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                TrabalhadorCompList = x
            Else
                If ApenasAutonoRadioButton.Checked = True Then
                    Dim y = New FuncionarioBusiness().GetAutonomosManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                    TrabalhadorCompList = y
                Else
                    If AmbosRadioButton.Checked = True Then
                        Dim x = New FuncionarioBusiness().GetFuncionarioManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                        Dim y = New FuncionarioBusiness().GetAutonomosManad(Competencia.Codfirma, Competencia.Ano, Competencia.Mes)
                        TrabalhadorCompList = x
                        TrabalhadorCompList.AddRange(y)
                    End If

                End If
            End If

            For Each Trabalhador In TrabalhadorCompList

                ' Autônomo details come from one of two sources depending on the competência date.
                ' Other workers' details come from their payroll entries.
                If Trabalhador.Categoria = "13" Then
                    Dim ListItemDetalheK300 As New List(Of Business.Item)

                    ' The cut-off is May 2019. For example, 2019/04 goes to the Else branch and
                    ' builds items from the worker's own fields, while 2019/05 and any year after
                    ' 2019 read the items through BuscaItensAutonomo.
                    If Competencia.Ano > 2019 OrElse (Competencia.Ano = 2019 AndAlso Competencia.Mes >= 5) Then

                        '*************************************************************************************************
                        '* A partir de 05/2019 os itens do autonomo da competencia são buscados na base
                        '*************************************************************************************************
                        ListItemDetalheK300 = New ManadBusiness().BuscaItensAutonomo(Competencia.Codfirma, Competencia.Ano, Competencia.Mes, Trabalhador.Codigo)

                        ' Each detail item produces one call to tipoK300, so the number of K300
                        ' lines for an autônomo follows the number of items found.
                        For Each Item In ListItemDetalheK300
                            Dim CompTam As Integer

                            ' In VB, a variable declared in a loop body without an initializer
                            ' keeps its value between iterations. A code other than 2000 to 2003,
                            ' or a 2000 item under an ID outside both sets, therefore reuses the
                            ' previous item's values, or Nothing and 0 on the first item.
                            Dim ItemIndicador As String
                            Dim ItemCodigoLancamento As Integer
                            Dim ItemCodTabela As Integer
                            ' Code 2000 is an earning ("P"). Lançamento and table are both 1 for
                            ' IDs 10, 11, 12, 13, 40, 30 and 31, and both 2 for IDs 20, 21 and 22.
                            If Item.Codigo = 2000 Then
                                ItemIndicador = "P"
                                If Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or
                                                                Competencia.IDTipoCalculo = 12 Or
                                                                Competencia.IDTipoCalculo = 13 Or
                                                                Competencia.IDTipoCalculo = 40 Or
                                                                    Competencia.IDTipoCalculo = 30 Or
                                                                    Competencia.IDTipoCalculo = 31 Then
                                    ItemCodigoLancamento = 1
                                    ItemCodTabela = 1
                                Else
                                    If Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or
                                                                    Competencia.IDTipoCalculo = 22 Then
                                        ItemCodigoLancamento = 2
                                        ItemCodTabela = 2
                                    End If
                                End If
                            Else
                                ' Code 2001 is a deduction with lançamento 3 and table 3.
                                If Item.Codigo = 2001 Then
                                    ItemIndicador = "D"
                                    ItemCodigoLancamento = 3
                                    ItemCodTabela = 3
                                Else
                                    ' Codes 2002 and 2003 are deductions with lançamento 3 and
                                    ' table 8.
                                    If Item.Codigo = 2003 Or Item.Codigo = 2002 Then
                                        ItemIndicador = "D"
                                        ItemCodigoLancamento = 3
                                        ItemCodTabela = 8
                                    End If

                                End If

                            End If

                            '* Trunca o valor em duas casas decimais
                            CompTam = InStr(Item.Valor, ",")
                            ' The truncation writes the two-decimal value back into Item.Valor, so
                            ' the item in the list is changed before tipoK300 reads it.
                            If CompTam > 0 Then
                                CompTam = CompTam + 2
                                Item.Valor = Mid(Item.Valor, 1, CompTam)
                            End If
                            ' tipoK300 receives the worker, the item and the three codes worked
                            ' out above. It also runs after tipodecalculo has been set for this
                            ' competência.
                            tipoK300Linha = tipoK300(Competencia, Trabalhador, Item, ItemIndicador, ItemCodigoLancamento, ItemCodTabela)
                            Try
                                If File.Exists(caminho) Then
                                    Using outputFile As New StreamWriter(caminho, True)

                                        If tipoK300Linha IsNot Nothing Then
                                            For Each linha In tipoK300Linha
                                                If linha <> Nothing Then
                                                    outputFile.WriteLine(linha)
                                                End If
                                                Application.DoEvents()
                                            Next
                                        End If
                                    End Using
                                End If
                            Catch ex As Exception
                                MsgBox("Erro ao inserir linha tipoK300", MsgBoxStyle.Critical)
                                Return False
                            End Try
                            Application.DoEvents()
                        Next
                    Else
                        ' Before May 2019, the items are built in memory from three fields of the
                        ' worker record.
                        Dim ItemDetalhe As New Business.Item
                        ' When RendimentoAutonomo is zero or negative, no items are added, so this
                        ' autônomo gets no K300 line for the competência.
                        If Trabalhador.RendimentoAutonomo > 0 Then
                            '* Aqui esta montando o registro K300 do 2000
                            ItemDetalhe.Codigo = 2000
                            ItemDetalhe.Valor = Trabalhador.RendimentoAutonomo
                            '* Adiciona na lista
                            ListItemDetalheK300.Add(ItemDetalhe)
                            '* Cria um novo objeto
                            ItemDetalhe = New Business.Item

                            '* Aqui esta montando o registro K300 do 2001
                            ItemDetalhe.Codigo = 2001
                            ' Code 2001 carries the worker's INSS value and becomes a deduction
                            ' with table 3 below.
                            ItemDetalhe.Valor = Trabalhador.INSS
                            '* Adiciona na lista
                            ListItemDetalheK300.Add(ItemDetalhe)
                            ItemDetalhe = New Business.Item
                            '* Aqui esta montando o registro K300 do 2002
                            ItemDetalhe.Codigo = 2002
                            ' Code 2002 carries the worker's IRRF value and becomes a deduction
                            ' with table 8 below.
                            ItemDetalhe.Valor = Trabalhador.IRRF
                            '* Adiciona na lista
                            ListItemDetalheK300.Add(ItemDetalhe)
                        End If

                        '* ordena pelo codigo
                        ListItemDetalheK300 = (From x In ListItemDetalheK300
                                               Order By x.Codigo).ToList

                        ' The mapping in this loop is the same as in the branch for May 2019
                        ' onward, and the two must change together. The sort above keeps the order
                        ' 2000, 2001, 2002.
                        For Each Item In ListItemDetalheK300
                            Dim ItemIndicador As String
                            Dim ItemCodigoLancamento As Integer
                            Dim ItemCodTabela As Integer
                            If Item.Codigo = 2000 Then
                                ItemIndicador = "P"
                                If Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or
                                                                Competencia.IDTipoCalculo = 12 Or
                                                                Competencia.IDTipoCalculo = 13 Or
                                                                Competencia.IDTipoCalculo = 40 Or
                                                                    Competencia.IDTipoCalculo = 30 Or
                                                                    Competencia.IDTipoCalculo = 31 Then
                                    ItemCodigoLancamento = 1
                                    ItemCodTabela = 1
                                Else
                                    If Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or
                                                                     Competencia.IDTipoCalculo = 22 Then
                                        ItemCodigoLancamento = 2
                                        ItemCodTabela = 2
                                    End If
                                End If
                            Else
                                If Item.Codigo = 2001 Then
                                    ItemIndicador = "D"
                                    ItemCodigoLancamento = 3
                                    ItemCodTabela = 3
                                Else
                                    If Item.Codigo = 2003 Or Item.Codigo = 2002 Then
                                        ItemIndicador = "D"
                                        ItemCodigoLancamento = 3
                                        ItemCodTabela = 8
                                    End If

                                End If

                            End If
                            '* Trunca o valor em duas casas decimais
                            Dim CompTam As Integer = InStr(Item.Valor, ",")
                            ' The value is truncated to two decimals by the comma search and
                            ' written back into the item.
                            If CompTam > 0 Then
                                CompTam = CompTam + 2
                                Item.Valor = Mid(Item.Valor, 1, CompTam)
                            End If
                            ' Autônomos never go through the company code mapping, in either pass,
                            ' so their K300 lines use the original worker code.
                            tipoK300Linha = tipoK300(Competencia, Trabalhador, Item, ItemIndicador, ItemCodigoLancamento, ItemCodTabela)
                            Try
                                If File.Exists(caminho) Then
                                    Using outputFile As New StreamWriter(caminho, True)

                                        If tipoK300Linha IsNot Nothing Then
                                            For Each linha In tipoK300Linha
                                                If linha <> Nothing Then
                                                    outputFile.WriteLine(linha)
                                                End If
                                                Application.DoEvents()
                                            Next
                                        End If
                                    End Using
                                End If
                            Catch ex As Exception
                                MsgBox("Erro ao inserir linha tipoK300", MsgBoxStyle.Critical)
                                Return False
                            End Try
                            Application.DoEvents()
                        Next

                    End If

                Else

                    '****************************
                    '* Demais relações de trabalhador
                    '****************************
                    Dim TrabalhadorLancamentoListINSS As List(Of Business.Item) = New ManadBusiness().BuscaItensFunc(Competencia.Tabela, Competencia.Codfirma, Competencia.Ano, Competencia.Mes, Competencia.Movto, Trabalhador.Codigo)

                    ' As in the K250 pass, the entries were fetched before the mapping, and
                    ' tipoK300 receives the worker with the mapped code.
                    If Competencia.Codfirma = 2 Then
                        Dim NovaChapa1 As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa-Firma2", Trabalhador.Codigo)
                        Trabalhador.Codigo = NovaChapa1
                    Else
                        If Competencia.Codfirma = 3 Then
                            Dim NovaChapa As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa-Firma3", Trabalhador.Codigo)
                            Trabalhador.Codigo = NovaChapa
                        Else
                            If Competencia.Codfirma = 4 Then
                                Dim NovaChapa As Integer = New ManadBusiness().GetTrocaDeChapas("DeParaChapa", Trabalhador.Codigo)
                                Trabalhador.Codigo = NovaChapa
                            End If
                        End If

                    End If

                    ' Every entry of the worker produces K300 lines, including entries that were
                    ' left out of both bases in K250.
                    For Each Item In TrabalhadorLancamentoListINSS
                        Dim ItemIndicador As String
                        ' The indicator depends only on the code. For example, 499 gives "P" and
                        ' 500 gives "D".
                        If Item.Codigo > 499 Then
                            ItemIndicador = "D"
                        Else
                            ItemIndicador = "P"
                        End If
                        Dim ItemCodigoLancamento As Integer
                        ' Lançamento 1 or 2 applies only to entries that incide on IRRF and are
                        ' not in table "11". IDs 20, 21 and 22 give 2, the other listed IDs give
                        ' 1, and everything else, including any unlisted ID, gives 3.
                        If (Competencia.IDTipoCalculo = 10 Or
                            Competencia.IDTipoCalculo = 11 Or
                            Competencia.IDTipoCalculo = 12 Or
                            Competencia.IDTipoCalculo = 13 Or
                            Competencia.IDTipoCalculo = 40 Or
                            Competencia.IDTipoCalculo = 30 Or
                            Competencia.IDTipoCalculo = 31) And Item.IncideIRRF = "S" And Item.CodigoTabela <> "11" Then

                            ItemCodigoLancamento = 1
                        Else
                            If (Competencia.IDTipoCalculo = 20 Or
                            Competencia.IDTipoCalculo = 21 Or
                            Competencia.IDTipoCalculo = 22) And Item.IncideIRRF = "S" And Item.CodigoTabela <> "11" Then
                                ItemCodigoLancamento = 2
                            Else
                                ItemCodigoLancamento = 3
                            End If

                        End If

                        Dim ItemCodtabela As Integer
                        ' The first matching test wins. Table "50" always gives 7, even for an
                        ' entry that incides on INSS or RPPS.
                        If Item.CodigoTabela = "50" Then
                            ItemCodtabela = 7
                        Else
                            ' Code 4 marks earnings from the table that matches the worker's
                            ' scheme: "03" for INSS and "08" for RPPS.
                            If ((Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS And Item.CodigoTabela = "03") Or (Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS And Item.CodigoTabela = "08")) And Item.Codigo < 500 Then
                                ItemCodtabela = 4
                            Else
                                ' Code 3 marks deductions from "11" for INSS workers or from "14"
                                ' for RPPS workers.
                                If ((Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS And Item.CodigoTabela = "11") Or (Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS And Item.CodigoTabela = "14")) And Item.Codigo > 499 Then
                                    ItemCodtabela = 3
                                Else
                                    ' Code 2 marks entries that incide on the worker's scheme when
                                    ' the competência type is 20, 21 or 22. For example, an INSS
                                    ' worker's item 001 with IncideINSS "S" under ID 21 gets 2.
                                    If ((Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS And Item.IncideINSS = "S") Or (Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS And Item.IncideRPPS = "S")) And (Competencia.IDTipoCalculo = 20 Or Competencia.IDTipoCalculo = 21 Or Competencia.IDTipoCalculo = 22) Then
                                        ItemCodtabela = 2
                                    Else
                                        ' Code 1 marks the same incident entries under IDs 10, 11,
                                        ' 12, 13, 40, 30 and 31. For example, item 001 with
                                        ' IncideINSS "S" for an INSS worker under ID 10 gives "P",
                                        ' lançamento 1 (if it also incides on IRRF) and table 1.
                                        If ((Trabalhador.TipoPrevidencia = TipoPrevidencia.INSS And Item.IncideINSS = "S") Or (Trabalhador.TipoPrevidencia = TipoPrevidencia.RPPS And Item.IncideRPPS = "S")) And (Competencia.IDTipoCalculo = 10 Or Competencia.IDTipoCalculo = 11 Or Competencia.IDTipoCalculo = 12 Or Competencia.IDTipoCalculo = 13 Or Competencia.IDTipoCalculo = 40 Or Competencia.IDTipoCalculo = 30 Or Competencia.IDTipoCalculo = 31) Then
                                            ItemCodtabela = 1
                                        Else
                                            ' Every other entry, including incident entries under
                                            ' an unlisted ID, falls back to 8.
                                            ItemCodtabela = 8
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Item.Valor is truncated to two decimals and written back before tipoK300
                        ' builds the line.
                        Dim CompTam As Integer = InStr(Item.Valor, ",")
                        If CompTam > 0 Then
                            CompTam = CompTam + 2
                            Item.Valor = Mid(Item.Valor, 1, CompTam)
                        End If

                        ' tipoK300 receives the entry with all three codes assigned in this
                        ' branch, because each of them is set on every path.
                        tipoK300Linha = tipoK300(Competencia, Trabalhador, Item, ItemIndicador, ItemCodigoLancamento, ItemCodtabela)
                        Try
                            If File.Exists(caminho) Then
                                Using outputFile As New StreamWriter(caminho, True)

                                    If tipoK300Linha IsNot Nothing Then
                                        For Each linha In tipoK300Linha
                                            If linha <> Nothing Then
                                                outputFile.WriteLine(linha)
                                            End If
                                            Application.DoEvents()
                                        Next

                                    End If
                                End Using
                            End If
                        Catch ex As Exception
                            MsgBox("Erro ao inserir linha tipoK300", MsgBoxStyle.Critical)
                            Return False
                        End Try
                        Application.DoEvents()
                    Next

                End If
                ' DoEvents runs once per worker, then once more per competência below.
                Application.DoEvents()
            Next
            Application.DoEvents()
        Next

        '*****************************************************
        '* Encerramento do bloco K (registro K990)
        '*****************************************************
        Dim tipoK990linha As Object = tipoK990()
        ' K990 closes block K only after every K300 line of every competência has been appended.
        Try
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)

                    If tipoK990linha IsNot Nothing Then
                        For Each item In tipoK990linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next

                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo9001", MsgBoxStyle.Critical)
            Return False
        End Try

        '*****************************************************
        '* Aqui começa o bloco 9
        '*****************************************************
        Dim tipo9001Linha As Object = tipo9001()

        ' Register 9001 opens block 9, the closing block that counts the registers written above.
        Try
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)

                    If tipo9001Linha IsNot Nothing Then
                        For Each item In tipo9001Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo9001", MsgBoxStyle.Critical)
            Return False
        End Try

        'Esse objeto abaixo é o arraylist chamado
        'registroNome de onde será obtido os nomes de registro
        'para no final montar o tipo9900

        Dim registroNome As New ArrayList()

        ' registroNome lists every register type in the same order in which this method writes
        ' them.
        registroNome.Add("0000")
        registroNome.Add("0001")
        registroNome.Add("0050")
        registroNome.Add("0100")
        registroNome.Add("0990")
        registroNome.Add("K001")
        registroNome.Add("K050")
        registroNome.Add("K100")
        registroNome.Add("K150")
        registroNome.Add("K200")
        registroNome.Add("K250")
        registroNome.Add("K300")
        registroNome.Add("K990")
        registroNome.Add("9001")
        ' 9900 lists itself among the names, as do 9990 and 9999, which are written after it.
        registroNome.Add("9900")
        registroNome.Add("9990")
        registroNome.Add("9999")
        '***********************************************
        'Esse objeto abaixo é o arraylist chamado "registroQuantidades"
        'de onde será obtido a quantidade de linhas existentes no arquivo
        'pra cada respectivo bloco, e em seguida cada bloco, para no final
        'montar a linha tipo 9999

        Dim registroQuantidades As New ArrayList()

        ' Each quantity sits at the same position as its name in registroNome. Registers written
        ' as a single line use a literal 1.
        registroQuantidades.Add(1)
        registroQuantidades.Add(1)
        ' countB50 and the K counts below are form fields that this method reads but never
        ' assigns, so they must hold their totals before block 9 is built.
        registroQuantidades.Add(countB50)
        registroQuantidades.Add(1)
        registroQuantidades.Add(1)
        registroQuantidades.Add(1)
        registroQuantidades.Add(countK50)
        registroQuantidades.Add(countK100)
        registroQuantidades.Add(countK150)
        registroQuantidades.Add(countK200)
        registroQuantidades.Add(countK250)
        registroQuantidades.Add(countK300)
        registroQuantidades.Add(countK990)
        registroQuantidades.Add(1)
        ' The 9900 quantity is the literal 17, which equals the number of names added to
        ' registroNome.
        registroQuantidades.Add(17)
        registroQuantidades.Add(1)
        registroQuantidades.Add(1)

        ' tipo9900 receives both lists together, so adding a register type means adding to both
        ' lists at the same position.
        Dim registro9900 As Object = tipo9900(registroNome, registroQuantidades)

        '*****************************************************
        '* Aqui será o detalhamento dos blocos no
        '* registro 9900 do bloco 9
        '*****************************************************
        Try
            ' The 9900 lines are appended before 9990 and 9999, matching the order of the names in
            ' the list.
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)

                    If registro9900 IsNot Nothing Then
                        For Each item In registro9900
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo9900", MsgBoxStyle.Critical)
            Return False
        End Try
        ' tipo9990 takes no arguments, and its line comes between the 9900 lines and 9999.
        Dim tipo9990Linha As Object = tipo9990()
        Try
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)

                    If tipo9990Linha IsNot Nothing Then
                        For Each item In tipo9990Linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo9990", MsgBoxStyle.Critical)
            Return False
        End Try
        ' tipo9999 receives the same quantity list used for 9900, so both are built from the same
        ' numbers.
        Dim tipo9999linha As Object = tipo9999(registroQuantidades)
        Try
            If File.Exists(caminho) Then
                'Abre o arquivo para escrever
                Using outputFile As New StreamWriter(caminho, True)

                    If tipo9999linha IsNot Nothing Then
                        For Each item In tipo9999linha
                            If item <> Nothing Then
                                outputFile.WriteLine(item)
                            End If
                            Application.DoEvents()
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir linha tipo9999", MsgBoxStyle.Critical)
            Return False
        End Try

        ' Reaching this point means every block from 0000 to 9999 went through its write step
        ' without an exception.
        Return True

    End Function

#End Region

End Class
