' Exports payroll report rows to a semicolon-separated CSV and builds a summarized pay list for
' the report form. GeraCSV writes a header and one line per employee, sorted by name or by code
' depending on the checked radio button, and replaces any file already at the target path.
' GERA_RESUMIDA loads employees into ContarTodos through a business query chosen by TipoCalc and
' runs the selection routines. For each employee it then queries calculation items and turns each
' item into a RelatorioFolhaPagamento row, gathering every row into reciboListTotal. Both methods
' show errors in a message box instead of throwing.
Imports Business

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form


#Region "Gerar CSV"
    ''' <summary>
    ''' All lines are built in the StringBuilder before the file is touched, so an exception while
    ''' formatting leaves any earlier file untouched.
    ''' </summary>
    Public Sub GeraCSV(transparencia As List(Of RelatorioFolhaPagamento))
        Try
            Dim sb As New Text.StringBuilder
            Dim products = transparencia
            Dim directory = "C:\PisoEnfermagem"
            ' The folder name plus ".csv" gives the file C:\PisoEnfermagem.csv, the path the
            ' message after the export and the README name.
            Dim csvfile As String = directory & ".csv"
            Dim file As System.IO.StreamWriter
            Dim sNome As String
            sb.AppendLine(
                "NomeFuncionario;CPF;PIS;CBO;JornadaSemanal(CargaHoraria);SalarioBase(Mensal);Insalubridade;AdicionalNoturno;EncargoPatronal;EncargoTrabalhista;VantagemFixa(VFPG);VantagemVariavel(VPVT);RemuneracaoMensalTotal;ComplementoMensalUniao;Observacao")
            ' If neither radio button is checked, no data lines are added and the file holds only
            ' the header.
            If alfabeticaRadioButton.Checked Then
                For Each i In products.OrderBy(Function(x) x.NOME)
                    ' Only the name goes through Utils.RemoveAcent. Every other field is
                    ' concatenated unquoted in header order, fifteen fields per line:
                    ' ValorPatronal fills EncargoPatronal, ValorFuncional fills EncargoTrabalhista
                    ' and SalarioBruto fills RemuneracaoMensalTotal.
                    sNome = Utils.RemoveAcent(i.NOME)
                    sb.AppendLine(sNome & ";" & i.CPF & ";" & i.PIS & ";" & i.CBO & ";" & i.Jornada & ";" &
                                  i.SalarioBase & ";" & i.Insalubridade & ";" & i.AdicionalNoturno & ";" &
                                  i.ValorPatronal & ";" & i.ValorFuncional & ";" & i.VantagemFixa & ";" &
                                  i.VantagemVariavel & ";" & i.SalarioBruto & ";" & i.ComplementoMensalUniao & ";" &
                                  i.Observacao)
                Next
            ElseIf numericaRadioButton.Checked Then
                ' Same line layout as the alphabetical branch; only the sort key changes to
                ' Codigo.
                For Each i In products.OrderBy(Function(x) x.Codigo)
                    sNome = Utils.RemoveAcent(i.NOME)
                    sb.AppendLine(sNome & ";" & i.CPF & ";" & i.PIS & ";" & i.CBO & ";" & i.Jornada & ";" &
                                  i.SalarioBase & ";" & i.Insalubridade & ";" & i.AdicionalNoturno & ";" &
                                  i.ValorPatronal & ";" & i.ValorFuncional & ";" & i.VantagemFixa & ";" &
                                  i.VantagemVariavel & ";" & i.SalarioBruto & ";" & i.ComplementoMensalUniao & ";" &
                                  i.Observacao)
                Next
            End If
            ' The old file is deleted first, and the StreamWriter then recreates it at the same
            ' path.
            If System.IO.File.Exists(csvfile) Then
                System.IO.File.Delete(csvfile)
            End If
            'Delete Files If Exists
            file = New System.IO.StreamWriter(csvfile)
            file.Write(sb)
            ' Close flushes the buffered text to disk; until then the file may be empty.
            file.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "GERAR LISTAS RESUMIDO"


    ''' <summary>
    ''' Sqlano and Sql are untyped and are passed to the business queries in that order. The result
    ''' is left in reciboListTotal rather than returned.
    ''' </summary>
    Public Function GERA_RESUMIDA(Sql, Sqlano)

        Try
            ' Selections and every list are reset, so a second run does not mix in rows from an
            ' earlier one.
            Me.secoesSelecionadas = Nothing
            Me.funcionariosSelecionados = Nothing
            Me.funcoesSelecionadas = Nothing
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()
            ' TipoCalc picks one of three query families. The same test is repeated for each
            ' employee and for each item, so the employee list and its items all come from one
            ' family.
            If (TipoCalc = "D") Then
                ContarTodos = New RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionario13_Resumida(Sqlano, Sql)
            ElseIf (TipoCalc = "REC") Then
                ContarTodos = New RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionarioREC_Resumida(Sqlano, Sql)
            Else
                ContarTodos = New RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionario_Resumida(Sqlano, Sql)
                ' filtroItem is set False only in the default branch. For "D" and "REC" it keeps
                ' whatever value it already had when passed to the item queries.
                filtroItem = False
            End If
            ' These run after ContarTodos is loaded and before the per-employee loop.
            SelecaoFuncionarios()
            SelecaoSecoes()
            SelecaoFuncoes()
            SelecaoLocalTrabalho()
            'CADA OBJETO SEPARADO DE ACORDO CRIT.
            For Each funcionario As RelatorioFolhaPagamento In ContarTodos
                Dim Limite
                If (TipoCalc = "D") Then
                    ' Limite has no declared type, so Count and its members are resolved at run
                    ' time.
                    Limite = New RelatorioFolhaPagamentoBusiness().VerificaFuncionario13_Resumida(funcionario.Codigo, funcionario.Ano, funcionario.Mes)
                ElseIf (TipoCalc = "REC") Then
                    Limite = New RelatorioFolhaPagamentoBusiness().VerificaFuncionarioREC_Resumida(funcionario.Codigo, funcionario.Ano, funcionario.Mes)
                Else
                    Limite = New RelatorioFolhaPagamentoBusiness().VerificaFuncionario_Resumida(funcionario.Codigo, funcionario.Ano, funcionario.Mes)
                End If
                If Limite.Count > 0 Then
                    For Each i In Limite
                        If (TipoCalc = "D") Then
                            ' consultaCalculoList is replaced for each record in Limite, and
                            ' ContarTodos and filtroItem are passed along with the key.
                            consultaCalculoList = New RelatorioFolhaPagamentoBusiness().VerificaItemCalculo_13(
                                                                                        i.Codigo, i.Ano, i.Mes,
                                                                                        ContarTodos, filtroItem)
                        ElseIf (TipoCalc = "REC") Then
                            consultaCalculoList = New RelatorioFolhaPagamentoBusiness().VerificaItemCalculo_REC(
                                                                                        i.Codigo, i.Ano, i.Mes,
                                                                                        ContarTodos, filtroItem)
                        Else
                            consultaCalculoList = New RelatorioFolhaPagamentoBusiness().VerificaItemCalculo(
                                                                                        i.Codigo, i.Ano, i.Mes,
                                                                                        ContarTodos, filtroItem)
                        End If
                        ' SelecaoCalculoItens runs on each new consultaCalculoList before any rows
                        ' are built from it.
                        SelecaoCalculoItens()
                        For Each reciboCalculo In consultaCalculoList
                            folhaPagamento.Ano = i.Ano
                            folhaPagamento.Mes = i.Mes
                            folhaPagamento.Codigo = i.Codigo
                            folhaPagamento.NOME = i.Nome
                            folhaPagamento.ENDERECO = i.Endereco
                            folhaPagamento.BAIRRO = i.Bairro
                            folhaPagamento.CIDADE = i.Cidade
                            folhaPagamento.UF = i.UF
                            ' The CEP is joined with a hyphen only when both parts exist, e.g.
                            ' "12345" and "678" give "12345-678"; otherwise it is blank.
                            If Not IsNothing(i.CEP) And Not IsNothing(i.EXT_CEP) Then
                                folhaPagamento.CEP = i.CEP & "-" & i.EXT_CEP
                            Else
                                folhaPagamento.CEP = ""
                            End If
                            folhaPagamento.DDD = i.DDD
                            folhaPagamento.TELEFONE = i.Telefone
                            folhaPagamento.CGFUNCAO = i.CGFUNCAO
                            ' When MostrarSegunda is True, the function code and description come
                            ' from the commission fields instead.
                            If i.MostrarSegunda IsNot Nothing AndAlso i.MostrarSegunda = True Then
                                folhaPagamento.CGFUNCAO = i.FuncaoComissao
                                folhaPagamento.FUNCDESCR = i.DescricaoFComissao
                            Else
                                folhaPagamento.FUNCDESCR = i.FUNCDESCR
                            End If
                            folhaPagamento.LocalTrabalho = i.LocalTrabalho
                            folhaPagamento.ATIVID = i.ATIVID
                            folhaPagamento.DataDemissao = CType(i.DataDemissao, System.Nullable(Of Date))

                            ' Items below 500 fill the earnings columns and items of 500 or more
                            ' fill the deduction columns, so each row carries one side only. For
                            ' example, item 120 sets VencimentoRecibo and item 510 sets
                            ' DescontoRecibo. Hiding values blanks the amount but keeps the
                            ' description.
                            If reciboCalculo.Item < 500 Then
                                folhaPagamento.Item = reciboCalculo.Item
                                If Me.ocultarValorCheckBox.CheckState = CheckState.Checked Then
                                    folhaPagamento.VencimentoRecibo = Nothing
                                Else
                                    folhaPagamento.VencimentoRecibo = reciboCalculo.Valor
                                End If
                                folhaPagamento.DescricaoItemVencimento = reciboCalculo.Item & " - " & reciboCalculo.Descricao & ""
                            Else
                                If Me.ocultarValorCheckBox.CheckState = CheckState.Checked Then
                                    folhaPagamento.DescontoRecibo = Nothing
                                Else
                                    folhaPagamento.DescontoRecibo = reciboCalculo.Valor
                                End If
                                folhaPagamento.DescricaoItemDesconto = reciboCalculo.Item & " - " & reciboCalculo.Descricao & ""
                            End If

                            ' A new instance replaces folhaPagamento after each Add, so every list
                            ' entry is a separate object.
                            reciboList.Add(folhaPagamento)
                            folhaPagamento = New RelatorioFolhaPagamento()
                        Next

                    Next
                End If
                ' Each employee's rows are moved into reciboListTotal and reciboList is restarted.
                ' An employee whose Limite is empty adds nothing.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of RelatorioFolhaPagamento)()
            Next
        Catch ex As Exception
            ' Rows gathered before the failure stay in reciboListTotal.
            MessageBox.Show(ex.Message, "Relatório", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
#End Region

End Class
