Imports System.Data.OleDb
Imports System.IO
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports Business

Partial Public Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

#Region "Métodos"

    ''' <summary>
    ''' Writes the six census collections into the Atuarial2020.xlsx template, one sheet each, then
    ''' asks where to save the result. ativos, aposentados, pensionistas, ativoFalecidos,
    ''' aposentadoFalecidos and pensionistaFalecidos must be filled before the call. All work runs
    ''' on the UI thread, so Application.DoEvents is called between records to keep the progress bar
    ''' and label repainting.
    ''' </summary>
    Sub ExportarExcel()
        Dim Excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            Dim pastaDBF As String
            ' The template folder is read from the INI file at this fixed path, and the template
            ' is looked up directly inside that folder.
            pastaDBF = New Utils().LeArquivoINI("C:\SyveLio\Folha.ini", "CaminhoBancoDados", "1", "")
            ' This check runs before Excel is started, so a missing template ends the export
            ' without launching Excel or writing anything.
            If Not File.Exists(pastaDBF & "\Atuarial2020.xlsx") Then
                MsgBox("Erro ao exportar dados. Não foi encontrado o arquivo Atuarial2020.xlsx no caminho: " & pastaDBF & "!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Row counter for the sheet being filled. The first three sheets take data from row 2
            ' and the last three from row 3, so the template's heading rows are never overwritten.
            Dim cont As Integer = 2
            Excel = New Microsoft.Office.Interop.Excel.Application
            ' The template is opened in place. The only save in this method is the SaveAs below,
            ' which writes to the file the user picks.
            wb = Excel.Workbooks.Open(pastaDBF & "\Atuarial2020.xlsx")
            Dim wContext, wNaomembros, wMembros, wComissionados, wRpps, wcltPrevidenciacomplementar As Microsoft.Office.Interop.Excel.Worksheet
            ' Excel is not made visible here, so its prompts are switched off. A prompt raised
            ' during SaveAs or Close would otherwise wait on a window nobody can see.
            Excel.DisplayAlerts = False
            ' Each variable is bound to one template sheet by its tab name and keeps that sheet
            ' for the rest of the method. A renamed or missing tab fails here, before any cell is
            ' written, and ends in the Catch.
            wContext = wb.Worksheets("Segurados Ativos")
            wNaomembros = wb.Worksheets("Aposentados")
            wMembros = wb.Worksheets("Pensionistas")
            wComissionados = wb.Worksheets("Ativos falecidos exonerados")
            wRpps = wb.Worksheets("Aposentados falecidos")
            wcltPrevidenciacomplementar = wb.Worksheets("Pensionistas falecidos")

            ' Lets the form repaint before the long loop holds the UI thread.
            Application.DoEvents()
            atuarialProgressBar.EditValue = 0
            ' The bar takes one step per record, so it is full when the loop ends. An empty list
            ' gives Maximum 0, and the loop writes no rows.
            atuarialProgressBar.Properties.Maximum = ativos.Count
            informacaoLabel.Text = "Exportando dados dos segurados ativos para planilha do excel..."
            Application.DoEvents()
            ' Column numbers follow the header row of "Segurados Ativos" (columns 1 to 51). Adding
            ' or removing a field shifts every later column, and the template's headers must
            ' change to match.
            For Each atividadesAtivos As AtuarialAtivos In ativos
                wContext.Cells(cont, 1) = atividadesAtivos.Ano
                wContext.Cells(cont, 2) = atividadesAtivos.Mes
                wContext.Cells(cont, 3) = atividadesAtivos.ComposicaoMassa
                wContext.Cells(cont, 4) = atividadesAtivos.ComposicaoMassa2
                wContext.Cells(cont, 5) = atividadesAtivos.CNPJ
                wContext.Cells(cont, 6) = atividadesAtivos.NomeEntidade
                wContext.Cells(cont, 7) = atividadesAtivos.Poder
                wContext.Cells(cont, 8) = atividadesAtivos.Tipo
                wContext.Cells(cont, 9) = atividadesAtivos.PopulacaoCobertaA
                wContext.Cells(cont, 10) = atividadesAtivos.EspecificacaoTipoCargoB
                wContext.Cells(cont, 11) = atividadesAtivos.CriterioElegibilidadeC
                wContext.Cells(cont, 12) = atividadesAtivos.Matricula
                wContext.Cells(cont, 13) = atividadesAtivos.CPF
                wContext.Cells(cont, 14) = atividadesAtivos.PISPASEP
                wContext.Cells(cont, 15) = atividadesAtivos.Sexo
                wContext.Cells(cont, 16) = atividadesAtivos.EstadoCivil
                ' The birth date is written as text in the machine's short-date format, while the
                ' other dates on this sheet are written as Date values.
                If Not atividadesAtivos.DataNascimento Is Nothing Then
                    wContext.Cells(cont, 17) = Convert.ToDateTime(atividadesAtivos.DataNascimento).ToShortDateString()
                    wContext.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    ' The absent value is still written through Convert.ToString, and the cell is
                    ' right-aligned either way, the same as when a date is present.
                    wContext.Cells(cont, 17) = Convert.ToString(atividadesAtivos.DataNascimento)
                    wContext.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wContext.Cells(cont, 18) = atividadesAtivos.SituacaoFuncional
                wContext.Cells(cont, 19) = atividadesAtivos.TipoVinculo
                If Not atividadesAtivos.DataIngressoEnte Is Nothing Then
                    ' Written as a Date, so Excel receives a date value rather than text.
                    wContext.Cells(cont, 20) = CType(atividadesAtivos.DataIngressoEnte, Date)
                    wContext.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 20) = Convert.ToString(atividadesAtivos.DataIngressoEnte)
                    wContext.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                If Not atividadesAtivos.DataIngressoCarreiraAtual Is Nothing Then
                    wContext.Cells(cont, 21) = CType(atividadesAtivos.DataIngressoCarreiraAtual, Date)
                    wContext.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 21) = Convert.ToString(atividadesAtivos.DataIngressoCarreiraAtual)
                    wContext.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wContext.Cells(cont, 22) = atividadesAtivos.NomeCarreira
                If Not atividadesAtivos.DataExercicioCargo Is Nothing Then
                    wContext.Cells(cont, 23) = CType(atividadesAtivos.DataExercicioCargo, Date)
                    wContext.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 23) = Convert.ToString(atividadesAtivos.DataExercicioCargo)
                    wContext.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wContext.Cells(cont, 24) = atividadesAtivos.NomeCargo
                ' Money fields go through Utils.FormatDecimal with 2 as the second argument and
                ' are right-aligned. Fields that skip it are written exactly as the object holds
                ' them.
                wContext.Cells(cont, 25) = Utils.FormatDecimal(atividadesAtivos.BaseCalculoMensal, 2)
                wContext.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wContext.Cells(cont, 26) = Utils.FormatDecimal(atividadesAtivos.RemuneracaoMensal, 2)
                wContext.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wContext.Cells(cont, 27) = Utils.FormatDecimal(atividadesAtivos.ContribuicaoMensal, 2)
                wContext.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                ' AbonoPermanencia and InicioAbonoPermanencia are written unchanged, with no null
                ' check and no formatting.
                wContext.Cells(cont, 28) = atividadesAtivos.AbonoPermanencia
                wContext.Cells(cont, 29) = atividadesAtivos.InicioAbonoPermanencia
                wContext.Cells(cont, 30) = atividadesAtivos.PrevidenciaComplementar
                ' A missing ceiling leaves the cell as an empty string instead of passing Nothing
                ' to Utils.FormatDecimal.
                If Not atividadesAtivos.TetoConstitucional Is Nothing Then
                    wContext.Cells(cont, 31) = Utils.FormatDecimal(atividadesAtivos.TetoConstitucional, 2)
                    wContext.Cells(cont, 31).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 31) = ""
                End If
                ' Prior contribution time has one column for RGPS, then up to three RPPS entries,
                ' each followed by the CNPJ of its federative entity.
                wContext.Cells(cont, 32) = atividadesAtivos.TempoContribuicaoAntRGPS
                wContext.Cells(cont, 33) = atividadesAtivos.TempoContribuicaoAntRPPS1
                wContext.Cells(cont, 34) = atividadesAtivos.CNPJEnteFederativoRPPS1
                wContext.Cells(cont, 35) = atividadesAtivos.TempoContribuicaoAntRPPS2
                wContext.Cells(cont, 36) = atividadesAtivos.CNPJEnteFederativoRPPS2
                wContext.Cells(cont, 37) = atividadesAtivos.TempoContribuicaoAntRPPS3
                wContext.Cells(cont, 38) = atividadesAtivos.CNPJEnteFederativoRPPS3
                ' The sheet holds up to four dependents, three columns each: birth date, condition
                ' and dependency type. Dependent n's birth date lands in column 37 + 3n, so D1 is
                ' column 40 and D4 is column 49.
                wContext.Cells(cont, 39) = atividadesAtivos.NumeroDependentes

                If Not atividadesAtivos.DataNascimentoDependenteD1 Is Nothing Then
                    wContext.Cells(cont, 40) = CType(atividadesAtivos.DataNascimentoDependenteD1, Date)
                    wContext.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 40) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD1)
                    wContext.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wContext.Cells(cont, 41) = atividadesAtivos.CondicaoDependenteD1
                wContext.Cells(cont, 42) = atividadesAtivos.TipoDependenciaD1

                If Not atividadesAtivos.DataNascimentoDependenteD2 Is Nothing Then
                    wContext.Cells(cont, 43) = CType(atividadesAtivos.DataNascimentoDependenteD2, Date)
                    wContext.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 43) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD2)
                    wContext.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wContext.Cells(cont, 44) = atividadesAtivos.CondicaoDependenteD2
                wContext.Cells(cont, 45) = atividadesAtivos.TipoDependenciaD2

                If Not atividadesAtivos.DataNascimentoDependenteD3 Is Nothing Then
                    wContext.Cells(cont, 46) = CType(atividadesAtivos.DataNascimentoDependenteD3, Date)
                    wContext.Cells(cont, 46).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 46) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD3)
                    wContext.Cells(cont, 46).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wContext.Cells(cont, 47) = atividadesAtivos.CondicaoDependenteD3
                wContext.Cells(cont, 48) = atividadesAtivos.TipoDependenciaD3

                If Not atividadesAtivos.DataNascimentoDependenteD4 Is Nothing Then
                    wContext.Cells(cont, 49) = CType(atividadesAtivos.DataNascimentoDependenteD4, Date)
                    wContext.Cells(cont, 49).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wContext.Cells(cont, 49) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD4)
                    wContext.Cells(cont, 49).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wContext.Cells(cont, 50) = atividadesAtivos.CondicaoDependenteD4
                wContext.Cells(cont, 51) = atividadesAtivos.TipoDependenciaD4
                ' Advances the bar one step, then yields so the bar and label repaint and the
                ' window stays responsive.
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Aposentados
            Application.DoEvents()
            ' Each sheet starts its own data again at row 2, and the bar restarts at 0 with the
            ' new list's count.
            cont = 2
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = aposentados.Count
            informacaoLabel.Text = "Exportando dados dos aposentados para planilha do excel..."
            Application.DoEvents()
            ' Columns 1 to 16 match the actives sheet, except that column 11 holds TipoBeneficio.
            ' From column 17 on the layout is shorter, 45 columns in all.
            For Each atividadesAposentados As AtuarialAposentados In aposentados
                wNaomembros.Cells(cont, 1) = atividadesAposentados.Ano
                wNaomembros.Cells(cont, 2) = atividadesAposentados.Mes
                wNaomembros.Cells(cont, 3) = atividadesAposentados.ComposicaoMassa
                wNaomembros.Cells(cont, 4) = atividadesAposentados.ComposicaoMassa2
                wNaomembros.Cells(cont, 5) = atividadesAposentados.CNPJ
                wNaomembros.Cells(cont, 6) = atividadesAposentados.NomeEntidade
                wNaomembros.Cells(cont, 7) = atividadesAposentados.Poder
                wNaomembros.Cells(cont, 8) = atividadesAposentados.Tipo
                wNaomembros.Cells(cont, 9) = atividadesAposentados.PopulacaoCobertaA
                wNaomembros.Cells(cont, 10) = atividadesAposentados.EspecificacaoTipoCargoB
                wNaomembros.Cells(cont, 11) = atividadesAposentados.TipoBeneficio
                wNaomembros.Cells(cont, 12) = atividadesAposentados.Matricula
                wNaomembros.Cells(cont, 13) = atividadesAposentados.CPF
                wNaomembros.Cells(cont, 14) = atividadesAposentados.PISPASEP
                wNaomembros.Cells(cont, 15) = atividadesAposentados.Sexo
                wNaomembros.Cells(cont, 16) = atividadesAposentados.EstadoCivil

                ' On this sheet every date that is present, birth date included, is written as
                ' short-date text rather than as a Date value.
                If Not atividadesAposentados.DataNascimento Is Nothing Then
                    wNaomembros.Cells(cont, 17) = Convert.ToDateTime(atividadesAposentados.DataNascimento).ToShortDateString()
                    wNaomembros.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 17) = Convert.ToString(atividadesAposentados.DataNascimento)
                    wNaomembros.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not atividadesAposentados.DataIngressoEnte Is Nothing Then
                    wNaomembros.Cells(cont, 18) = Convert.ToDateTime(atividadesAposentados.DataIngressoEnte).ToShortDateString()
                    wNaomembros.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 18) = Convert.ToString(atividadesAposentados.DataIngressoEnte)
                    wNaomembros.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not atividadesAposentados.DataAposentadoria Is Nothing Then
                    wNaomembros.Cells(cont, 19) = Convert.ToDateTime(atividadesAposentados.DataAposentadoria).ToShortDateString()
                    wNaomembros.Cells(cont, 19).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    ' A missing retirement date is written as an empty string and, unlike the
                    ' branches above, the cell gets no alignment.
                    wNaomembros.Cells(cont, 19) = ""
                End If

                wNaomembros.Cells(cont, 20) = Utils.FormatDecimal(atividadesAposentados.ValorAposentadoria, 2)
                wNaomembros.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wNaomembros.Cells(cont, 21) = Utils.FormatDecimal(atividadesAposentados.ValorContribuicao, 2)
                wNaomembros.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wNaomembros.Cells(cont, 22) = atividadesAposentados.IdentificadorParidade
                wNaomembros.Cells(cont, 23) = atividadesAposentados.CondicaoAposentado
                wNaomembros.Cells(cont, 24) = Utils.FormatDecimal(atividadesAposentados.ValorProRataMensal, 2)
                wNaomembros.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wNaomembros.Cells(cont, 25) = atividadesAposentados.PrevidenciaComplementar
                If Not atividadesAposentados.TetoConstitucional Is Nothing Then
                    wNaomembros.Cells(cont, 26) = Utils.FormatDecimal(atividadesAposentados.TetoConstitucional, 2)
                    wNaomembros.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 26) = ""
                End If
                wNaomembros.Cells(cont, 27) = atividadesAposentados.TempoContribuicaoAntRPPS1
                wNaomembros.Cells(cont, 28) = atividadesAposentados.CNPJEnteFederativoRPPS1
                wNaomembros.Cells(cont, 29) = atividadesAposentados.TempoContribuicaoAntRPPS2
                wNaomembros.Cells(cont, 30) = atividadesAposentados.CNPJEnteFederativoRPPS2
                wNaomembros.Cells(cont, 31) = atividadesAposentados.TempoContribuicaoAntRPPS3
                wNaomembros.Cells(cont, 32) = atividadesAposentados.CNPJEnteFederativoRPPS3
                ' Dependents again take three columns each. Dependent n's birth date is in column
                ' 31 + 3n, so D1 is column 34 and D4 is column 43.
                wNaomembros.Cells(cont, 33) = atividadesAposentados.NumeroDependentes

                If Not atividadesAposentados.DataNascimentoDependenteD1 Is Nothing Then
                    wNaomembros.Cells(cont, 34) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD1).ToShortDateString()
                    wNaomembros.Cells(cont, 34).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 34) = ""
                End If

                wNaomembros.Cells(cont, 35) = atividadesAposentados.CondicaoDependenteD1
                wNaomembros.Cells(cont, 36) = atividadesAposentados.TipoDependenciaD1

                If Not atividadesAposentados.DataNascimentoDependenteD2 Is Nothing Then
                    wNaomembros.Cells(cont, 37) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD2).ToShortDateString()
                    wNaomembros.Cells(cont, 37).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 37) = ""
                End If

                wNaomembros.Cells(cont, 38) = atividadesAposentados.CondicaoDependenteD2
                wNaomembros.Cells(cont, 39) = atividadesAposentados.TipoDependenciaD2

                If Not atividadesAposentados.DataNascimentoDependenteD3 Is Nothing Then
                    wNaomembros.Cells(cont, 40) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD3).ToShortDateString()
                    wNaomembros.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 40) = ""
                End If

                wNaomembros.Cells(cont, 41) = atividadesAposentados.CondicaoDependenteD3
                wNaomembros.Cells(cont, 42) = atividadesAposentados.TipoDependenciaD3

                If Not atividadesAposentados.DataNascimentoDependenteD4 Is Nothing Then
                    wNaomembros.Cells(cont, 43) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD4).ToShortDateString()
                    wNaomembros.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wNaomembros.Cells(cont, 43) = ""
                End If

                wNaomembros.Cells(cont, 44) = atividadesAposentados.CondicaoDependenteD4

                wNaomembros.Cells(cont, 45) = atividadesAposentados.TipoDependenciaD4
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Pensionistas
            Application.DoEvents()
            cont = 2
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = pensionistas.Count
            informacaoLabel.Text = "Exportando dados dos pensionistas para planilha do excel..."
            Application.DoEvents()
            ' This sheet has no Nothing checks. Dates such as InstituidorDataNascimento,
            ' PensionistaNascimento and InicioPensao are written as whatever the object holds.
            For Each atividadesPensionistas As AtuarialPensionista In pensionistas
                wMembros.Cells(cont, 1) = atividadesPensionistas.Ano
                wMembros.Cells(cont, 2) = atividadesPensionistas.Mes
                wMembros.Cells(cont, 3) = atividadesPensionistas.ComposicaoMassa
                wMembros.Cells(cont, 4) = atividadesPensionistas.ComposicaoMassa2
                wMembros.Cells(cont, 5) = atividadesPensionistas.CNPJ
                wMembros.Cells(cont, 6) = atividadesPensionistas.NomeEntidade
                wMembros.Cells(cont, 7) = atividadesPensionistas.Poder
                wMembros.Cells(cont, 8) = atividadesPensionistas.Tipo
                wMembros.Cells(cont, 9) = atividadesPensionistas.IndentificacaoInstituidorA1
                wMembros.Cells(cont, 10) = atividadesPensionistas.InstituidorMatricula
                wMembros.Cells(cont, 11) = atividadesPensionistas.InstituidorCPF
                wMembros.Cells(cont, 12) = atividadesPensionistas.InstituidorPIS
                wMembros.Cells(cont, 13) = atividadesPensionistas.InstituidorDataNascimento
                wMembros.Cells(cont, 14) = atividadesPensionistas.InstituidorDataFalecimento
                wMembros.Cells(cont, 15) = atividadesPensionistas.PensionistaCPF
                wMembros.Cells(cont, 16) = atividadesPensionistas.PensionistaMatricula
                wMembros.Cells(cont, 17) = atividadesPensionistas.PensionistaSexo
                wMembros.Cells(cont, 18) = atividadesPensionistas.PensionistaNascimento
                wMembros.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 19) = atividadesPensionistas.TipoRelacaoPenSeg
                wMembros.Cells(cont, 20) = atividadesPensionistas.InicioPensao
                wMembros.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 21) = Utils.FormatDecimal(atividadesPensionistas.ValorBeneficio, 2)
                wMembros.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 22) = Utils.FormatDecimal(atividadesPensionistas.ValorTotalPensao, 2)
                wMembros.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                ' The quota percentage is written as it is, not through Utils.FormatDecimal, so it
                ' keeps whatever precision the object carries.
                wMembros.Cells(cont, 23) = atividadesPensionistas.ValorPercentualQuota
                wMembros.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 24) = Utils.FormatDecimal(atividadesPensionistas.ValorContribuicao, 2)
                wMembros.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 25) = Utils.FormatDecimal(atividadesPensionistas.ValorProRata, 2)
                wMembros.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wMembros.Cells(cont, 26) = atividadesPensionistas.IdentificadorParidade
                wMembros.Cells(cont, 27) = atividadesPensionistas.CondicaoPensionista
                wMembros.Cells(cont, 28) = atividadesPensionistas.DuracaoBeneficio
                wMembros.Cells(cont, 29) = atividadesPensionistas.TempoDeducaoBeneficio
                wMembros.Cells(cont, 30) = atividadesPensionistas.PrevidenciaComplementar
                If Not atividadesPensionistas.TetoConstitucional Is Nothing Then
                    wMembros.Cells(cont, 31) = Utils.FormatDecimal(atividadesPensionistas.TetoConstitucional, 2)
                    wMembros.Cells(cont, 31).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wMembros.Cells(cont, 31) = ""
                End If
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Ativos Falecidos
            Application.DoEvents()
            ' The three sheets for deceased or exonerated members take data from row 3.
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = ativoFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos ativos falecidos exonerados para planilha do excel..."
            Application.DoEvents()
            ' Columns 1 to 18 follow the actives sheet. DataSituacaoAtual is then inserted at
            ' column 19, moving later fields one column right (NomeCargo moves from 24 to 25).
            ' Prior contribution time comes before the allowance columns and has a single RPPS
            ' column with no CNPJ, so the rest of the layout differs again.
            For Each ativosfalecidos As AtuarialAtivosFalecidosExonerados In ativoFalecidos
                wComissionados.Cells(cont, 1) = ativosfalecidos.Ano
                wComissionados.Cells(cont, 2) = ativosfalecidos.Mes
                wComissionados.Cells(cont, 3) = ativosfalecidos.ComposicaoMassa
                wComissionados.Cells(cont, 4) = ativosfalecidos.ComposicaoMassa2
                wComissionados.Cells(cont, 5) = ativosfalecidos.CNPJ
                wComissionados.Cells(cont, 6) = ativosfalecidos.NomeEntidade
                wComissionados.Cells(cont, 7) = ativosfalecidos.Poder
                wComissionados.Cells(cont, 8) = ativosfalecidos.Tipo
                wComissionados.Cells(cont, 9) = ativosfalecidos.PopulacaoCobertaA
                wComissionados.Cells(cont, 10) = ativosfalecidos.EspecificacaoTipoCargoB
                wComissionados.Cells(cont, 11) = ativosfalecidos.CriterioElegibilidadeC
                wComissionados.Cells(cont, 12) = ativosfalecidos.Matricula
                wComissionados.Cells(cont, 13) = ativosfalecidos.CPF
                wComissionados.Cells(cont, 14) = ativosfalecidos.PISPASEP
                wComissionados.Cells(cont, 15) = ativosfalecidos.Sexo
                wComissionados.Cells(cont, 16) = ativosfalecidos.EstadoCivil

                If Not ativosfalecidos.DataNascimento Is Nothing Then
                    wComissionados.Cells(cont, 17) = Convert.ToDateTime(ativosfalecidos.DataNascimento).ToShortDateString()
                    wComissionados.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 17) = Convert.ToString(ativosfalecidos.DataNascimento)
                    wComissionados.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 18) = ativosfalecidos.SituacaoFuncional


                ' The situation date is written with no null check, as on the other deceased
                ' sheets.
                wComissionados.Cells(cont, 19) = ativosfalecidos.DataSituacaoAtual
                wComissionados.Cells(cont, 20) = ativosfalecidos.TipoVinculo

                If Not ativosfalecidos.DataIngressoEnte Is Nothing Then
                    wComissionados.Cells(cont, 21) = CType(ativosfalecidos.DataIngressoEnte, Date)
                    wComissionados.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 21) = Convert.ToString(ativosfalecidos.DataIngressoEnte)
                    wComissionados.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not ativosfalecidos.DataIngressoCarreiraAtual Is Nothing Then
                    wComissionados.Cells(cont, 22) = CType(ativosfalecidos.DataIngressoCarreiraAtual, Date)
                    wComissionados.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 22) = Convert.ToString(ativosfalecidos.DataIngressoCarreiraAtual)
                    wComissionados.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 23) = ativosfalecidos.NomeCarreira

                If Not ativosfalecidos.DataExercicioCargo Is Nothing Then
                    wComissionados.Cells(cont, 24) = CType(ativosfalecidos.DataExercicioCargo, Date)
                    wComissionados.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 24) = Convert.ToString(ativosfalecidos.DataExercicioCargo)
                    wComissionados.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 25) = ativosfalecidos.NomeCargo
                wComissionados.Cells(cont, 26) = Utils.FormatDecimal(ativosfalecidos.BaseCalculoMensal, 2)
                wComissionados.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wComissionados.Cells(cont, 27) = Utils.FormatDecimal(ativosfalecidos.RemuneracaoMensal, 2)
                wComissionados.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wComissionados.Cells(cont, 28) = Utils.FormatDecimal(ativosfalecidos.ContribuicaoMensal, 2)
                wComissionados.Cells(cont, 28).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wComissionados.Cells(cont, 29) = ativosfalecidos.TempoContribuicaoAntRGPS
                wComissionados.Cells(cont, 30) = ativosfalecidos.TempoContribuicaoAntRPPS
                wComissionados.Cells(cont, 31) = ativosfalecidos.AbonoPermanencia
                wComissionados.Cells(cont, 32) = ativosfalecidos.InicioAbonoPermanencia
                wComissionados.Cells(cont, 33) = ativosfalecidos.PrevidenciaComplementar

                If Not ativosfalecidos.TetoConstitucional Is Nothing Then
                    wComissionados.Cells(cont, 34) = Utils.FormatDecimal(ativosfalecidos.TetoConstitucional, 2)
                    wComissionados.Cells(cont, 34).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 34) = ""
                End If

                wComissionados.Cells(cont, 35) = ativosfalecidos.NumeroDependentes

                ' Dependent n's birth date is in column 33 + 3n here, so D1 is column 36 and D4 is
                ' column 45.
                If Not ativosfalecidos.DataNascimentoDependenteD1 Is Nothing Then
                    wComissionados.Cells(cont, 36) = CType(ativosfalecidos.DataNascimentoDependenteD1, Date)
                    wComissionados.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 36) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD1)
                    wComissionados.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 37) = ativosfalecidos.CondicaoDependenteD1
                wComissionados.Cells(cont, 38) = ativosfalecidos.TipoDependenciaD1

                If Not ativosfalecidos.DataNascimentoDependenteD2 Is Nothing Then
                    wComissionados.Cells(cont, 39) = CType(ativosfalecidos.DataNascimentoDependenteD2, Date)
                    wComissionados.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 39) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD2)
                    wComissionados.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 40) = ativosfalecidos.CondicaoDependenteD2
                wComissionados.Cells(cont, 41) = ativosfalecidos.TipoDependenciaD2

                If Not ativosfalecidos.DataNascimentoDependenteD3 Is Nothing Then
                    wComissionados.Cells(cont, 42) = CType(ativosfalecidos.DataNascimentoDependenteD3, Date)
                    wComissionados.Cells(cont, 42).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 42) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD3)
                    wComissionados.Cells(cont, 42).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 43) = ativosfalecidos.CondicaoDependenteD3
                wComissionados.Cells(cont, 44) = ativosfalecidos.TipoDependenciaD3

                If Not ativosfalecidos.DataNascimentoDependenteD4 Is Nothing Then
                    wComissionados.Cells(cont, 45) = CType(ativosfalecidos.DataNascimentoDependenteD4, Date)
                    wComissionados.Cells(cont, 45).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wComissionados.Cells(cont, 45) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD4)
                    wComissionados.Cells(cont, 45).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wComissionados.Cells(cont, 46) = ativosfalecidos.CondicaoDependenteD4
                wComissionados.Cells(cont, 47) = ativosfalecidos.TipoDependenciaD4
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'AposentadoFalecidos
            Application.DoEvents()
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = aposentadoFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos aposentados falecidos para planilha do excel..."
            Application.DoEvents()
            ' Columns 1 to 17 match the retirees sheet. Situacao and DataSituacao then take
            ' columns 18 and 19, pushing the remaining fields two columns right
            ' (ValorAposentadoria moves from 20 to 22).
            For Each aposentadasfalecidos As AtuarialAposentadosFalecidos In aposentadoFalecidos
                wRpps.Cells(cont, 1) = aposentadasfalecidos.Ano
                wRpps.Cells(cont, 2) = aposentadasfalecidos.Mes
                wRpps.Cells(cont, 3) = aposentadasfalecidos.ComposicaoMassa
                wRpps.Cells(cont, 4) = aposentadasfalecidos.ComposicaoMassa2
                wRpps.Cells(cont, 5) = aposentadasfalecidos.CNPJ
                wRpps.Cells(cont, 6) = aposentadasfalecidos.NomeEntidade
                wRpps.Cells(cont, 7) = aposentadasfalecidos.Poder
                wRpps.Cells(cont, 8) = aposentadasfalecidos.Tipo
                wRpps.Cells(cont, 9) = aposentadasfalecidos.PopulacaoCobertaA
                wRpps.Cells(cont, 10) = aposentadasfalecidos.EspecificacaoTipoCargoB
                wRpps.Cells(cont, 11) = aposentadasfalecidos.TipoBeneficio
                wRpps.Cells(cont, 12) = aposentadasfalecidos.Matricula
                wRpps.Cells(cont, 13) = aposentadasfalecidos.CPF
                wRpps.Cells(cont, 14) = aposentadasfalecidos.PISPASEP
                wRpps.Cells(cont, 15) = aposentadasfalecidos.Sexo
                wRpps.Cells(cont, 16) = aposentadasfalecidos.EstadoCivil
                If Not aposentadasfalecidos.DataNascimento Is Nothing Then
                    wRpps.Cells(cont, 17) = Convert.ToDateTime(aposentadasfalecidos.DataNascimento).ToShortDateString()
                    wRpps.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 17) = Convert.ToString(aposentadasfalecidos.DataNascimento)
                    wRpps.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wRpps.Cells(cont, 18) = aposentadasfalecidos.Situacao
                ' Written as it comes, with no null check or date conversion.
                wRpps.Cells(cont, 19) = aposentadasfalecidos.DataSituacao
                If Not aposentadasfalecidos.DataIngressoEnte Is Nothing Then
                    wRpps.Cells(cont, 20) = Convert.ToDateTime(aposentadasfalecidos.DataIngressoEnte).ToShortDateString()
                    wRpps.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 20) = Convert.ToString(aposentadasfalecidos.DataIngressoEnte)
                    wRpps.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not aposentadasfalecidos.DataAposentadoria Is Nothing Then
                    wRpps.Cells(cont, 21) = Convert.ToDateTime(aposentadasfalecidos.DataAposentadoria).ToShortDateString()
                    wRpps.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 21) = ""
                End If

                wRpps.Cells(cont, 22) = Utils.FormatDecimal(aposentadasfalecidos.ValorAposentadoria, 2)
                wRpps.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wRpps.Cells(cont, 23) = Utils.FormatDecimal(aposentadasfalecidos.ValorContribuicao, 2)
                wRpps.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wRpps.Cells(cont, 24) = aposentadasfalecidos.IdentificadorParidade
                wRpps.Cells(cont, 25) = aposentadasfalecidos.CondicaoAposentado
                ' The monthly compensation value is written as it comes, not through
                ' Utils.FormatDecimal like the other amounts.
                wRpps.Cells(cont, 26) = aposentadasfalecidos.ValorMensalCompensacao

                wRpps.Cells(cont, 27) = aposentadasfalecidos.PrevidenciaComplementar

                If Not aposentadasfalecidos.TetoConstitucional Is Nothing Then
                    wRpps.Cells(cont, 28) = Utils.FormatDecimal(aposentadasfalecidos.TetoConstitucional, 2)
                    wRpps.Cells(cont, 28).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 28) = ""
                End If
                wRpps.Cells(cont, 29) = aposentadasfalecidos.NumeroDependentes

                ' Dependent n's birth date is in column 27 + 3n here, so D1 is column 30 and D4 is
                ' column 39.
                If Not aposentadasfalecidos.DataNascimentoDependenteD1 Is Nothing Then
                    wRpps.Cells(cont, 30) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD1).ToShortDateString()
                    wRpps.Cells(cont, 30).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 30) = ""
                End If

                wRpps.Cells(cont, 31) = aposentadasfalecidos.CondicaoDependenteD1
                wRpps.Cells(cont, 32) = aposentadasfalecidos.TipoDependenciaD1

                If Not aposentadasfalecidos.DataNascimentoDependenteD2 Is Nothing Then
                    wRpps.Cells(cont, 33) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD2).ToShortDateString()
                    wRpps.Cells(cont, 33).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 33) = ""
                End If

                wRpps.Cells(cont, 34) = aposentadasfalecidos.CondicaoDependenteD2
                wRpps.Cells(cont, 35) = aposentadasfalecidos.TipoDependenciaD2

                If Not aposentadasfalecidos.DataNascimentoDependenteD3 Is Nothing Then
                    wRpps.Cells(cont, 36) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD3).ToShortDateString()
                    wRpps.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 36) = ""
                End If

                wRpps.Cells(cont, 37) = aposentadasfalecidos.CondicaoDependenteD3
                wRpps.Cells(cont, 38) = aposentadasfalecidos.TipoDependenciaD3

                If Not aposentadasfalecidos.DataNascimentoDependenteD4 Is Nothing Then
                    wRpps.Cells(cont, 39) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD4).ToShortDateString()
                    wRpps.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wRpps.Cells(cont, 39) = ""
                End If

                wRpps.Cells(cont, 40) = aposentadasfalecidos.CondicaoDependenteD4

                wRpps.Cells(cont, 41) = aposentadasfalecidos.TipoDependenciaD4
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'PensionistaFalecidos
            Application.DoEvents()
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = pensionistaFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos pensionistas falecidos para planilha do excel..."
            Application.DoEvents()
            ' Columns 1 to 18 follow the pensioners sheet. Situacao and DataSituacao then take
            ' columns 19 and 20, moving the rest two columns right. ValorCompensacao sits at
            ' column 27, where ValorProRata would fall after that shift (it is column 25 on the
            ' pensioners sheet).
            For Each pensionistaFalecido As AtuarialPensionistaFalecidos In pensionistaFalecidos
                wcltPrevidenciacomplementar.Cells(cont, 1) = pensionistaFalecido.Ano
                wcltPrevidenciacomplementar.Cells(cont, 2) = pensionistaFalecido.Mes
                wcltPrevidenciacomplementar.Cells(cont, 3) = pensionistaFalecido.ComposicaoMassa
                wcltPrevidenciacomplementar.Cells(cont, 4) = pensionistaFalecido.ComposicaoMassa2
                wcltPrevidenciacomplementar.Cells(cont, 5) = pensionistaFalecido.CNPJ
                ' The CNPJ is left-aligned on this sheet only.
                wcltPrevidenciacomplementar.Cells(cont, 5).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
                wcltPrevidenciacomplementar.Cells(cont, 6) = pensionistaFalecido.NomeEntidade
                wcltPrevidenciacomplementar.Cells(cont, 7) = pensionistaFalecido.Poder
                wcltPrevidenciacomplementar.Cells(cont, 8) = pensionistaFalecido.Tipo
                wcltPrevidenciacomplementar.Cells(cont, 9) = pensionistaFalecido.IndentificacaoInstituidorA1
                wcltPrevidenciacomplementar.Cells(cont, 10) = pensionistaFalecido.InstituidorMatricula
                wcltPrevidenciacomplementar.Cells(cont, 11) = pensionistaFalecido.InstituidorCPF
                wcltPrevidenciacomplementar.Cells(cont, 12) = pensionistaFalecido.InstituidorPIS
                wcltPrevidenciacomplementar.Cells(cont, 13) = pensionistaFalecido.InstituidorDataNascimento
                wcltPrevidenciacomplementar.Cells(cont, 14) = pensionistaFalecido.InstituidorDataFalecimento
                wcltPrevidenciacomplementar.Cells(cont, 15) = pensionistaFalecido.PensionistaCPF
                wcltPrevidenciacomplementar.Cells(cont, 16) = pensionistaFalecido.PensionistaMatricula
                wcltPrevidenciacomplementar.Cells(cont, 17) = pensionistaFalecido.PensionistaSexo
                wcltPrevidenciacomplementar.Cells(cont, 18) = pensionistaFalecido.PensionistaNascimento
                wcltPrevidenciacomplementar.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 19) = pensionistaFalecido.Situacao
                wcltPrevidenciacomplementar.Cells(cont, 20) = pensionistaFalecido.DataSituacao
                wcltPrevidenciacomplementar.Cells(cont, 21) = pensionistaFalecido.TipoRelacaoPenSeg
                wcltPrevidenciacomplementar.Cells(cont, 22) = pensionistaFalecido.InicioPensao
                wcltPrevidenciacomplementar.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 23) = Utils.FormatDecimal(pensionistaFalecido.ValorBeneficio, 2)
                wcltPrevidenciacomplementar.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 24) = Utils.FormatDecimal(pensionistaFalecido.ValorTotalPensao, 2)
                wcltPrevidenciacomplementar.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 25) = pensionistaFalecido.ValorPercentualQuota
                wcltPrevidenciacomplementar.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 26) = Utils.FormatDecimal(pensionistaFalecido.ValorContribuicao, 2)
                wcltPrevidenciacomplementar.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 27) = Utils.FormatDecimal(pensionistaFalecido.ValorCompensacao, 2)
                wcltPrevidenciacomplementar.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wcltPrevidenciacomplementar.Cells(cont, 28) = pensionistaFalecido.IdentificadorParidade
                wcltPrevidenciacomplementar.Cells(cont, 29) = pensionistaFalecido.CondicaoPensionista
                wcltPrevidenciacomplementar.Cells(cont, 30) = pensionistaFalecido.DuracaoBeneficio
                wcltPrevidenciacomplementar.Cells(cont, 31) = pensionistaFalecido.TempoDeducaoBeneficio
                wcltPrevidenciacomplementar.Cells(cont, 32) = pensionistaFalecido.PrevidenciaComplementar

                If Not pensionistaFalecido.TetoConstitucional Is Nothing Then
                    wcltPrevidenciacomplementar.Cells(cont, 33) = Utils.FormatDecimal(pensionistaFalecido.TetoConstitucional, 2)
                    wcltPrevidenciacomplementar.Cells(cont, 33).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wcltPrevidenciacomplementar.Cells(cont, 33) = ""
                End If
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            ' An empty InitialPath leaves the dialog on its default folder.
            If Not InitialPath = "" Then
                SaveFileDialog1.InitialDirectory = InitialPath
            End If
            SaveFileDialog1.Title = "Salvar arquivo excel"
            ' The first filter entry offers .xlsx and the second .xls. The extension in the chosen
            ' name decides the save format below.
            SaveFileDialog1.Filter = "Arquivos Excel 2007 - 2016 (*.xlsx;*.xlsx)|*.xlsx;*.xlsx|Arquivos Excel 97 - 2003 (*.xls;*.xls)|*.xls;*.xls"
            ' The dialog result is not read. A cancel is recognised below by an empty FileName.
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            ' Only the "Segurados Ativos" sheet is auto-fitted, and the other sheets keep the
            ' template's column widths. This runs before SaveAs, so the widths are part of the
            ' saved file.
            wContext.Columns.AutoFit()

            If SaveFileDialog1.FileName <> "" Then
                ' The test looks for ".xlsx" anywhere in the full path. Any name without it, .xls
                ' included, takes the 97-2003 branch.
                If InStr(1, SaveFileDialog1.FileName, ".xlsx", CompareMethod.Text) > 0 Then 'Se foi especificado .xlsx, salva como 2007 >=
                    ' Saved as Open XML with no passwords, no read-only recommendation and no
                    ' backup copy. The access mode is left unchanged and the file is added to
                    ' Excel's recent list.
                    wb.SaveAs(SaveFileDialog1.FileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, Nothing, Nothing, False, False, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, Microsoft.Office.Interop.Excel.XlSaveConflictResolution.xlUserResolution, True, Nothing, Nothing, Nothing)
                Else        'Do contrario salva como 97-2003
                    ' The 97-2003 format holds at most 65,536 rows and 256 columns per sheet. The
                    ' widest sheet here uses 51 columns.
                    wb.SaveAs(SaveFileDialog1.FileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlExcel8)
                End If
            End If

            ' After SaveAs the workbook refers to the chosen file, not the template.
            wb.Close()
            Excel.Workbooks.Close()
            ' Ends the Excel instance started above.
            Excel.Quit()
            ' Drops the references so the runtime can free the COM objects behind them.
            wContext = Nothing
            wNaomembros = Nothing
            wMembros = Nothing
            wComissionados = Nothing
            wRpps = Nothing
            wcltPrevidenciacomplementar = Nothing
            wb = Nothing
            Excel = Nothing
            If SaveFileDialog1.FileName <> "" Then
                MsgBox("Dados exportados com sucesso!", MsgBoxStyle.Information)
                informacaoLabel.Text = "Dados exportados com sucesso!"
            End If
        Catch ex As Exception
            Try
                If wb IsNot Nothing Then wb.Close(False)
            Catch
            End Try
            Try
                If Excel IsNot Nothing Then Excel.Quit()
            Catch
            End Try
            ' Any failure, from a missing sheet to a failed save, ends here and is shown with the
            ' full exception text.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class
