' Builds pipe-delimited text export files from pending records held in the form's lists: one file
' each for órgãos, seções, benefícios, cargos and atos normativos, plus helpers that reset the
' status display, name the weekday and fill RPPS and FTP business objects from form state. Each
' Gera method ensures the folder in destinoTextBox exists, keeps only records with Status
' Pendente, asks its matching Linha function for the lines, then creates or truncates the file and
' writes them. The Linha functions put the exception message on the DevExpress wait form and
' rethrow it. The Gera methods show it in a message box. File names depend on [Shared].Mes,
' [Shared].Ano and today's date.
Imports System.Data.SqlClient
Imports System.IO
Imports Business

Partial Public Class RPPSForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Resets the export status display: the progress bar goes back to zero and the image is removed
  ''' from each of the eleven record-kind checkboxes.
  ''' </summary>
  Public Sub Limpar()

    Me.arquivoProgressBar.EditValue = 0

    Me.orgaoCheckBox.Image = Nothing
    Me.pessoasCheckBox.Image = Nothing
    Me.dependentesCheckBox.Image = Nothing
    Me.contribuicoesCheckBox.Image = Nothing
    Me.secoesCheckBox.Image = Nothing
    Me.cargosCheckBox.Image = Nothing
    Me.atoNormativoCheckBox.Image = Nothing
    Me.historicoFuncionalCheckBox.Image = Nothing
    Me.ComposicaoContribuicoesCheckBox.Image = Nothing
    Me.deducaoTempoContribuicaoCheckBox.Image = Nothing
    Me.beneficiosCheckBox.Image = Nothing
  End Sub

  ''' <summary>
  ''' Weekday with FirstDayOfWeek.Sunday numbers the days 1 to 7 starting at Sunday, so a Wednesday
  ''' gives 4 and returns "QuartaFeira". Names are Portuguese, with no space and with accents kept.
  ''' The function has no As clause, so callers get the String typed as Object.
  ''' </summary>
  Public Function BuscaDiaSemana()
    Dim strHoje As String = ""
    Dim intHoje As Integer

    intHoje = Weekday(Date.Now(), FirstDayOfWeek.Sunday)
    If intHoje = 1 Then
      strHoje = "Domingo"
    ElseIf intHoje = 2 Then
      strHoje = "SegundaFeira"
    ElseIf intHoje = 3 Then
      strHoje = "TerçaFeira"
    ElseIf intHoje = 4 Then
      strHoje = "QuartaFeira"
    ElseIf intHoje = 5 Then
      strHoje = "QuintaFeira"
    ElseIf intHoje = 6 Then
      strHoje = "SextaFeira"
    ElseIf intHoje = 7 Then
      strHoje = "Sábado"
    End If

    ' Weekday only yields 1 to 7, so one branch above always runs and the initial "" is never
    ' returned.
    Return strHoje
  End Function

  ''' <summary>
  ''' Copies the form's Id and the raw text of the period and destination boxes into a new
  ''' Business.RPPS. Nothing is validated or trimmed here.
  ''' </summary>
  Public Function AlimentaObjeto() As Business.RPPS

    Dim entidade As New Business.RPPS

    entidade.ID = Me.Id
    entidade.MesInicial = Me.mesInicioTextBox.Text
    entidade.AnoInicial = Me.anoInicioTextBox.Text
    entidade.MesFinal = Me.mesFinalTextBox.Text
    entidade.AnoFinal = Me.anoFinalTextBox.Text
    entidade.Destino = Me.destinoTextBox.Text

    Return entidade

  End Function

  ''' <summary>
  ''' Builds the FTP description from the form-level wk fields, so those must be set before this is
  ''' called.
  ''' </summary>
  Public Function AlimentaObjetoFTP()

    ' Split uses the file name itself as the delimiter, so element 0 is everything before its
    ' first occurrence. "C:\saida\Orgao.txt" split on "Orgao.txt" gives "C:\saida\". If the name
    ' does not occur in the path, element 0 is the whole path.
    Dim Parâmetros As String() = Split(wkCaminho, wkNome)

    Dim ent As New Business.FTP
    ent.Caminho = Parâmetros(0)
    ent.Nome = wkNome
    ent.Tamanho = wkTamanho
    ent.Data = wkData
    ent.CHECKSUM = wkChecksum

    Return ent

  End Function

  ''' <summary>
  ''' Writes the órgão export. The function has no Return, so callers receive Nothing. If no record
  ''' is Pendente, no file is written, but the folder is still created.
  ''' </summary>
  Public Function GeraEntidade()

    Try

      Dim Destino As String = Me.destinoTextBox.Text

      ' CreateDirectory also creates any missing parent folders. This runs before filtering, so it
      ' happens even when nothing is pending.
      If Not Directory.Exists(Destino) Then
        Directory.CreateDirectory(Destino)
      End If

      Dim DadosOrgao = Me.orgaoRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList

      Dim Result As String = ""

      If DadosOrgao.Count > 0 Then

        ' MonthName with False gives the full, culture-dependent name. Mes = 3 yields the third
        ' month's name, then Ano, then today as ddMMyyyy. Two runs on the same day for the same
        ' period therefore target the same file.
        Dim nomeArquivo As String = "Orgao-" & MonthName([Shared].Mes, False) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
        Dim pathString As String = Destino & "\" & nomeArquivo
        ' Lines are built first; if building fails, it throws before any file is created.
        Dim linha = OrgaoLinha(DadosOrgao)

        ' File.Create truncates an existing file. Even though the writer below opens in append
        ' mode, the file ends up holding only this run's lines.
        Dim fs As FileStream = File.Create(pathString)
        fs.Close()

        ' Write errors are caught here and dropped, so no message appears for them. Errors from
        ' the earlier steps, including the one OrgaoLinha rethrows, reach the outer catch and are
        ' shown with MsgBox.
        Try
          If System.IO.File.Exists(pathString) Then
            Using sw As StreamWriter = New StreamWriter(pathString, True)
              If (Not linha Is Nothing) Then
                For Each line In linha
                  ' Every line built by the Linha functions ends with "|", so this check passes
                  ' for each of them.
                  If (Not line = Nothing) Then
                    sw.WriteLine(line)
                  End If
                Next
              End If
            End Using
          End If

        Catch ex As Exception

        End Try

      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Returns an ArrayList with one line per record. Each line has fifteen fields in fixed order,
  ''' from Orgao to Email, and each field is followed by "|". An empty list gives an empty
  ''' ArrayList. If dt is Nothing, the Count call throws and the exception is rethrown.
  ''' </summary>
  Public Function OrgaoLinha(ByVal dt As List(Of OrgaoRPPS))

    Dim lista As ArrayList = New ArrayList

    Dim texto As String

    Try

      If Not dt.Count = 0 Then


        For Each it In dt

          ' For example, a record with Orgao 1 and CodigoEntidade 20 starts "1|20|". Every line
          ' ends with Email followed by a trailing "|".
          texto = it.Orgao.ToString
          texto = texto & "|"
          texto = texto & it.CodigoEntidade.ToString
          texto = texto & "|"
          texto = texto & it.Poder.ToString
          texto = texto & "|"
          texto = texto & it.NaturezaJuridica.ToString
          texto = texto & "|"
          texto = texto & it.RazaoSocial.ToString
          texto = texto & "|"
          texto = texto & it.CNPJ.ToString
          texto = texto & "|"
          texto = texto & it.CEP.ToString
          texto = texto & "|"
          texto = texto & it.Endereco.ToString
          texto = texto & "|"
          texto = texto & it.Numero.ToString
          texto = texto & "|"
          texto = texto & it.Bairro.ToString
          texto = texto & "|"
          texto = texto & it.Complemento.ToString
          texto = texto & "|"
          texto = texto & it.CodigoIBGE.ToString
          texto = texto & "|"
          texto = texto & it.Telefone.ToString
          texto = texto & "|"

          ' Celular is the only field here allowed to be null. A null reference in any other field
          ' throws, and the catch rethrows it for the whole batch.
          If String.IsNullOrEmpty(it.Celular) Then
            texto = texto & "".ToString
          Else
            texto = texto & it.Celular.ToString
          End If
          texto = texto & "|"

          texto = texto & it.Email.ToString
          texto = texto & "|"
          lista.Add(texto)


        Next

      End If

      Return lista


    Catch ex As Exception

      ' The message goes to the DevExpress wait form description and is then rethrown.
      DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
      ' Throw without an argument rethrows the same exception and keeps its original stack trace.
      Throw

    End Try

  End Function

  ''' <summary>
  ''' Same flow as GeraEntidade, but reads SecoesRPPSList, builds lines with SecoesLinha and uses
  ''' the "Secoes-" file prefix.
  ''' </summary>
  Public Function GeraSecoes()

    Try

      Dim Destino As String = Me.destinoTextBox.Text

      If Not Directory.Exists(Destino) Then
        Directory.CreateDirectory(Destino)
      End If

      Dim DadosSecoes = Me.SecoesRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList
      Dim Result As String = ""

      If DadosSecoes.Count > 0 Then

        Dim nomeArquivo As String = "Secoes-" & MonthName([Shared].Mes, False) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
        Dim pathString As String = Destino & "\" & nomeArquivo
        ' The lines are built before File.Create, so if SecoesLinha throws, no file is created or
        ' truncated.
        Dim linha = SecoesLinha(DadosSecoes)

        Dim fs As FileStream = File.Create(pathString)
        fs.Close()

        Try
          If System.IO.File.Exists(pathString) Then
            Using sw As StreamWriter = New StreamWriter(pathString, True)
              If (Not linha Is Nothing) Then
                For Each line In linha
                  If (Not line = Nothing) Then
                    sw.WriteLine(line)
                  End If
                Next
              End If
            End Using
          End If

        Catch ex As Exception

        End Try

      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Four fields per line. Secao 7, CNPJEntidade "A", CodigoNaEntidade 12 and NomeDaSecao "B" give
  ''' "7|A|12|B|". There are no null checks, so a null member throws and the exception is rethrown
  ''' for the whole batch.
  ''' </summary>
  Public Function SecoesLinha(ByVal dt As List(Of SecoesRPPS))

    Dim lista As ArrayList = New ArrayList

    Dim texto As String

    Try

      If Not dt.Count = 0 Then


        For Each it In dt

              texto = it.Secao.ToString
              texto = texto & "|"
          texto = texto & it.CNPJEntidade.ToString
          texto = texto & "|"
          texto = texto & it.CodigoNaEntidade.ToString
          texto = texto & "|"
          texto = texto & it.NomeDaSecao.ToString
          texto = texto & "|"

          lista.Add(texto)


        Next

      End If

      Return lista


    Catch ex As Exception

      DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
      Throw

    End Try

  End Function

  ''' <summary>
  ''' Same flow as GeraEntidade, but reads BeneficioRPPSList, builds lines with BeneficioLinha and
  ''' uses the "Beneficios-" file prefix.
  ''' </summary>
  Public Function GeraBeneficios()

    Try

      Dim Destino As String = Me.destinoTextBox.Text

      If Not Directory.Exists(Destino) Then
        Directory.CreateDirectory(Destino)
      End If

      Dim DadosBeneficios = Me.BeneficioRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList
      Dim Result As String = ""

      If DadosBeneficios.Count > 0 Then

        Dim nomeArquivo As String = "Beneficios-" & MonthName([Shared].Mes, False) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
        Dim pathString As String = Destino & "\" & nomeArquivo
        ' The lines are built before the file is touched, so a failing record leaves any existing
        ' Beneficios file for today as it was.
        Dim linha = BeneficioLinha(DadosBeneficios)

        Dim fs As FileStream = File.Create(pathString)
        fs.Close()

        Try
          If System.IO.File.Exists(pathString) Then
            Using sw As StreamWriter = New StreamWriter(pathString, True)
              If (Not linha Is Nothing) Then
                For Each line In linha
                  If (Not line = Nothing) Then
                    sw.WriteLine(line)
                  End If
                Next
              End If
            End Using
          End If

        Catch ex As Exception

        End Try

      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Each line has thirty-nine positional fields, each followed by "|". Many are fixed empty
  ''' placeholders. Adding or removing one shifts every later field, so keep the counts noted below
  ''' when editing.
  ''' </summary>
  Public Function BeneficioLinha(ByVal dt As List(Of BeneficioRPPS))

    Dim lista As ArrayList = New ArrayList

    Dim texto As String

    Try

      If Not dt.Count = 0 Then


        For Each it In dt

          texto = it.Beneficio.ToString
          texto = texto & "|"
          texto = texto & it.CNPJEntidade.ToString
          texto = texto & "|"
          ' Fields 3 and 4 are the CPF and the birth date. A missing value still writes its
          ' separator, so the field positions stay fixed.
          If it.CPF Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.CPF.ToString
          End If
          texto = texto & "|"
          If it.DataNascimento Is Nothing Then
            texto = texto & "".ToString
          Else
            ' In a custom format, "/" is replaced by the current culture's date separator, so the
            ' output is day, month and four-digit year joined by that separator.
            texto = texto & it.DataNascimento.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"
          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          ' Field 7 is TipoBeneficio. A value of zero is written as an empty field, so zero and an
          ' absent type look the same in the file.
          If it.TipoBeneficio = 0 Then
            texto = texto & "".ToString
          Else
            texto = texto & it.TipoBeneficio.ToString
          End If
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & it.MatriculaBeneficio.ToString
          texto = texto & "|"

          ' Field 10 is the constant "1" for every record.
          texto = texto & "1".ToString
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          ' Fields 12 to 15 are the four optional dates, each left empty when it has no value.
          If it.DataAfastamento Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.DataAfastamento.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"

          If it.InicioBeneficio Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.InicioBeneficio.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"


          If it.InicioPagamento Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.InicioPagamento.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"


          If it.FimBeneficio Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.FimBeneficio.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"

          ' Field 16 is the nullable day count, left empty when absent.
          If it.DiasBeneficio Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.DiasBeneficio.ToString
          End If
          texto = texto & "|"

          ' Fields 17 and 18 have no null check, so a null reference here throws for the whole
          ' batch.
          texto = texto & it.Prorrogacao.ToString
          texto = texto & "|"
          texto = texto & it.IdPlanoBeneficio.ToString
          texto = texto & "|"

          ' Fields 19 to 25 are seven empty placeholders.
          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          ' Field 26 is the value. A plain ToString on a numeric type follows the current culture,
          ' so the decimal separator depends on the machine's settings.
          texto = texto & it.ValorBeneficio.ToString
          texto = texto & "|"

          ' Fields 27 to 32 are six empty placeholders.
          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          ' Field 33 repeats the same CPF written at field 3.
          If it.CPF Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.CPF.ToString
          End If
          texto = texto & "|"

          ' Fields 34 and 35 are the pensioner's birth date and the dependency type, each empty
          ' when absent.
          If it.DataNascimentoPencionista Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.DataNascimentoPencionista.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"

          If it.TipoDependencia Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.TipoDependencia.ToString
          End If
          texto = texto & "|"

          ' Fields 36 to 39 are four trailing empty placeholders, so the line ends with five
          ' consecutive pipes.
          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          texto = texto & ""
          texto = texto & "|"

          lista.Add(texto)

        Next

      End If

      Return lista


    Catch ex As Exception

      DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
      Throw

    End Try

  End Function


  ''' <summary>
  ''' Same flow as GeraEntidade, but reads CargosRPPSList, builds lines with CargosLinha and uses
  ''' the "Cargos-" file prefix.
  ''' </summary>
  Public Function GeraCargos()

    Try

      Dim Destino As String = Me.destinoTextBox.Text

      If Not Directory.Exists(Destino) Then
        Directory.CreateDirectory(Destino)
      End If

      Dim DadosCargos = Me.CargosRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList
      Dim Result As String = ""

      If DadosCargos.Count > 0 Then

        Dim nomeArquivo As String = "Cargos-" & MonthName([Shared].Mes, False) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
        Dim pathString As String = Destino & "\" & nomeArquivo
        Dim linha = CargosLinha(DadosCargos)

        Dim fs As FileStream = File.Create(pathString)
        fs.Close()

        Try
          If System.IO.File.Exists(pathString) Then
            Using sw As StreamWriter = New StreamWriter(pathString, True)
              If (Not linha Is Nothing) Then
                For Each line In linha
                  If (Not line = Nothing) Then
                    sw.WriteLine(line)
                  End If
                Next
              End If
            End Using
          End If

        Catch ex As Exception

        End Try

      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Eleven pipe-terminated fields per line. Fields without a null check throw on a null reference,
  ''' and the exception is then rethrown for the whole batch.
  ''' </summary>
  Public Function CargosLinha(ByVal dt As List(Of CargosRPPS))

    Dim lista As ArrayList = New ArrayList

    Dim texto As String

    Try

      If Not dt.Count = 0 Then


        For Each it In dt

          texto = it.Cargo.ToString
          texto = texto & "|"
          texto = texto & it.CNPJEntidade.ToString
          texto = texto & "|"

          ' For Strings, VB's = treats Nothing as equal to "". This check therefore also sends a
          ' null value to the empty branch and avoids calling ToString on it.
          If it.CodigoCarreiraEntidade = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.CodigoCarreiraEntidade.ToString
          End If

          texto = texto & "|"

          If it.NomeCarreira = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.NomeCarreira.ToString
          End If

          texto = texto & "|"
          ' The cargo code and name have no such check, so a null value in either throws.
          texto = texto & it.CodigoCargoEntidade.ToString
          texto = texto & "|"
          texto = texto & it.NomeCargo.ToString
          texto = texto & "|"
          If it.Especial = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.Especial.ToString
          End If

          texto = texto & "|"

          If it.Acumulavel = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.Acumulavel.ToString
          End If

          texto = texto & "|"

          ' The last three fields have no check. Their ToString output is written as it stands.
          texto = texto & it.JornadaTrabalhoSemanal.ToString
          texto = texto & "|"
          texto = texto & it.RegimeJuridico.ToString
          texto = texto & "|"
          texto = texto & it.DedicacaoExclusiva.ToString
          texto = texto & "|"

          lista.Add(texto)

        Next

      End If

      Return lista


    Catch ex As Exception

      DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
      Throw

    End Try

  End Function


  ''' <summary>
  ''' Same flow as GeraEntidade, but reads AtoNormativoRPPSList, builds lines with AtoNormativoLinha
  ''' and uses the "AtoNormativo-" file prefix.
  ''' </summary>
  Public Function GeraAtoNormativo()

    Try

      Dim Destino As String = Me.destinoTextBox.Text

      If Not Directory.Exists(Destino) Then
        Directory.CreateDirectory(Destino)
      End If

      Dim DadosAtoNormativo = Me.AtoNormativoRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList
      Dim Result As String = ""

      If DadosAtoNormativo.Count > 0 Then

        Dim nomeArquivo As String = "AtoNormativo-" & MonthName([Shared].Mes, False) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
        Dim pathString As String = Destino & "\" & nomeArquivo
        Dim linha = AtoNormativoLinha(DadosAtoNormativo)

        Dim fs As FileStream = File.Create(pathString)
        fs.Close()

        Try
          If System.IO.File.Exists(pathString) Then
            Using sw As StreamWriter = New StreamWriter(pathString, True)
              If (Not linha Is Nothing) Then
                For Each line In linha
                  If (Not line = Nothing) Then
                    sw.WriteLine(line)
                  End If
                Next
              End If
            End Using
          End If

        Catch ex As Exception

        End Try

      End If

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Ten fields per line. The publication and validity dates are required, while the revocation
  ''' date, summary and ementa may be empty.
  ''' </summary>
  Public Function AtoNormativoLinha(ByVal dt As List(Of AtoNormativoRPPS))

    Dim lista As ArrayList = New ArrayList

    Dim texto As String

    Try

      If Not dt.Count = 0 Then

        For Each it In dt

          texto = it.AtoNormativo.ToString
          texto = texto & "|"
          texto = texto & it.CNPJEntidade.ToString
          texto = texto & "|"
          texto = texto & it.TipoAtoNormativo.ToString
          texto = texto & "|"
          texto = texto & it.NumeroAtoNormativo.ToString
          texto = texto & "|"
          texto = texto & it.AnoAtoNormativo.ToString
          texto = texto & "|"
          ' These two dates are formatted directly with no null check, while DataRevogacao below
          ' is read through Value only after its Nothing test.
          texto = texto & it.DataPublicacaoAtoNormativo.ToString("dd/MM/yyyy")
          texto = texto & "|"
          texto = texto & it.DataVigenciaAtoNormativo.ToString("dd/MM/yyyy")
          texto = texto & "|"

          If it.DataRevogacao Is Nothing Then
            texto = texto & "".ToString
          Else
            texto = texto & it.DataRevogacao.Value.ToString("dd/MM/yyyy")
          End If
          texto = texto & "|"

          ' As in CargosLinha, = "" also matches Nothing, so a missing summary or ementa becomes
          ' an empty field instead of throwing.
          If it.ResumoEmenta = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.ResumoEmenta.ToString
          End If

          texto = texto & "|"

          If it.Ementa = "" Then
            texto = texto & "".ToString
          Else
            texto = texto & it.Ementa.ToString
          End If

          texto = texto & "|"

          lista.Add(texto)

        Next

      End If

      Return lista


    Catch ex As Exception

      DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
      Throw

    End Try

  End Function

End Class
