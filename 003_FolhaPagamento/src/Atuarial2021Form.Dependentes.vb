' Turns the holders already loaded into the form's collections ativos, aposentados, ativoFalecidos
' and aposentadoFalecidos into dependent rows for the actuarial export. For each holder it fetches
' the dependents through DependenteBusiness and copies holder and dependent data into
' AtuarialDependentes objects. AlimentaDependente reuses the form field dependentes as a scratch
' record, appends it to dependentesList and then replaces it, so those collections and the list
' must exist before it runs. Progress is shown through atuarialProgressBar and informacaoLabel,
' with DoEvents letting the form repaint inside the loops. AlimentaObjetoExercicio separately
' builds a minimal AtuarialAtivos from a line that is already split.
Imports Business

Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

#Region "Dependentes"
    ''' <summary>
    ''' Declared with no return type and no Return statement, so callers receive Nothing; the real
    ''' output is the rows appended to dependentesList. The list is not cleared here, so a second
    ''' call adds every row again. Any exception jumps to the Catch below, which keeps the rows
    ''' added so far and skips the remaining collections.
    ''' </summary>
    Public Function AlimentaDependente()
        Dim codigo As Integer
        Try
            ' Each of the four blocks runs only when its collection has items; an empty collection
            ' leaves the progress bar and label untouched.
            If ativos.Count > 0 Then
                ' The first DoEvents flushes pending UI messages before the bar is reset, and the
                ' second lets the reset and the new label text paint before the slow per-holder
                ' lookups begin.
                System.Windows.Forms.Application.DoEvents()
                Me.atuarialProgressBar.EditValue = 0
                Me.atuarialProgressBar.Properties.Maximum = ativos.Count
                Me.informacaoLabel.Text = "Exportando dados dos dependentes para planilha do excel..."
                System.Windows.Forms.Application.DoEvents()
                For Each ativo In ativos
                    If ativo.Matricula = 1873 Then
                        Dim teste = ""
                    End If

                    ' Runs one DependenteBusiness query per holder, keyed by Matricula. A holder
                    ' with no dependents yields an empty list and adds no rows, while one with
                    ' three dependents that have a CPF adds three rows.
                    Dim depedentesList As List(Of Dependente) = New DependenteBusiness().List(ativo.Matricula, 0)
                    For Each dependente In depedentesList

                        ' Dependents without a CPF are not exported; in Visual Basic a Nothing
                        ' string compares equal to "", so a null CPF is skipped too.
                        If dependente.CPF <> "" Then
                            ' Holder-level fields are copied onto every dependent row, so each row
                            ' repeats the period, entity and holder identification next to the
                            ' dependent's own data.
                            Me.dependentes.Ano = ativo.Ano
                            Me.dependentes.Mes = ativo.Mes
                            Me.dependentes.CodigoEnteIBGE = ativo.CodigoEnteIBGE
                            Me.dependentes.NomeEnte = ativo.NomeEnte
                            Me.dependentes.UFEnte = ativo.UFEnte
                            Me.dependentes.ComposicaoMassa = ativo.ComposicaoMassa
                            ' TipoFundo is filled from ComposicaoMassa2, not from a property of
                            ' the same name.
                            Me.dependentes.TipoFundo = ativo.ComposicaoMassa2
                            Me.dependentes.CNPJ = Utils.FormataCNPJ(ativo.CNPJ)
                            Me.dependentes.NomeEntidade = ativo.NomeEntidade
                            Me.dependentes.CodigoPoder = ativo.Poder
                            Me.dependentes.CodigoTipo = ativo.Tipo
                            Me.dependentes.Matricula = ativo.Matricula
                            ' CPF here is the holder's own, formatted like the CNPJ above; the
                            ' dependent's CPF goes to CPFDependente below.
                            Me.dependentes.CPF = Utils.FormataCPF(ativo.CPF)
                            Me.dependentes.PISPASEP = ativo.PISPASEP
                            Me.dependentes.Sexo = ativo.Sexo
                            Me.dependentes.IndUnicoDependente = dependente.Codigo
                            Me.dependentes.CPFDependente = Utils.FormataCPF(dependente.CPF)
                            ' DataNascimento is nullable; reading Value for a dependent without a
                            ' birth date throws, and the Catch then shows the message and ends the
                            ' export.
                            Me.dependentes.DataNascimentoDependente = dependente.DataNascimento.Value
                            ' Sexo "F" becomes 1, and any other value, including a blank one,
                            ' becomes 2.
                            Me.dependentes.SexoDependente = IIf(dependente.Sexo = "F", 1, 2)
                            ' Deficiente "S" gives 2 and anything else gives 1; this flag also
                            ' steers the TipoDependenciaD1 mapping below.
                            Me.dependentes.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)
                            ' Maps TipoDependente and Deficiente to TipoDependenciaD1, and the
                            ' first matching branch wins. Types 1 or 2 give 1; 3 or 4 with "S"
                            ' give 3; 4 otherwise gives 2; 6 or 7 with "S" give 5; 7 otherwise
                            ' also gives 5; 9 gives 4; anything else gives 6. For example, type 4
                            ' with "N" gives 2, type 3 with "N" falls through to 6, and type 6
                            ' gives 5 with "S" but 6 with "N".
                            If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                                Me.dependentes.TipoDependenciaD1 = 1
                            ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 3
                            ElseIf dependente.TipoDependente = 4 Then
                                ' Reached only by type 4 without Deficiente "S", because the
                                ' deficient case was taken by the branch above.
                                Me.dependentes.TipoDependenciaD1 = 2
                            ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 7 Then
                                ' Type 7 ends up with 5 whatever the value of Deficiente, because
                                ' the branch above already assigns 5 in the deficient case.
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 9 Then
                                Me.dependentes.TipoDependenciaD1 = 4
                            Else
                                ' The catch-all also covers types 3 and 6 when Deficiente is not
                                ' "S", as well as any code not listed above.
                                Me.dependentes.TipoDependenciaD1 = 6
                            End If

                            ' The bar moves once per exported dependent, and skipped dependents do
                            ' not move it. The DoEvents after each row keeps the form responsive
                            ' during the loop.
                            Me.atuarialProgressBar.EditValue += 1
                            System.Windows.Forms.Application.DoEvents()
                            ' The list holds a reference to the current object, so a fresh
                            ' AtuarialDependentes must be assigned next. Otherwise the next
                            ' dependent would overwrite the fields of the row just added.
                            Me.dependentesList.Add(Me.dependentes)
                            Me.dependentes = New AtuarialDependentes
                        End If
                        codigo = 1
                    Next
                Next
            End If

            ' Same export for aposentados, whose rows are appended after all rows from ativos. The
            ' list is therefore ordered by collection, then by holder and dependent within each
            ' collection. Field copying and the TipoDependenciaD1 mapping match the first block,
            ' so a change in one block has to be repeated in all four.
            If aposentados.Count > 0 Then
                System.Windows.Forms.Application.DoEvents()
                Me.atuarialProgressBar.EditValue = 0
                Me.atuarialProgressBar.Properties.Maximum = aposentados.Count
                Me.informacaoLabel.Text = "Exportando dados dos dependentes para planilha do excel..."
                System.Windows.Forms.Application.DoEvents()
                For Each aposentado In aposentados

                    ' Each holder gets a fresh DependenteBusiness instance and its own query.
                    Dim depedentesList As List(Of Dependente) = New DependenteBusiness().List(aposentado.Matricula, 0)
                    For Each dependente In depedentesList

                        If dependente.CPF <> "" Then
                            Me.dependentes.Ano = aposentado.Ano
                            Me.dependentes.Mes = aposentado.Mes
                            Me.dependentes.CodigoEnteIBGE = aposentado.CodigoEnteIBGE
                            Me.dependentes.NomeEnte = aposentado.NomeEnte
                            Me.dependentes.UFEnte = aposentado.UFEnte
                            Me.dependentes.ComposicaoMassa = aposentado.ComposicaoMassa
                            Me.dependentes.TipoFundo = aposentado.ComposicaoMassa2
                            Me.dependentes.CNPJ = Utils.FormataCNPJ(aposentado.CNPJ)
                            Me.dependentes.NomeEntidade = aposentado.NomeEntidade
                            Me.dependentes.CodigoPoder = aposentado.Poder
                            Me.dependentes.CodigoTipo = aposentado.Tipo
                            Me.dependentes.Matricula = aposentado.Matricula
                            Me.dependentes.CPF = Utils.FormataCPF(aposentado.CPF)
                            Me.dependentes.PISPASEP = aposentado.PISPASEP
                            Me.dependentes.Sexo = aposentado.Sexo
                            Me.dependentes.IndUnicoDependente = dependente.Codigo
                            Me.dependentes.CPFDependente = Utils.FormataCPF(dependente.CPF)
                            Me.dependentes.DataNascimentoDependente = dependente.DataNascimento.Value
                            Me.dependentes.SexoDependente = IIf(dependente.Sexo = "F", 1, 2)
                            Me.dependentes.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)
                            If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                                Me.dependentes.TipoDependenciaD1 = 1
                            ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 3
                            ElseIf dependente.TipoDependente = 4 Then
                                Me.dependentes.TipoDependenciaD1 = 2
                            ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 7 Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 9 Then
                                Me.dependentes.TipoDependenciaD1 = 4
                            Else
                                Me.dependentes.TipoDependenciaD1 = 6
                            End If

                            Me.atuarialProgressBar.EditValue += 1
                            System.Windows.Forms.Application.DoEvents()
                            Me.dependentesList.Add(Me.dependentes)
                            Me.dependentes = New AtuarialDependentes
                        End If
                        codigo = 2
                    Next
                Next
            End If

            ' Third block, for ativoFalecidos. The progress bar restarts at zero with this
            ' collection's count, so it shows progress per block rather than overall.
            If ativoFalecidos.Count > 0 Then

                System.Windows.Forms.Application.DoEvents()
                Me.atuarialProgressBar.EditValue = 0
                Me.atuarialProgressBar.Properties.Maximum = ativoFalecidos.Count
                Me.informacaoLabel.Text = "Exportando dados dos dependentes para planilha do excel..."
                System.Windows.Forms.Application.DoEvents()
                For Each ativo In ativoFalecidos
                    Dim depedentesList As List(Of Dependente) = New DependenteBusiness().List(ativo.Matricula, 0)
                    For Each dependente In depedentesList

                        If dependente.CPF <> "" Then
                            Me.dependentes.Ano = ativo.Ano
                            Me.dependentes.Mes = ativo.Mes
                            Me.dependentes.CodigoEnteIBGE = ativo.CodigoEnteIBGE
                            Me.dependentes.NomeEnte = ativo.NomeEnte
                            Me.dependentes.UFEnte = ativo.UFEnte
                            Me.dependentes.ComposicaoMassa = ativo.ComposicaoMassa
                            Me.dependentes.TipoFundo = ativo.ComposicaoMassa2
                            Me.dependentes.CNPJ = Utils.FormataCNPJ(ativo.CNPJ)
                            Me.dependentes.NomeEntidade = ativo.NomeEntidade
                            Me.dependentes.CodigoPoder = ativo.Poder
                            Me.dependentes.CodigoTipo = ativo.Tipo
                            Me.dependentes.Matricula = ativo.Matricula
                            Me.dependentes.CPF = Utils.FormataCPF(ativo.CPF)
                            Me.dependentes.PISPASEP = ativo.PISPASEP
                            Me.dependentes.Sexo = ativo.Sexo
                            Me.dependentes.IndUnicoDependente = dependente.Codigo
                            Me.dependentes.CPFDependente = Utils.FormataCPF(dependente.CPF)
                            Me.dependentes.DataNascimentoDependente = dependente.DataNascimento.Value
                            Me.dependentes.SexoDependente = IIf(dependente.Sexo = "F", 1, 2)
                            Me.dependentes.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)
                            If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                                Me.dependentes.TipoDependenciaD1 = 1
                            ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 3
                            ElseIf dependente.TipoDependente = 4 Then
                                Me.dependentes.TipoDependenciaD1 = 2
                            ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 7 Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 9 Then
                                Me.dependentes.TipoDependenciaD1 = 4
                            Else
                                Me.dependentes.TipoDependenciaD1 = 6
                            End If

                            Me.atuarialProgressBar.EditValue += 1
                            System.Windows.Forms.Application.DoEvents()
                            Me.dependentesList.Add(Me.dependentes)
                            Me.dependentes = New AtuarialDependentes
                        End If
                        codigo = 3
                    Next
                Next
            End If

            ' Last block, for aposentadoFalecidos. A holder present in more than one collection
            ' yields its dependents once for each collection, since nothing here removes repeats.
            If aposentadoFalecidos.Count > 0 Then

                System.Windows.Forms.Application.DoEvents()
                Me.atuarialProgressBar.EditValue = 0
                Me.atuarialProgressBar.Properties.Maximum = aposentadoFalecidos.Count
                Me.informacaoLabel.Text = "Exportando dados dos dependentes para planilha do excel..."
                System.Windows.Forms.Application.DoEvents()
                For Each aposentado In aposentadoFalecidos
                    Dim depedentesList As List(Of Dependente) = New DependenteBusiness().List(aposentado.Matricula, 0)
                    For Each dependente In depedentesList

                        If dependente.CPF <> "" Then
                            Me.dependentes.Ano = aposentado.Ano
                            Me.dependentes.Mes = aposentado.Mes
                            Me.dependentes.CodigoEnteIBGE = aposentado.CodigoEnteIBGE
                            Me.dependentes.NomeEnte = aposentado.NomeEnte
                            Me.dependentes.UFEnte = aposentado.UFEnte
                            Me.dependentes.ComposicaoMassa = aposentado.ComposicaoMassa
                            Me.dependentes.TipoFundo = aposentado.ComposicaoMassa2
                            Me.dependentes.CNPJ = Utils.FormataCNPJ(aposentado.CNPJ)
                            Me.dependentes.NomeEntidade = aposentado.NomeEntidade
                            Me.dependentes.CodigoPoder = aposentado.Poder
                            Me.dependentes.CodigoTipo = aposentado.Tipo
                            Me.dependentes.Matricula = aposentado.Matricula
                            Me.dependentes.CPF = Utils.FormataCPF(aposentado.CPF)
                            Me.dependentes.PISPASEP = aposentado.PISPASEP
                            Me.dependentes.Sexo = aposentado.Sexo
                            Me.dependentes.IndUnicoDependente = dependente.Codigo
                            Me.dependentes.CPFDependente = Utils.FormataCPF(dependente.CPF)
                            Me.dependentes.DataNascimentoDependente = dependente.DataNascimento.Value
                            Me.dependentes.SexoDependente = IIf(dependente.Sexo = "F", 1, 2)
                            Me.dependentes.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)
                            If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                                Me.dependentes.TipoDependenciaD1 = 1
                            ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 3
                            ElseIf dependente.TipoDependente = 4 Then
                                Me.dependentes.TipoDependenciaD1 = 2
                            ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 7 Then
                                Me.dependentes.TipoDependenciaD1 = 5
                            ElseIf dependente.TipoDependente = 9 Then
                                Me.dependentes.TipoDependenciaD1 = 4
                            Else
                                Me.dependentes.TipoDependenciaD1 = 6
                            End If

                            Me.atuarialProgressBar.EditValue += 1
                            System.Windows.Forms.Application.DoEvents()
                            Me.dependentesList.Add(Me.dependentes)
                            Me.dependentes = New AtuarialDependentes
                        End If
                        codigo = 4
                    Next
                Next
            End If


        Catch ex As Exception
            ' The message box is the only error signal. The caller cannot tell that the run
            ' stopped early and that dependentesList is only partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' linhaseparada has no declared type, so it is Object and is indexed late-bound. It must offer
    ''' at least two elements, and a shorter array raises an index error that this method does not
    ''' catch.
    ''' </summary>
    Public Function AlimentaObjetoExercicio(ByVal linhaseparada) As AtuarialAtivos

        ' Only NomeEnte and NomeEntidade are set, so every other property of the returned
        ' AtuarialAtivos keeps its default value.
        Dim atuarialAtivo As Business.AtuarialAtivos = New Business.AtuarialAtivos()

        atuarialAtivo.NomeEnte = linhaseparada(0)
        atuarialAtivo.NomeEntidade = linhaseparada(1)


        Return atuarialAtivo
    End Function

End Class
