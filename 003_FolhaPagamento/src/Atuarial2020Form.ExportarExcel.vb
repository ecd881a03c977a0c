' Fills a copy of the Atuarial2020.xlsx template with six groups of actuarial records held by the
' form and lets the user save the result. ExportarExcel reads the template folder from an INI
' file, confirms the template exists, starts Excel through COM interop, opens the template and
' looks up six worksheets by name. The collections ativos, aposentados, pensionistas,
' ativoFalecidos, aposentadoFalecidos and pensionistaFalecidos are then written row by row, each
' to its own sheet and in that order. The progress bar and status label are reset before each
' group. A save dialog then picks the destination and format, and the workbook and Excel are
' closed on both the normal and the failure path.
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
    ''' Runs on the UI thread from start to end: every cell write is a COM call into the Excel
    ''' process, and the form repaints only through the Application.DoEvents calls placed around and
    ''' inside the loops. The six record collections must already be loaded, because each one's
    ''' Count sets a progress maximum and each is enumerated once. An empty collection writes no
    ''' rows and leaves its template sheet as it is. A collection that is Nothing makes the Count
    ''' read throw, which lands in the Catch.
    ''' </summary>
    Sub ExportarExcel()
        ' Excel and wb are declared before the Try and start as Nothing so the Catch can tell how
        ' far startup got. If Open fails, wb is still Nothing and only Excel is quit. If the INI
        ' read or the file check fails, neither object exists and nothing is closed.
        Dim Excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            Dim pastaDBF As String
            ' The template folder is whatever LeArquivoINI returns for these arguments from the
            ' INI file at this fixed path. The string "\Atuarial2020.xlsx" is appended to it both
            ' in the existence check and in Open below, so both places must change together if the
            ' template name or location rule changes.
            pastaDBF = New Utils().LeArquivoINI("C:\SyveLio\Folha.ini", "CaminhoBancoDados", "1", "")
            ' Checking before Excel is started means a missing template costs only a message box.
            ' No Excel process is created, and nothing needs closing on this early exit.
            If Not File.Exists(pastaDBF & "\Atuarial2020.xlsx") Then
                MsgBox("Erro ao exportar dados. Não foi encontrado o arquivo Atuarial2020.xlsx no caminho: " & pastaDBF & "!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' cont is the worksheet row being written. It starts at 2 on the first three sheets,
            ' so row 1 of each keeps whatever the template has there. It is reset for every sheet
            ' rather than carried over from the previous one.
            Dim cont As Integer = 2
            ' Creating the Application starts a separate Excel instance, which is not visible by
            ' default. Each call to ExportarExcel starts its own instance, and the code ends it
            ' with Quit both on the normal path and in the Catch.
            Excel = New Microsoft.Office.Interop.Excel.Application
            wb = Excel.Workbooks.Open(pastaDBF & "\Atuarial2020.xlsx")
            Dim wAtivos, wAposentados, wPensionistas, wAtivosFalecidos, wAposentadosFalecidos, wPensionistasFalecidos As Microsoft.Office.Interop.Excel.Worksheet
            ' Turning alerts off keeps the hidden instance from raising dialogs that would wait
            ' for input nobody can see. One example is the overwrite confirmation when SaveAs
            ' targets an existing file.
            Excel.DisplayAlerts = False
            ' Sheets are fetched by their exact tab names. If the template lacks any of these six
            ' names, the lookup throws before any data is written, and the Catch closes the
            ' workbook without saving and quits Excel.
            wAtivos = wb.Worksheets("Segurados Ativos")
            wAposentados = wb.Worksheets("Aposentados")
            wPensionistas = wb.Worksheets("Pensionistas")
            wAtivosFalecidos = wb.Worksheets("Ativos falecidos exonerados")
            wAposentadosFalecidos = wb.Worksheets("Aposentados falecidos")
            wPensionistasFalecidos = wb.Worksheets("Pensionistas falecidos")

            ' Every export block follows the same order: let pending UI messages run, zero the
            ' progress bar, set its Maximum to the collection size, update the status label, then
            ' repaint before the loop makes its first COM call.
            Application.DoEvents()
            atuarialProgressBar.EditValue = 0
            ' Maximum equals the number of records and EditValue grows by one per record, so the
            ' bar is exactly full when the loop ends. For 250 active members it moves from 0 to
            ' 250.
            atuarialProgressBar.Properties.Maximum = ativos.Count
            informacaoLabel.Text = "Exportando dados dos segurados ativos para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialAtivos record becomes one row of 51 columns, and the positions must
            ' match the template's layout, so inserting a field means shifting every later index.
            ' Columns 1 to 8 hold Ano, Mes, ComposicaoMassa, ComposicaoMassa2, CNPJ, NomeEntidade,
            ' Poder and Tipo, the same eight fields as columns 1 to 8 of every other sheet.
            ' Columns 9 to 39 hold the remaining member fields. Columns 40 to 51 hold four
            ' dependents of three columns each, 4 × 3 = 12 columns.
            For Each atividadesAtivos As AtuarialAtivos In ativos
                wAtivos.Cells(cont, 1) = atividadesAtivos.Ano
                wAtivos.Cells(cont, 2) = atividadesAtivos.Mes
                wAtivos.Cells(cont, 3) = atividadesAtivos.ComposicaoMassa
                wAtivos.Cells(cont, 4) = atividadesAtivos.ComposicaoMassa2
                wAtivos.Cells(cont, 5) = atividadesAtivos.CNPJ
                wAtivos.Cells(cont, 6) = atividadesAtivos.NomeEntidade
                wAtivos.Cells(cont, 7) = atividadesAtivos.Poder
                wAtivos.Cells(cont, 8) = atividadesAtivos.Tipo
                wAtivos.Cells(cont, 9) = atividadesAtivos.PopulacaoCobertaA
                wAtivos.Cells(cont, 10) = atividadesAtivos.EspecificacaoTipoCargoB
                wAtivos.Cells(cont, 11) = atividadesAtivos.CriterioElegibilidadeC
                wAtivos.Cells(cont, 12) = atividadesAtivos.Matricula
                wAtivos.Cells(cont, 13) = atividadesAtivos.CPF
                wAtivos.Cells(cont, 14) = atividadesAtivos.PISPASEP
                wAtivos.Cells(cont, 15) = atividadesAtivos.Sexo
                wAtivos.Cells(cont, 16) = atividadesAtivos.EstadoCivil
                ' Birth date is written as text. Convert.ToDateTime(...).ToShortDateString()
                ' formats it with the current culture's short date pattern, so the cell holds the
                ' string produced on this machine rather than an Excel date value. The other
                ' null-checked date columns of this sheet use CType(..., Date) instead.
                If Not atividadesAtivos.DataNascimento Is Nothing Then
                    wAtivos.Cells(cont, 17) = Convert.ToDateTime(atividadesAtivos.DataNascimento).ToShortDateString()
                    wAtivos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    ' When the value is Nothing, Convert.ToString returns an empty string, so the
                    ' cell is written empty. The right alignment is still set, so the column is
                    ' aligned the same way whether or not a value is present.
                    wAtivos.Cells(cont, 17) = Convert.ToString(atividadesAtivos.DataNascimento)
                    wAtivos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wAtivos.Cells(cont, 18) = atividadesAtivos.SituacaoFuncional
                wAtivos.Cells(cont, 19) = atividadesAtivos.TipoVinculo
                If Not atividadesAtivos.DataIngressoEnte Is Nothing Then
                    ' CType to Date hands Excel a date value, which it stores as a date serial and
                    ' shows with the cell's number format. Column 17, by contrast, receives
                    ' preformatted text.
                    wAtivos.Cells(cont, 20) = CType(atividadesAtivos.DataIngressoEnte, Date)
                    wAtivos.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 20) = Convert.ToString(atividadesAtivos.DataIngressoEnte)
                    wAtivos.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                If Not atividadesAtivos.DataIngressoCarreiraAtual Is Nothing Then
                    wAtivos.Cells(cont, 21) = CType(atividadesAtivos.DataIngressoCarreiraAtual, Date)
                    wAtivos.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 21) = Convert.ToString(atividadesAtivos.DataIngressoCarreiraAtual)
                    wAtivos.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wAtivos.Cells(cont, 22) = atividadesAtivos.NomeCarreira
                If Not atividadesAtivos.DataExercicioCargo Is Nothing Then
                    wAtivos.Cells(cont, 23) = CType(atividadesAtivos.DataExercicioCargo, Date)
                    wAtivos.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 23) = Convert.ToString(atividadesAtivos.DataExercicioCargo)
                    wAtivos.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wAtivos.Cells(cont, 24) = atividadesAtivos.NomeCargo
                ' Money fields go through Utils.FormatDecimal with 2 as the second argument and
                ' are then right-aligned. Whatever that helper returns is what the cell receives,
                ' so its return type decides whether Excel sees a number or text.
                wAtivos.Cells(cont, 25) = Utils.FormatDecimal(atividadesAtivos.BaseCalculoMensal, 2)
                wAtivos.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAtivos.Cells(cont, 26) = Utils.FormatDecimal(atividadesAtivos.RemuneracaoMensal, 2)
                wAtivos.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAtivos.Cells(cont, 27) = Utils.FormatDecimal(atividadesAtivos.ContribuicaoMensal, 2)
                wAtivos.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                ' Columns 28 to 30 are copied as they are, with no null check or formatting, so
                ' Excel receives whatever value each property holds.
                wAtivos.Cells(cont, 28) = atividadesAtivos.AbonoPermanencia
                wAtivos.Cells(cont, 29) = atividadesAtivos.InicioAbonoPermanencia
                wAtivos.Cells(cont, 30) = atividadesAtivos.PrevidenciaComplementar
                ' A missing TetoConstitucional writes an empty string to column 31. Unlike the
                ' date columns, its alignment is left unchanged in that case.
                If Not atividadesAtivos.TetoConstitucional Is Nothing Then
                    wAtivos.Cells(cont, 31) = Utils.FormatDecimal(atividadesAtivos.TetoConstitucional, 2)
                    wAtivos.Cells(cont, 31).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 31) = ""
                End If
                ' RGPS contribution time sits in column 32. Contribution time and CNPJ for up to
                ' three other regimes follow as pairs: RPPS1 in 33–34, RPPS2 in 35–36 and RPPS3 in
                ' 37–38.
                wAtivos.Cells(cont, 32) = atividadesAtivos.TempoContribuicaoAntRGPS
                wAtivos.Cells(cont, 33) = atividadesAtivos.TempoContribuicaoAntRPPS1
                wAtivos.Cells(cont, 34) = atividadesAtivos.CNPJEnteFederativoRPPS1
                wAtivos.Cells(cont, 35) = atividadesAtivos.TempoContribuicaoAntRPPS2
                wAtivos.Cells(cont, 36) = atividadesAtivos.CNPJEnteFederativoRPPS2
                wAtivos.Cells(cont, 37) = atividadesAtivos.TempoContribuicaoAntRPPS3
                wAtivos.Cells(cont, 38) = atividadesAtivos.CNPJEnteFederativoRPPS3
                ' The four dependent slots below are written for every record, whatever this count
                ' is. A slot whose birth date is Nothing gets an empty date cell, while its
                ' condition and type columns are still copied as they are.
                wAtivos.Cells(cont, 39) = atividadesAtivos.NumeroDependentes

                ' Dependent slot n starts at column 40 + 3 × (n − 1): D1 at 40, D2 at 43, D3 at 46
                ' and D4 at 49. Each is followed by its condition and dependency type.
                If Not atividadesAtivos.DataNascimentoDependenteD1 Is Nothing Then
                    wAtivos.Cells(cont, 40) = CType(atividadesAtivos.DataNascimentoDependenteD1, Date)
                    wAtivos.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 40) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD1)
                    wAtivos.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivos.Cells(cont, 41) = atividadesAtivos.CondicaoDependenteD1
                wAtivos.Cells(cont, 42) = atividadesAtivos.TipoDependenciaD1

                If Not atividadesAtivos.DataNascimentoDependenteD2 Is Nothing Then
                    wAtivos.Cells(cont, 43) = CType(atividadesAtivos.DataNascimentoDependenteD2, Date)
                    wAtivos.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 43) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD2)
                    wAtivos.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivos.Cells(cont, 44) = atividadesAtivos.CondicaoDependenteD2
                wAtivos.Cells(cont, 45) = atividadesAtivos.TipoDependenciaD2

                If Not atividadesAtivos.DataNascimentoDependenteD3 Is Nothing Then
                    wAtivos.Cells(cont, 46) = CType(atividadesAtivos.DataNascimentoDependenteD3, Date)
                    wAtivos.Cells(cont, 46).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 46) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD3)
                    wAtivos.Cells(cont, 46).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If
                wAtivos.Cells(cont, 47) = atividadesAtivos.CondicaoDependenteD3
                wAtivos.Cells(cont, 48) = atividadesAtivos.TipoDependenciaD3

                If Not atividadesAtivos.DataNascimentoDependenteD4 Is Nothing Then
                    wAtivos.Cells(cont, 49) = CType(atividadesAtivos.DataNascimentoDependenteD4, Date)
                    wAtivos.Cells(cont, 49).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivos.Cells(cont, 49) = Convert.ToString(atividadesAtivos.DataNascimentoDependenteD4)
                    wAtivos.Cells(cont, 49).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivos.Cells(cont, 50) = atividadesAtivos.CondicaoDependenteD4
                wAtivos.Cells(cont, 51) = atividadesAtivos.TipoDependenciaD4
                ' EditValue is advanced and DoEvents is called once per record, so the bar
                ' repaints while Excel is being fed. cont then moves to the next row; because rows
                ' start at 2, the tenth record lands on row 11.
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Aposentados
            Application.DoEvents()
            ' The row resets to 2 because this is a different worksheet. Keeping the previous
            ' value would start the retirees below the last active-member row.
            cont = 2
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = aposentados.Count
            informacaoLabel.Text = "Exportando dados dos aposentados para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialAposentados record fills 45 columns: the eight shared fields, then
            ' member and benefit data through column 33. Four dependent slots of three columns
            ' each follow, starting at 34, 37, 40 and 43.
            For Each atividadesAposentados As AtuarialAposentados In aposentados
                wAposentados.Cells(cont, 1) = atividadesAposentados.Ano
                wAposentados.Cells(cont, 2) = atividadesAposentados.Mes
                wAposentados.Cells(cont, 3) = atividadesAposentados.ComposicaoMassa
                wAposentados.Cells(cont, 4) = atividadesAposentados.ComposicaoMassa2
                wAposentados.Cells(cont, 5) = atividadesAposentados.CNPJ
                wAposentados.Cells(cont, 6) = atividadesAposentados.NomeEntidade
                wAposentados.Cells(cont, 7) = atividadesAposentados.Poder
                wAposentados.Cells(cont, 8) = atividadesAposentados.Tipo
                wAposentados.Cells(cont, 9) = atividadesAposentados.PopulacaoCobertaA
                wAposentados.Cells(cont, 10) = atividadesAposentados.EspecificacaoTipoCargoB
                wAposentados.Cells(cont, 11) = atividadesAposentados.TipoBeneficio
                wAposentados.Cells(cont, 12) = atividadesAposentados.Matricula
                wAposentados.Cells(cont, 13) = atividadesAposentados.CPF
                wAposentados.Cells(cont, 14) = atividadesAposentados.PISPASEP
                wAposentados.Cells(cont, 15) = atividadesAposentados.Sexo
                wAposentados.Cells(cont, 16) = atividadesAposentados.EstadoCivil

                ' Every null-checked date on this sheet is written as culture-formatted text
                ' through ToShortDateString. On the active-members sheet, by contrast, most dates
                ' are stored as real date values.
                If Not atividadesAposentados.DataNascimento Is Nothing Then
                    wAposentados.Cells(cont, 17) = Convert.ToDateTime(atividadesAposentados.DataNascimento).ToShortDateString()
                    wAposentados.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 17) = Convert.ToString(atividadesAposentados.DataNascimento)
                    wAposentados.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not atividadesAposentados.DataIngressoEnte Is Nothing Then
                    wAposentados.Cells(cont, 18) = Convert.ToDateTime(atividadesAposentados.DataIngressoEnte).ToShortDateString()
                    wAposentados.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 18) = Convert.ToString(atividadesAposentados.DataIngressoEnte)
                    wAposentados.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                ' With no retirement date, the cell gets an empty string directly and no alignment
                ' change. The dependent birth dates below handle a missing value the same way.
                If Not atividadesAposentados.DataAposentadoria Is Nothing Then
                    wAposentados.Cells(cont, 19) = Convert.ToDateTime(atividadesAposentados.DataAposentadoria).ToShortDateString()
                    wAposentados.Cells(cont, 19).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 19) = ""
                End If

                ' The benefit, contribution and pro-rata amounts in columns 20, 21 and 24 get the
                ' same Utils.FormatDecimal(…, 2) treatment and right alignment as the pay columns
                ' on the active sheet.
                wAposentados.Cells(cont, 20) = Utils.FormatDecimal(atividadesAposentados.ValorAposentadoria, 2)
                wAposentados.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wAposentados.Cells(cont, 21) = Utils.FormatDecimal(atividadesAposentados.ValorContribuicao, 2)
                wAposentados.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wAposentados.Cells(cont, 22) = atividadesAposentados.IdentificadorParidade
                wAposentados.Cells(cont, 23) = atividadesAposentados.CondicaoAposentado
                wAposentados.Cells(cont, 24) = Utils.FormatDecimal(atividadesAposentados.ValorProRataMensal, 2)
                wAposentados.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wAposentados.Cells(cont, 25) = atividadesAposentados.PrevidenciaComplementar
                If Not atividadesAposentados.TetoConstitucional Is Nothing Then
                    wAposentados.Cells(cont, 26) = Utils.FormatDecimal(atividadesAposentados.TetoConstitucional, 2)
                    wAposentados.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 26) = ""
                End If
                ' Columns 27 to 32 pair contribution time with the CNPJ of each of three other
                ' regimes. This is the same pairing as columns 33 to 38 of the active sheet,
                ' shifted left by six, and there is no RGPS column before it here.
                wAposentados.Cells(cont, 27) = atividadesAposentados.TempoContribuicaoAntRPPS1
                wAposentados.Cells(cont, 28) = atividadesAposentados.CNPJEnteFederativoRPPS1
                wAposentados.Cells(cont, 29) = atividadesAposentados.TempoContribuicaoAntRPPS2
                wAposentados.Cells(cont, 30) = atividadesAposentados.CNPJEnteFederativoRPPS2
                wAposentados.Cells(cont, 31) = atividadesAposentados.TempoContribuicaoAntRPPS3
                wAposentados.Cells(cont, 32) = atividadesAposentados.CNPJEnteFederativoRPPS3
                wAposentados.Cells(cont, 33) = atividadesAposentados.NumeroDependentes

                ' Dependent birth dates on this sheet sit at 34, 37, 40 and 43. A missing one is
                ' written as an empty string without touching alignment.
                If Not atividadesAposentados.DataNascimentoDependenteD1 Is Nothing Then
                    wAposentados.Cells(cont, 34) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD1).ToShortDateString()
                    wAposentados.Cells(cont, 34).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 34) = ""
                End If

                wAposentados.Cells(cont, 35) = atividadesAposentados.CondicaoDependenteD1
                wAposentados.Cells(cont, 36) = atividadesAposentados.TipoDependenciaD1

                If Not atividadesAposentados.DataNascimentoDependenteD2 Is Nothing Then
                    wAposentados.Cells(cont, 37) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD2).ToShortDateString()
                    wAposentados.Cells(cont, 37).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 37) = ""
                End If

                wAposentados.Cells(cont, 38) = atividadesAposentados.CondicaoDependenteD2
                wAposentados.Cells(cont, 39) = atividadesAposentados.TipoDependenciaD2

                If Not atividadesAposentados.DataNascimentoDependenteD3 Is Nothing Then
                    wAposentados.Cells(cont, 40) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD3).ToShortDateString()
                    wAposentados.Cells(cont, 40).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 40) = ""
                End If

                wAposentados.Cells(cont, 41) = atividadesAposentados.CondicaoDependenteD3
                wAposentados.Cells(cont, 42) = atividadesAposentados.TipoDependenciaD3

                If Not atividadesAposentados.DataNascimentoDependenteD4 Is Nothing Then
                    wAposentados.Cells(cont, 43) = Convert.ToDateTime(atividadesAposentados.DataNascimentoDependenteD4).ToShortDateString()
                    wAposentados.Cells(cont, 43).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentados.Cells(cont, 43) = ""
                End If

                wAposentados.Cells(cont, 44) = atividadesAposentados.CondicaoDependenteD4

                wAposentados.Cells(cont, 45) = atividadesAposentados.TipoDependenciaD4
                ' The per-record steps are the same as in the active loop: progress +1, repaint,
                ' next row.
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Pensionistas
            Application.DoEvents()
            ' Pensioner rows start again at row 2 on their own sheet.
            cont = 2
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = pensionistas.Count
            informacaoLabel.Text = "Exportando dados dos pensionistas para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialPensionista record fills 31 columns and has no dependent slots. Most
            ' fields are copied as they are, including the benefactor's birth and death dates and
            ' the pensioner's birth and pension-start dates. None of these has a null check or
            ' conversion here, so their cells take whatever the properties carry.
            For Each atividadesPensionistas As AtuarialPensionista In pensionistas
                wPensionistas.Cells(cont, 1) = atividadesPensionistas.Ano
                wPensionistas.Cells(cont, 2) = atividadesPensionistas.Mes
                wPensionistas.Cells(cont, 3) = atividadesPensionistas.ComposicaoMassa
                wPensionistas.Cells(cont, 4) = atividadesPensionistas.ComposicaoMassa2
                wPensionistas.Cells(cont, 5) = atividadesPensionistas.CNPJ
                wPensionistas.Cells(cont, 6) = atividadesPensionistas.NomeEntidade
                wPensionistas.Cells(cont, 7) = atividadesPensionistas.Poder
                wPensionistas.Cells(cont, 8) = atividadesPensionistas.Tipo
                wPensionistas.Cells(cont, 9) = atividadesPensionistas.IndentificacaoInstituidorA1
                wPensionistas.Cells(cont, 10) = atividadesPensionistas.InstituidorMatricula
                wPensionistas.Cells(cont, 11) = atividadesPensionistas.InstituidorCPF
                wPensionistas.Cells(cont, 12) = atividadesPensionistas.InstituidorPIS
                wPensionistas.Cells(cont, 13) = atividadesPensionistas.InstituidorDataNascimento
                wPensionistas.Cells(cont, 14) = atividadesPensionistas.InstituidorDataFalecimento
                wPensionistas.Cells(cont, 15) = atividadesPensionistas.PensionistaCPF
                wPensionistas.Cells(cont, 16) = atividadesPensionistas.PensionistaMatricula
                wPensionistas.Cells(cont, 17) = atividadesPensionistas.PensionistaSexo
                wPensionistas.Cells(cont, 18) = atividadesPensionistas.PensionistaNascimento
                ' Columns 18 and 20 are right-aligned like the date columns on the other sheets,
                ' but their values are not converted first.
                wPensionistas.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 19) = atividadesPensionistas.TipoRelacaoPenSeg
                wPensionistas.Cells(cont, 20) = atividadesPensionistas.InicioPensao
                wPensionistas.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 21) = Utils.FormatDecimal(atividadesPensionistas.ValorBeneficio, 2)
                wPensionistas.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 22) = Utils.FormatDecimal(atividadesPensionistas.ValorTotalPensao, 2)
                wPensionistas.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                ' The quota percentage is copied unformatted but right-aligned. On this sheet the
                ' amounts in columns 21, 22, 24, 25 and 31 are the ones that pass through
                ' Utils.FormatDecimal.
                wPensionistas.Cells(cont, 23) = atividadesPensionistas.ValorPercentualQuota
                wPensionistas.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 24) = Utils.FormatDecimal(atividadesPensionistas.ValorContribuicao, 2)
                wPensionistas.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 25) = Utils.FormatDecimal(atividadesPensionistas.ValorProRata, 2)
                wPensionistas.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistas.Cells(cont, 26) = atividadesPensionistas.IdentificadorParidade
                wPensionistas.Cells(cont, 27) = atividadesPensionistas.CondicaoPensionista
                wPensionistas.Cells(cont, 28) = atividadesPensionistas.DuracaoBeneficio
                wPensionistas.Cells(cont, 29) = atividadesPensionistas.TempoDeducaoBeneficio
                wPensionistas.Cells(cont, 30) = atividadesPensionistas.PrevidenciaComplementar
                ' TetoConstitucional follows the same rule as on the other sheets: an empty string
                ' when it is Nothing, otherwise the formatted value right-aligned, here in column
                ' 31.
                If Not atividadesPensionistas.TetoConstitucional Is Nothing Then
                    wPensionistas.Cells(cont, 31) = Utils.FormatDecimal(atividadesPensionistas.TetoConstitucional, 2)
                    wPensionistas.Cells(cont, 31).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wPensionistas.Cells(cont, 31) = ""
                End If
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'Ativos Falecidos
            Application.DoEvents()
            ' The three sheets for deceased or discharged records start at row 3, not row 2, so
            ' the first two rows of these template sheets stay as they are. The tenth record
            ' therefore lands on row 12. Starting at 2 would overwrite the template's second row.
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = ativoFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos ativos falecidos exonerados para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialAtivosFalecidosExonerados record fills 47 columns. It inserts
            ' DataSituacaoAtual at column 19, so DataIngressoEnte moves from 20 to 21 and the pay
            ' columns move to 26–28. It keeps one prior-RPPS time, in column 30, instead of three
            ' time/CNPJ pairs. The dependent slots start at 36, 39, 42 and 45.
            For Each ativosfalecidos As AtuarialAtivosFalecidosExonerados In ativoFalecidos
                wAtivosFalecidos.Cells(cont, 1) = ativosfalecidos.Ano
                wAtivosFalecidos.Cells(cont, 2) = ativosfalecidos.Mes
                wAtivosFalecidos.Cells(cont, 3) = ativosfalecidos.ComposicaoMassa
                wAtivosFalecidos.Cells(cont, 4) = ativosfalecidos.ComposicaoMassa2
                wAtivosFalecidos.Cells(cont, 5) = ativosfalecidos.CNPJ
                wAtivosFalecidos.Cells(cont, 6) = ativosfalecidos.NomeEntidade
                wAtivosFalecidos.Cells(cont, 7) = ativosfalecidos.Poder
                wAtivosFalecidos.Cells(cont, 8) = ativosfalecidos.Tipo
                wAtivosFalecidos.Cells(cont, 9) = ativosfalecidos.PopulacaoCobertaA
                wAtivosFalecidos.Cells(cont, 10) = ativosfalecidos.EspecificacaoTipoCargoB
                wAtivosFalecidos.Cells(cont, 11) = ativosfalecidos.CriterioElegibilidadeC
                wAtivosFalecidos.Cells(cont, 12) = ativosfalecidos.Matricula
                wAtivosFalecidos.Cells(cont, 13) = ativosfalecidos.CPF
                wAtivosFalecidos.Cells(cont, 14) = ativosfalecidos.PISPASEP
                wAtivosFalecidos.Cells(cont, 15) = ativosfalecidos.Sexo
                wAtivosFalecidos.Cells(cont, 16) = ativosfalecidos.EstadoCivil

                If Not ativosfalecidos.DataNascimento Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 17) = Convert.ToDateTime(ativosfalecidos.DataNascimento).ToShortDateString()
                    wAtivosFalecidos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 17) = Convert.ToString(ativosfalecidos.DataNascimento)
                    wAtivosFalecidos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 18) = ativosfalecidos.SituacaoFuncional


                ' DataSituacaoAtual is copied as it is, without the null check and conversion used
                ' for the surrounding dates.
                wAtivosFalecidos.Cells(cont, 19) = ativosfalecidos.DataSituacaoAtual
                wAtivosFalecidos.Cells(cont, 20) = ativosfalecidos.TipoVinculo

                ' The null-checked dates after birth date are again written as real Date values
                ' through CType, as on the active-members sheet.
                If Not ativosfalecidos.DataIngressoEnte Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 21) = CType(ativosfalecidos.DataIngressoEnte, Date)
                    wAtivosFalecidos.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 21) = Convert.ToString(ativosfalecidos.DataIngressoEnte)
                    wAtivosFalecidos.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not ativosfalecidos.DataIngressoCarreiraAtual Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 22) = CType(ativosfalecidos.DataIngressoCarreiraAtual, Date)
                    wAtivosFalecidos.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 22) = Convert.ToString(ativosfalecidos.DataIngressoCarreiraAtual)
                    wAtivosFalecidos.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 23) = ativosfalecidos.NomeCarreira

                If Not ativosfalecidos.DataExercicioCargo Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 24) = CType(ativosfalecidos.DataExercicioCargo, Date)
                    wAtivosFalecidos.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 24) = Convert.ToString(ativosfalecidos.DataExercicioCargo)
                    wAtivosFalecidos.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 25) = ativosfalecidos.NomeCargo
                wAtivosFalecidos.Cells(cont, 26) = Utils.FormatDecimal(ativosfalecidos.BaseCalculoMensal, 2)
                wAtivosFalecidos.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAtivosFalecidos.Cells(cont, 27) = Utils.FormatDecimal(ativosfalecidos.RemuneracaoMensal, 2)
                wAtivosFalecidos.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAtivosFalecidos.Cells(cont, 28) = Utils.FormatDecimal(ativosfalecidos.ContribuicaoMensal, 2)
                wAtivosFalecidos.Cells(cont, 28).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAtivosFalecidos.Cells(cont, 29) = ativosfalecidos.TempoContribuicaoAntRGPS
                wAtivosFalecidos.Cells(cont, 30) = ativosfalecidos.TempoContribuicaoAntRPPS
                wAtivosFalecidos.Cells(cont, 31) = ativosfalecidos.AbonoPermanencia
                wAtivosFalecidos.Cells(cont, 32) = ativosfalecidos.InicioAbonoPermanencia
                wAtivosFalecidos.Cells(cont, 33) = ativosfalecidos.PrevidenciaComplementar

                If Not ativosfalecidos.TetoConstitucional Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 34) = Utils.FormatDecimal(ativosfalecidos.TetoConstitucional, 2)
                    wAtivosFalecidos.Cells(cont, 34).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 34) = ""
                End If

                ' NumeroDependentes sits at column 35, after TetoConstitucional, and the four
                ' dependent slots follow from 36 in steps of three.
                wAtivosFalecidos.Cells(cont, 35) = ativosfalecidos.NumeroDependentes

                If Not ativosfalecidos.DataNascimentoDependenteD1 Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 36) = CType(ativosfalecidos.DataNascimentoDependenteD1, Date)
                    wAtivosFalecidos.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 36) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD1)
                    wAtivosFalecidos.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 37) = ativosfalecidos.CondicaoDependenteD1
                wAtivosFalecidos.Cells(cont, 38) = ativosfalecidos.TipoDependenciaD1

                If Not ativosfalecidos.DataNascimentoDependenteD2 Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 39) = CType(ativosfalecidos.DataNascimentoDependenteD2, Date)
                    wAtivosFalecidos.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 39) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD2)
                    wAtivosFalecidos.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 40) = ativosfalecidos.CondicaoDependenteD2
                wAtivosFalecidos.Cells(cont, 41) = ativosfalecidos.TipoDependenciaD2

                If Not ativosfalecidos.DataNascimentoDependenteD3 Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 42) = CType(ativosfalecidos.DataNascimentoDependenteD3, Date)
                    wAtivosFalecidos.Cells(cont, 42).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 42) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD3)
                    wAtivosFalecidos.Cells(cont, 42).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 43) = ativosfalecidos.CondicaoDependenteD3
                wAtivosFalecidos.Cells(cont, 44) = ativosfalecidos.TipoDependenciaD3

                If Not ativosfalecidos.DataNascimentoDependenteD4 Is Nothing Then
                    wAtivosFalecidos.Cells(cont, 45) = CType(ativosfalecidos.DataNascimentoDependenteD4, Date)
                    wAtivosFalecidos.Cells(cont, 45).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAtivosFalecidos.Cells(cont, 45) = Convert.ToString(ativosfalecidos.DataNascimentoDependenteD4)
                    wAtivosFalecidos.Cells(cont, 45).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAtivosFalecidos.Cells(cont, 46) = ativosfalecidos.CondicaoDependenteD4
                wAtivosFalecidos.Cells(cont, 47) = ativosfalecidos.TipoDependenciaD4
                ' Progress, message pumping and row advance follow the same per-record order as
                ' the other loops.
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'AposentadoFalecidos
            Application.DoEvents()
            ' Rows for deceased retirees also start at row 3, leaving the first two template rows
            ' as they are.
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = aposentadoFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos aposentados falecidos para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialAposentadosFalecidos record fills 41 columns. It follows the retiree
            ' layout with Situacao and DataSituacao inserted at 18 and 19. ValorMensalCompensacao
            ' sits at 26 where the retiree sheet had its pro-rata amount. There are no
            ' prior-regime columns, and the dependent slots start at 30, 33, 36 and 39.
            For Each aposentadasfalecidos As AtuarialAposentadosFalecidos In aposentadoFalecidos
                wAposentadosFalecidos.Cells(cont, 1) = aposentadasfalecidos.Ano
                wAposentadosFalecidos.Cells(cont, 2) = aposentadasfalecidos.Mes
                wAposentadosFalecidos.Cells(cont, 3) = aposentadasfalecidos.ComposicaoMassa
                wAposentadosFalecidos.Cells(cont, 4) = aposentadasfalecidos.ComposicaoMassa2
                wAposentadosFalecidos.Cells(cont, 5) = aposentadasfalecidos.CNPJ
                wAposentadosFalecidos.Cells(cont, 6) = aposentadasfalecidos.NomeEntidade
                wAposentadosFalecidos.Cells(cont, 7) = aposentadasfalecidos.Poder
                wAposentadosFalecidos.Cells(cont, 8) = aposentadasfalecidos.Tipo
                wAposentadosFalecidos.Cells(cont, 9) = aposentadasfalecidos.PopulacaoCobertaA
                wAposentadosFalecidos.Cells(cont, 10) = aposentadasfalecidos.EspecificacaoTipoCargoB
                wAposentadosFalecidos.Cells(cont, 11) = aposentadasfalecidos.TipoBeneficio
                wAposentadosFalecidos.Cells(cont, 12) = aposentadasfalecidos.Matricula
                wAposentadosFalecidos.Cells(cont, 13) = aposentadasfalecidos.CPF
                wAposentadosFalecidos.Cells(cont, 14) = aposentadasfalecidos.PISPASEP
                wAposentadosFalecidos.Cells(cont, 15) = aposentadasfalecidos.Sexo
                wAposentadosFalecidos.Cells(cont, 16) = aposentadasfalecidos.EstadoCivil
                If Not aposentadasfalecidos.DataNascimento Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 17) = Convert.ToDateTime(aposentadasfalecidos.DataNascimento).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 17) = Convert.ToString(aposentadasfalecidos.DataNascimento)
                    wAposentadosFalecidos.Cells(cont, 17).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                wAposentadosFalecidos.Cells(cont, 18) = aposentadasfalecidos.Situacao
                ' DataSituacao is copied as it is, while the null-checked dates around it go
                ' through ToShortDateString when present.
                wAposentadosFalecidos.Cells(cont, 19) = aposentadasfalecidos.DataSituacao
                If Not aposentadasfalecidos.DataIngressoEnte Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 20) = Convert.ToDateTime(aposentadasfalecidos.DataIngressoEnte).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 20) = Convert.ToString(aposentadasfalecidos.DataIngressoEnte)
                    wAposentadosFalecidos.Cells(cont, 20).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                End If

                If Not aposentadasfalecidos.DataAposentadoria Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 21) = Convert.ToDateTime(aposentadasfalecidos.DataAposentadoria).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 21).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 21) = ""
                End If

                wAposentadosFalecidos.Cells(cont, 22) = Utils.FormatDecimal(aposentadasfalecidos.ValorAposentadoria, 2)
                wAposentadosFalecidos.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                wAposentadosFalecidos.Cells(cont, 23) = Utils.FormatDecimal(aposentadasfalecidos.ValorContribuicao, 2)
                wAposentadosFalecidos.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wAposentadosFalecidos.Cells(cont, 24) = aposentadasfalecidos.IdentificadorParidade
                wAposentadosFalecidos.Cells(cont, 25) = aposentadasfalecidos.CondicaoAposentado
                ' ValorMensalCompensacao is written without Utils.FormatDecimal or alignment,
                ' unlike the two amounts just before it.
                wAposentadosFalecidos.Cells(cont, 26) = aposentadasfalecidos.ValorMensalCompensacao

                wAposentadosFalecidos.Cells(cont, 27) = aposentadasfalecidos.PrevidenciaComplementar

                If Not aposentadasfalecidos.TetoConstitucional Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 28) = Utils.FormatDecimal(aposentadasfalecidos.TetoConstitucional, 2)
                    wAposentadosFalecidos.Cells(cont, 28).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 28) = ""
                End If
                wAposentadosFalecidos.Cells(cont, 29) = aposentadasfalecidos.NumeroDependentes

                If Not aposentadasfalecidos.DataNascimentoDependenteD1 Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 30) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD1).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 30).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 30) = ""
                End If

                wAposentadosFalecidos.Cells(cont, 31) = aposentadasfalecidos.CondicaoDependenteD1
                wAposentadosFalecidos.Cells(cont, 32) = aposentadasfalecidos.TipoDependenciaD1

                If Not aposentadasfalecidos.DataNascimentoDependenteD2 Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 33) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD2).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 33).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 33) = ""
                End If

                wAposentadosFalecidos.Cells(cont, 34) = aposentadasfalecidos.CondicaoDependenteD2
                wAposentadosFalecidos.Cells(cont, 35) = aposentadasfalecidos.TipoDependenciaD2

                If Not aposentadasfalecidos.DataNascimentoDependenteD3 Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 36) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD3).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 36).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 36) = ""
                End If

                wAposentadosFalecidos.Cells(cont, 37) = aposentadasfalecidos.CondicaoDependenteD3
                wAposentadosFalecidos.Cells(cont, 38) = aposentadasfalecidos.TipoDependenciaD3

                If Not aposentadasfalecidos.DataNascimentoDependenteD4 Is Nothing Then
                    wAposentadosFalecidos.Cells(cont, 39) = Convert.ToDateTime(aposentadasfalecidos.DataNascimentoDependenteD4).ToShortDateString()
                    wAposentadosFalecidos.Cells(cont, 39).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wAposentadosFalecidos.Cells(cont, 39) = ""
                End If

                wAposentadosFalecidos.Cells(cont, 40) = aposentadasfalecidos.CondicaoDependenteD4

                wAposentadosFalecidos.Cells(cont, 41) = aposentadasfalecidos.TipoDependenciaD4
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            'PensionistaFalecidos
            Application.DoEvents()
            ' Rows for deceased pensioners start at row 3 as well.
            cont = 3
            atuarialProgressBar.EditValue = 0
            atuarialProgressBar.Properties.Maximum = pensionistaFalecidos.Count
            informacaoLabel.Text = "Exportando dados dos pensionistas falecidos para planilha do excel..."
            Application.DoEvents()
            ' Each AtuarialPensionistaFalecidos record fills 33 columns. It follows the pensioner
            ' layout with Situacao and DataSituacao inserted at 19 and 20, which moves the
            ' following fields two columns right; TipoRelacaoPenSeg, for example, moves from 19 to
            ' 21. ValorCompensacao at 27 is formatted like the other amounts.
            For Each pensionistaFalecido As AtuarialPensionistaFalecidos In pensionistaFalecidos
                wPensionistasFalecidos.Cells(cont, 1) = pensionistaFalecido.Ano
                wPensionistasFalecidos.Cells(cont, 2) = pensionistaFalecido.Mes
                wPensionistasFalecidos.Cells(cont, 3) = pensionistaFalecido.ComposicaoMassa
                wPensionistasFalecidos.Cells(cont, 4) = pensionistaFalecido.ComposicaoMassa2
                wPensionistasFalecidos.Cells(cont, 5) = pensionistaFalecido.CNPJ
                ' CNPJ gets an explicit left alignment on this sheet alone. The other sheets leave
                ' column 5 with the template's alignment.
                wPensionistasFalecidos.Cells(cont, 5).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
                wPensionistasFalecidos.Cells(cont, 6) = pensionistaFalecido.NomeEntidade
                wPensionistasFalecidos.Cells(cont, 7) = pensionistaFalecido.Poder
                wPensionistasFalecidos.Cells(cont, 8) = pensionistaFalecido.Tipo
                wPensionistasFalecidos.Cells(cont, 9) = pensionistaFalecido.IndentificacaoInstituidorA1
                wPensionistasFalecidos.Cells(cont, 10) = pensionistaFalecido.InstituidorMatricula
                wPensionistasFalecidos.Cells(cont, 11) = pensionistaFalecido.InstituidorCPF
                wPensionistasFalecidos.Cells(cont, 12) = pensionistaFalecido.InstituidorPIS
                wPensionistasFalecidos.Cells(cont, 13) = pensionistaFalecido.InstituidorDataNascimento
                wPensionistasFalecidos.Cells(cont, 14) = pensionistaFalecido.InstituidorDataFalecimento
                wPensionistasFalecidos.Cells(cont, 15) = pensionistaFalecido.PensionistaCPF
                wPensionistasFalecidos.Cells(cont, 16) = pensionistaFalecido.PensionistaMatricula
                wPensionistasFalecidos.Cells(cont, 17) = pensionistaFalecido.PensionistaSexo
                wPensionistasFalecidos.Cells(cont, 18) = pensionistaFalecido.PensionistaNascimento
                wPensionistasFalecidos.Cells(cont, 18).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 19) = pensionistaFalecido.Situacao
                wPensionistasFalecidos.Cells(cont, 20) = pensionistaFalecido.DataSituacao
                wPensionistasFalecidos.Cells(cont, 21) = pensionistaFalecido.TipoRelacaoPenSeg
                wPensionistasFalecidos.Cells(cont, 22) = pensionistaFalecido.InicioPensao
                wPensionistasFalecidos.Cells(cont, 22).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 23) = Utils.FormatDecimal(pensionistaFalecido.ValorBeneficio, 2)
                wPensionistasFalecidos.Cells(cont, 23).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 24) = Utils.FormatDecimal(pensionistaFalecido.ValorTotalPensao, 2)
                wPensionistasFalecidos.Cells(cont, 24).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 25) = pensionistaFalecido.ValorPercentualQuota
                wPensionistasFalecidos.Cells(cont, 25).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 26) = Utils.FormatDecimal(pensionistaFalecido.ValorContribuicao, 2)
                wPensionistasFalecidos.Cells(cont, 26).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 27) = Utils.FormatDecimal(pensionistaFalecido.ValorCompensacao, 2)
                wPensionistasFalecidos.Cells(cont, 27).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                wPensionistasFalecidos.Cells(cont, 28) = pensionistaFalecido.IdentificadorParidade
                wPensionistasFalecidos.Cells(cont, 29) = pensionistaFalecido.CondicaoPensionista
                wPensionistasFalecidos.Cells(cont, 30) = pensionistaFalecido.DuracaoBeneficio
                wPensionistasFalecidos.Cells(cont, 31) = pensionistaFalecido.TempoDeducaoBeneficio
                wPensionistasFalecidos.Cells(cont, 32) = pensionistaFalecido.PrevidenciaComplementar

                If Not pensionistaFalecido.TetoConstitucional Is Nothing Then
                    wPensionistasFalecidos.Cells(cont, 33) = Utils.FormatDecimal(pensionistaFalecido.TetoConstitucional, 2)
                    wPensionistasFalecidos.Cells(cont, 33).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                Else
                    wPensionistasFalecidos.Cells(cont, 33) = ""
                End If
                atuarialProgressBar.EditValue += 1
                Application.DoEvents()
                cont += 1
            Next
            ' In VB, a Nothing InitialPath also compares equal to "", so the starting folder is
            ' set only when a non-empty path is present.
            If Not InitialPath = "" Then
                SaveFileDialog1.InitialDirectory = InitialPath
            End If
            SaveFileDialog1.Title = "Salvar arquivo excel"
            ' Two filter entries are offered: Open XML workbooks and the 97–2003 format. The
            ' chosen filter itself is not read; only the extension inside FileName decides the
            ' save format below.
            SaveFileDialog1.Filter = "Arquivos Excel 2007 - 2016 (*.xlsx;*.xlsx)|*.xlsx;*.xlsx|Arquivos Excel 97 - 2003 (*.xls;*.xls)|*.xls;*.xls"
            ' FileName is cleared first, so it stays empty if the user cancels. The code relies on
            ' that, rather than on the ShowDialog result, to skip saving and the success message.
            SaveFileDialog1.FileName = ""
            ' ShowDialog blocks until the user closes the dialog, while the filled workbook stays
            ' open in the hidden Excel instance.
            SaveFileDialog1.ShowDialog()
            ' AutoFit resizes the columns of the active-members sheet to their written content
            ' before the workbook is saved.
            wAtivos.Columns.AutoFit()

            If SaveFileDialog1.FileName <> "" Then
                ' InStr with CompareMethod.Text is case-insensitive, so "Folha.XLSX" returns a
                ' position above 0 and is saved as an Open XML workbook. A name such as
                ' "Folha.xls" returns 0 and falls through to xlExcel8.
                If InStr(1, SaveFileDialog1.FileName, ".xlsx", CompareMethod.Text) > 0 Then 'Se foi especificado .xlsx, salva como 2007 >=
                    ' SaveAs writes the filled workbook under the new name, so the template on
                    ' disk is not written by this call unless that same path is chosen. With
                    ' alerts off, an existing file at the target path is replaced without a
                    ' prompt.
                    wb.SaveAs(SaveFileDialog1.FileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, Nothing, Nothing, False, False, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, Microsoft.Office.Interop.Excel.XlSaveConflictResolution.xlUserResolution, True, Nothing, Nothing, Nothing)
                Else        'Do contrario salva como 97-2003
                    wb.SaveAs(SaveFileDialog1.FileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlExcel8)
                End If
            End If

            ' Cleanup runs whether or not the user saved: the workbook is closed, the instance's
            ' Workbooks collection is closed, and Excel is told to quit.
            wb.Close()
            Excel.Workbooks.Close()
            Excel.Quit()
            ' The local worksheet, workbook and application references are dropped after Quit.
            ' From here on, only the dialog's FileName decides what is reported.
            wAtivos = Nothing
            wAposentados = Nothing
            wPensionistas = Nothing
            wAtivosFalecidos = Nothing
            wAposentadosFalecidos = Nothing
            wPensionistasFalecidos = Nothing
            wb = Nothing
            Excel = Nothing
            ' The success message depends only on a file name having been chosen. A cancelled
            ' dialog ends the export with no message, and the filled workbook is closed unsaved.
            If SaveFileDialog1.FileName <> "" Then
                MsgBox("Dados exportados com sucesso!", MsgBoxStyle.Information)
                informacaoLabel.Text = "Dados exportados com sucesso!"
            End If
        Catch ex As Exception
            ' Each cleanup step sits in its own empty Try, so a failure closing the workbook does
            ' not stop Excel from being quit. Neither failure replaces the original exception
            ' shown below, and this path also covers errors thrown by SaveAs.
            Try
                ' Close(False) closes the partly filled workbook without saving it, so the
                ' template file keeps its previous contents.
                If wb IsNot Nothing Then wb.Close(False)
            Catch
            End Try
            Try
                If Excel IsNot Nothing Then Excel.Quit()
            Catch
            End Try
            ' ex.ToString shows the exception type, message and stack trace, not just the message.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class
