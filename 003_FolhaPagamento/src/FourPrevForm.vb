' Exports payroll data for a pension regime as semicolon-separated text files for a chosen period
' and destination folder. gerarButton_Click first validates the month, year, layout and folder
' fields and saves them through FourPrevBusiness. It then fills three form-level lists and marks
' each record Invalido or Pendente. Any invalid record in a section stops the run, offers a
' Stimulsoft report of those records and clears that list. Otherwise GeraServidores writes
' servidores.txt and GeraContribuicoes writes mmaaaa.txt, turning list entries into lines through
' ServidoresLinha, ContribuicoesLinha and ComposicaoContribuicoesLinha. Because the lists are
' shared state, the writers must run after the click handler fills them.
Imports System.Xml.Serialization
Imports System.IO

Public Class FourPrevForm

    ''' <summary>
    ''' Parameter record shown and saved by this form. GetLast fills it on load, and
    ''' gerarButton_Click replaces it with the object AlimentaObjeto builds from the text boxes
    ''' before that object is inserted or updated.
    ''' </summary>
    Dim Prev As New Business.FourPrev
    ''' <summary>
    ''' Person records built by gerarButton_Click for the current run. The list is cleared only when
    ''' the pessoas check box is checked. GeraServidores reads it in full and runs only in that same
    ''' case.
    ''' </summary>
    Dim PessoasPrevList As New List(Of Business.PessoasPrev)
    ''' <summary>
    ''' Contribution records of the current run. gerarButton_Click clears this list on every click,
    ''' whether or not its check box is checked, so GeraContribuicoes never sees rows left over from
    ''' an earlier run. Only entries with status Pendente reach the file.
    ''' </summary>
    Dim ContribuicoesPrevList As New List(Of Business.ContribuicoesPrev)
    ''' <summary>
    ''' Per-event composition records of the current run. Like ContribuicoesPrevList, this list is
    ''' cleared on every click. Its Pendente entries are written after the contributions, in the
    ''' same mmaaaa.txt file.
    ''' </summary>
    Dim ComposicaoContribuicoesPrevList As New List(Of Business.ComposicaoContribuicoesPrev)
    ''' <summary>
    ''' Key of the saved parameter record. It keeps the Integer default 0 when GetLast returns
    ''' Nothing. gerarButton_Click passes it to VerificaCodigo to choose between Insert and Update,
    ''' and AlimentaObjeto copies it into each new parameter object.
    ''' </summary>
    Dim Id As Integer
    Dim nomeArquivo As String = ""

    'Verifica se o formulário já esta aberto 
    Public Function VerificaAbertura()
        ' Searches Application.OpenForms for any instance of this form, so a caller can reuse an
        ' existing window instead of opening a second one. The function declares no return type,
        ' so the Boolean comes back boxed as Object. A form that was created but never shown is
        ' not in OpenForms and yields False.
        If Application.OpenForms.OfType(Of FourPrevForm)().Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FourPrevForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers the form in the primary screen's working area. For a 1920 x 1040 area and an 800
        ' x 600 form, the location is (560, 220). The divisions produce Double values, which are
        ' converted implicitly to Integer for Point.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' When the shared Movimento value is not 99, the person and composition layouts start
        ' unchecked and only the contributions box keeps its designer state. When Movimento is 99,
        ' all three boxes keep the state set in the designer.
        If Business.[Shared].Movimento <> 99 Then
            pessoasCheckBox.CheckState = CheckState.Unchecked
            ComposicaoContribuicoesCheckBox.CheckState = CheckState.Unchecked
        End If

        ' The progress frame stays hidden until gerarButton_Click starts a generation. That
        ' handler hides it again on each exit path that follows the busy state.
        principalFrame.Visible = False

        'SE NÃO TEM TABELA CRIA
        Dim contem As Boolean = New Business.FourPrevBusiness().VerificaTabelaPrev()

        ' The storage table is created only when VerificaTabelaPrev reports it missing. The
        ' Boolean that CreateTablePrev returns is kept in a local and never checked, so GetLast
        ' below runs either way.
        If contem = False Then
            Dim tabela As Boolean = New Business.FourPrevBusiness().CreateTablePrev()
        End If

        'TRAZ O ULTIMO REGISTRO GRAVADO
        Prev = New Business.FourPrevBusiness().GetLast()
        ' Carregar tests for Nothing, so a first start with no saved record leaves the destination
        ' empty and Id at 0.
        Carregar(Prev)

    End Sub

    ''' <summary>
    ''' Fills the form from a saved parameter record. Only ID and Destino come from the record. The
    ''' four period boxes always receive the current Shared Mes and Ano, so start and end both
    ''' default to the current month (for example, 3 and 2024 in all four boxes), whatever period
    ''' was saved.
    ''' </summary>
    Private Sub Carregar(ByVal Prev As Business.FourPrev)

        If Not Prev Is Nothing Then
            Id = Prev.ID
            destinoTextBox.Text = Prev.Destino
        End If

        mesInicioTextBox.Text = Business.[Shared].Mes
        anoInicioTextBox.Text = Business.[Shared].Ano
        mesFinalTextBox.Text = Business.[Shared].Mes
        anoFinalTextBox.Text = Business.[Shared].Ano

    End Sub

    ''' <summary>
    ''' Returns a deep copy of a list by serializing it to XML in a StringWriter and then
    ''' deserializing that text. T must be serializable by XmlSerializer, which means a public type
    ''' with a parameterless constructor, and only its public read/write members survive the round
    ''' trip. Any exception, including a type that XmlSerializer rejects, makes the function return
    ''' Nothing instead of throwing.
    ''' </summary>
    Public Function CopyList(Of T)(ByVal oldList As List(Of T)) As List(Of T)
        Try
            Dim objectXml As String = ""

            Dim memoryStream As StringWriter = New StringWriter

            ' The serializer is built for List(Of T), so it writes and reads the whole list as one
            ' XML document.
            Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(List(Of T)))

            xmlSerializer.Serialize(memoryStream, oldList) ' save to stream

            objectXml = memoryStream.ToString() ' the serialized xml of the list

            Dim objectReader As StringReader = New StringReader(objectXml)

            ' Deserializing creates new item objects that share no references with oldList, so
            ' changes to items in newList leave the originals untouched.
            Dim newList As List(Of T) = CType(xmlSerializer.Deserialize(objectReader), List(Of T))

            objectReader.Close()

            Return newList

        Catch ex As Exception

            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Validates the inputs and saves the parameters. It then builds and checks people,
    ''' contributions and contribution composition in that order, each only when its check box is
    ''' checked. A section with invalid records ends the handler before its file is written.
    ''' Otherwise the writers run, and the destination check and a final message close the run.
    ''' </summary>
    Private Sub gerarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarButton.Click
        ' Clearing the status icons and the main progress bar first means that a run stopping at a
        ' validation message leaves no icons from the previous run.
        Limpar()
        If mesInicioTextBox.Text = "" Then
            MsgBox("Favor selecionar Mês Inicial!", MsgBoxStyle.Information)
            mesInicioTextBox.Focus()
            Exit Sub
        ElseIf anoInicioTextBox.Text = "" Then
            MsgBox("Favor selecionar Ano Inicial!", MsgBoxStyle.Information)
            anoInicioTextBox.Focus()
            Exit Sub
        ElseIf mesFinalTextBox.Text = "" Then
            MsgBox("Favor selecionar Mês Final!", MsgBoxStyle.Information)
            mesFinalTextBox.Focus()
            Exit Sub
        ElseIf anoFinalTextBox.Text = "" Then
            MsgBox("Favor selecionar Ano Final!", MsgBoxStyle.Information)
            anoFinalTextBox.Focus()
            Exit Sub
        ElseIf (From f As CheckBox In Me.GroupBox1.Controls.OfType(Of CheckBox) Where f.Checked).FirstOrDefault Is Nothing Then
            MsgBox("Favor selecionar um Leiaute para Gerar!", MsgBoxStyle.Information)
            Exit Sub
        ElseIf destinoTextBox.Text = "" Then
            MsgBox("Favor selecionar um Destino para o Arquivo!", MsgBoxStyle.Information)
            destinoTextBox.Focus()
            Exit Sub
        End If

        ' Prev now holds the values typed for this run plus the Id loaded at start-up, so the save
        ' below stores the current period and destination even if generation later fails.
        Prev = AlimentaObjeto()

        ' When VerificaCodigo returns 0 for the current Id, the parameters are inserted; otherwise
        ' the existing record is updated. Both Boolean results are discarded. The save happens
        ' before generation, so the typed folder is passed to Insert or Update even if it later
        ' turns out not to exist.
        If New Business.FourPrevBusiness().VerificaCodigo(Id) = 0 Then
            Dim ok As Boolean = New Business.FourPrevBusiness().Insert(Prev)
        Else
            Dim ok As Boolean = New Business.FourPrevBusiness().Update(Prev)
        End If

        ' Puts the form into its busy state: wait cursor, visible progress frame and a disabled
        ' Generate button. The disabled button keeps a second click from re-entering this handler
        ' while the Application.DoEvents calls below pump messages. The empty Catch swallows
        ' errors from these UI calls.
        Try
            Me.Cursor = Cursors.WaitCursor
            principalFrame.Visible = True
            gerarButton.Enabled = False
            Application.DoEvents()
        Catch : End Try

        ' GeraServidores sets this flag, and GeraContribuicoes overwrites it when both run, so the
        ' closing message reflects the last writer called. If neither writer runs, the flag stays
        ' False and the error message appears.
        Dim gerado As Boolean = False

        If pessoasCheckBox.Checked = True Then
            PessoasPrevList.Clear()
            Dim pessoas As New List(Of Business.PessoasPrev)
            'INÍCIO
            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            'FIM
            Dim mesFim As Integer = mesFinalTextBox.Text
            Dim anoFim As Integer = anoFinalTextBox.Text
            ' Builds year-month-day strings for the query. The start is always day 01 and the end
            ' always day 28, so months 3/2023 to 5/2023 give "2023-03-01" and "2023-05-28". Format
            ' with "00" pads single-digit months.
            Dim dtInicio As String = CStr(anoInicio) & "-" & Format(mesInicio, "00") & "-01"
            Dim dtFim As String = CStr(anoFim) & "-" & Format(mesFim, "00") & "-28"
            ' Pessoas receives the period both as the two date strings and as separate years and
            ' months. It returns the candidate people whose fields are copied below.
            pessoas = New Business.FourPrevBusiness().Pessoas(dtInicio, dtFim, anoInicio, anoFim, mesInicio, mesFim)
            ' The last Audesp record is read once per run and supplies TipoEntidade for each
            ' person copied in the loop.
            Dim audesp As Business.Audesp = New Business.AudespBusiness().GetLast()
            Dim invalido As Integer
            ' With no people, the loop, icon and validation steps are all skipped and control goes
            ' straight to GeraServidores, which then leaves an empty servidores.txt.
            If pessoas.Count > 0 Then
                TextoLabel.Text = "Pessoas"
                arquivoProgressBar.EditValue = 0
                ' The main progress bar counts people: its maximum is the list size, and each
                ' iteration advances it by one.
                arquivoProgressBar.Properties.Maximum = pessoas.Count
                For Each p As Business.PessoasPrev In pessoas
                    Dim xx As New Business.PessoasPrev
                    ' One lookup per person by Codigo. The result is late-bound Object, so its
                    ' NOME, Sexo, EstadoCivil, CPF and DataNascimento members are resolved at run
                    ' time in the validity test further down.
                    Dim dados As Object = New Business.FourPrevBusiness().VerificaPessoasPrev(p.Codigo)
                    ' Everyone gets their data copied here: the invalid people for the report of
                    ' invalid records, the valid ones for servidores.txt.
                    xx.Nome = p.Nome
                    xx.Endereco = p.Endereco
                    xx.Bairro = p.Bairro
                    xx.Cidade = p.Cidade
                    xx.UF = p.UF
                    xx.CEP = p.CEP
                    ' The phone number is stored as one string with the area code in parentheses.
                    ' For example, area code 11 and number 912345678 become "(11)912345678", and
                    ' ServidoresLinha writes this Telefone value as it is.
                    xx.Telefone = "(" & p.DDDTelefone & ")" & p.Telefone
                    xx.Sexo = p.Sexo
                    xx.NumeroRG = p.NumeroRG
                    xx.OrgaoExpRG = p.OrgaoExpRG
                    xx.DataExpedicaoRG = p.DataExpedicaoRG
                    ' CPFs shorter than 11 characters are left-padded with zeros, so "1234567890"
                    ' becomes "01234567890"; values of 11 characters or more are kept.
                    ' Utils.FormataCPF is then applied to the padded value, and servidores.txt
                    ' receives that result.
                    If p.CPF.Length < 11 Then
                        xx.CPF = p.CPF.PadLeft(11, "0")
                    Else
                        xx.CPF = p.CPF
                    End If
                    xx.CPF = Utils.FormataCPF(xx.CPF)
                    xx.DataNascimento = p.DataNascimento
                    xx.NumTituloEleitoral = p.NumTituloEleitoral
                    xx.ZonaEleitoral = p.ZonaEleitoral
                    xx.SecaoTituloEleitoral = p.SecaoTituloEleitoral
                    xx.NumeroCTPS = p.NumeroCTPS
                    xx.SerieCTPS = p.SerieCTPS
                    xx.DataEmissaoCTPS = p.DataEmissaoCTPS
                    ' DataAdmissao feeds several dates: the posse date, the concurso date, both
                    ' portaria dates, and the retirement and pension start dates set below.
                    xx.DataDeposseCargoEfetivo = p.DataAdmissao
                    ' The PIS/NIT number goes into PIS when TipoInscricao is "1" and into NIT when
                    ' it is "2" (further down). Any other value fills neither field.
                    ' ServidoresLinha writes only PIS.
                    If p.TipoInscricao = "1" Then
                        xx.PIS = p.PIS
                    End If
                    ' The section is looked up once per person, so each iteration makes one
                    ' SecaoBusiness call.
                    xx.SetorDepartamento = New Business.SecaoBusiness().GetSingle(p.Secao)
                    ' Reading .Value on the nullable DataAdmissao throws InvalidOperationException
                    ' when the person has no admission date, and this handler does not catch it.
                    xx.PortariaDePosseNoCargo = p.DataAdmissao.Value
                    xx.EstadoCivil = p.EstadoCivil
                    xx.TipoEntidade = audesp.TipoEntidade
                    xx.TipoMovimento = p.TipoMovimento
                    xx.Cargo = p.FUNCDESCR
                    xx.Codigo = p.Codigo
                    xx.NomePai = p.NomePai
                    xx.NomeMae = p.NomeMae
                    xx.Celular = "(" & p.DDDCelular & ")" & p.Celular
                    xx.DataConcursoPublico = p.DataAdmissao
                    xx.PortariaDataDePosseNoCargo = p.DataAdmissao
                    xx.NumeroRegNascimento = p.NumeroRegNascimento
                    xx.LivroRegNascimento = p.LivroRegNascimento
                    xx.FolhaRegNascimento = p.FolhaRegNascimento
                    xx.Naturalidade = p.Naturalidade
                    xx.Nacionalidade = p.Nacionalidade


                    ' Only TIPMOVTO values 7, 9, 17, 18, 19, 21, 23 and 24 fill the retirement
                    ' fields. Among these, 7 sets AposentadoriaRegra to 2 and each other listed
                    ' code sets 0. The portaria number starts at 0 and both benefit values start
                    ' empty.
                    If p.TIPMOVTO = 7 Or p.TIPMOVTO = 9 Or p.TIPMOVTO = 17 Or p.TIPMOVTO = 18 Or p.TIPMOVTO = 19 _
                    Or p.TIPMOVTO = 21 Or p.TIPMOVTO = 23 Or p.TIPMOVTO = 24 Then
                        xx.AposentadoriaData = p.DataAdmissao
                        xx.AposentadoriaPortaria = 0
                        xx.AposentadoriaValorBeneficioInicial = ""
                        xx.ApontadoriaValorBeneficioAtual = ""
                        If p.TIPMOVTO = 7 Then
                            xx.AposentadoriaRegra = 2
                        ElseIf p.TIPMOVTO = 9 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 17 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 18 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 19 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 21 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 23 Then
                            xx.AposentadoriaRegra = 0
                        ElseIf p.TIPMOVTO = 24 Then
                            xx.AposentadoriaRegra = 0
                        End If
                    End If
                    ' TIPMOVTO 6 fills the pension start date and leaves the portaria and both
                    ' benefit values empty. Code 6 is not in the retirement list above, so one
                    ' person never gets both groups of fields.
                    If p.TIPMOVTO = 6 Then
                        xx.PensaoDataInicio = p.DataAdmissao
                        xx.PensaoPortaria = ""
                        xx.PensaoValorBeneficioInicial = ""
                        xx.PensaoValorBeneficioAtual = ""
                    End If
                    xx.Numero = p.Numero
                    xx.Complemento = p.Complemento
                    xx.AposentadoriaPortariaData = p.DataAdmissao
                    If p.TipoInscricao = "2" Then
                        xx.NIT = p.PIS
                    End If
                    xx.Email = p.Email
                    xx.Escolaridade = p.Escolaridade
                    xx.PensaoPortariaData = p.DataAdmissao
                    xx.DataExoneracao = Nothing
                    xx.AbonoPermanenciaData = Nothing
                    xx.AposentadoriaNumeroProcesso = ""
                    xx.AposentadoriaNumeroArquivo = ""

                    ' A person is invalid (Status 0) when VerificaPessoasPrev returns nothing,
                    ' when the result lacks name, sex, marital status or CPF, or when it has no
                    ' birth date.
                    If Not (dados IsNot Nothing AndAlso dados.NOME <> "" AndAlso dados.Sexo IsNot Nothing AndAlso dados.EstadoCivil IsNot Nothing AndAlso dados.CPF <> "") OrElse dados.DataNascimento Is Nothing Then
                        xx.Status = EnumHelper.Status.Invalido
                        xx.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        PessoasPrevList.Add(xx)
                        xx = New Business.PessoasPrev
                    Else
                        xx.Status = EnumHelper.Status.Pendente
                        xx.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        PessoasPrevList.Add(xx)
                        xx = New Business.PessoasPrev
                    End If
                    ' Application.DoEvents lets the progress bar repaint and keeps the window
                    ' responsive during the loop. The Generate button is disabled, so its click
                    ' cannot start another run meanwhile.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                ' Counts the people marked Invalido. For example, 40 people of whom 3 lack a CPF
                ' give invalido = 3, which shows the cancel icon and the prompt below.
                invalido = (From i In PessoasPrevList
                              Where i.Status = EnumHelper.Status.Invalido Select i).Count

                If invalido = 0 Then
                    pessoasCheckBox.Image = My.Resources.ok
                ElseIf invalido > 0 Then
                    pessoasCheckBox.Image = My.Resources.cancelarButton
                End If

                ' The busy state is undone before the message box, so the user can read it and
                ' work with the report window if they ask for one.
                If invalido > 0 Then
                    Me.Cursor = Cursors.Arrow
                    principalFrame.Visible = False
                    gerarButton.Enabled = True
                    Application.DoEvents()

                    ' MsgBox returns a MsgBoxResult. It is held here as an Integer and compared
                    ' with MsgBoxResult.Yes, and any other answer skips the report.
                    Dim verInv As Integer = MsgBox("Foram encontrados " & invalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo)

                    If verInv = MsgBoxResult.Yes Then

                        ' Builds a Stimulsoft report from a layout file at a fixed path. Clearing
                        ' the dictionary's databases leaves the objects registered here as the
                        ' only data: usuario from the shared session, Firma from
                        ' FirmaBusiness.GetFirma, and Servidores with the invalid people only.
                        ' Compile and Show then display the report.
                        Dim report As New Stimulsoft.Report.StiReport
                        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()
                        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ServidoresRPPS.mrt")
                        report.Dictionary.Databases.Clear()
                        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
                        report.RegData("Firma", firma)

                        report.RegData("Servidores", PessoasPrevList.Where(Function(x) x.Status = EnumHelper.Status.Invalido).ToList)

                        report.Compile()
                        report.Show()

                    End If

                End If

                ' Any invalid person ends the whole run here. The list is emptied, and Limpar
                ' clears every check box icon, including the cancel icon just set. No file is
                ' created, because GeraServidores and GeraContribuicoes are both called later.
                If invalido > 0 Then
                    PessoasPrevList.Clear()
                    Limpar()
                    Exit Sub
                End If

            End If
            ' This call runs even when Pessoas returned no rows. At this point each entry in
            ' PessoasPrevList is Pendente, since an Invalido entry would have ended the handler
            ' above.
            gerado = GeraServidores()
        End If
        'FIM pessoas

        ContribuicoesPrevList.Clear()
        ' The list was just cleared regardless of this check box, so leaving contributions
        ' unchecked makes GeraContribuicoes write no contribution lines, even if an earlier click
        ' built some.
        If contribuicoesCheckBox.Checked = True Then
            Dim contribuicoes As New List(Of Business.ContribuicoesPrev)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFim As Integer = mesFinalTextBox.Text
            Dim anoFim As Integer = anoFinalTextBox.Text
            Dim dtInicio As String = CStr(anoInicio) & "-" & Format(mesInicio, "00") & "-01"
            Dim dtFim As String = CStr(anoFim) & "-" & Format(mesFim, "00") & "-28"

            ' Returns the payroll runs inside the period. Each carries TipoCalculo, Ano, Mes,
            ' Movimento and ID, which decide which queries run below and are copied into each
            ' record.
            Dim movimentos As List(Of Business.Movimento) = New Business.FourPrevBusiness().VerificaMovimento(dtInicio, dtFim)

            arquivoProgressBar.EditValue = 0
            ' There are two progress bars. arquivoProgressBar counts payroll runs and advances at
            ' the start of each one. ProgressBarControl1 is reset for each run and counts that
            ' run's rows.
            arquivoProgressBar.Properties.Maximum = movimentos.Count

            If movimentos.Count > 0 Then

                For Each movimento As Business.Movimento In movimentos

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1

                    ' TipoCalculo picks the query family: 10, 11, 12 and 40 use the monthly
                    ' queries, 20, 21 and 22 the thirteenth-salary queries, and 30 and 31 the
                    ' termination queries. A run of any other type advances the progress bar but
                    ' adds no records.
                    If movimento.TipoCalculo = 10 Or movimento.TipoCalculo = 11 Or movimento.TipoCalculo = 12 Or movimento.TipoCalculo = 40 Then
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Mensal  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        contribuicoes = New Business.FourPrevBusiness().ContribuicoesMensal(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = contribuicoes.Count

                        For Each t In contribuicoes
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ContribuicoesPrev
                            Dim dados As Object
                            ' The remuneration is fetched per person and run. Replace then turns
                            ' its decimal point into a comma before Utils.FormatDecimal receives
                            ' it, so "1234.56" becomes "1234,56".
                            dados = New Business.FourPrevBusiness().VerificaRemuneracaoMensal(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)
                            dados = Replace(dados, ".", ",")
                            ' A second late-bound lookup for the same person and run supplies the
                            ' values used in both branches below: the patronal and functional
                            ' bases and values, the administrative rate and the additional
                            ' contribution.
                            Dim outros As Object = New Business.FourPrevBusiness().VerificaValoresMensal(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)

                            ' A record is Invalido when the person's code, the exercise or the
                            ' month is 0, or when the run's TipoCalculo or ID is empty. Invalid
                            ' records copy Nome for the report but not CNPJEntidade. Valid records
                            ' copy CNPJEntidade, which ContribuicoesLinha writes, and no Nome.
                            If t.CodigoSegurado = 0 OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse movimento.TipoCalculo = "" OrElse movimento.ID = "" Then
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado
                                c.Nome = t.Nome

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                ' Origem is fixed at "1" for each contribution record. TipoCalculo
                                ' and the identifier come from the payroll run, not from the row.
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            Else
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            End If
                        Next
                    ElseIf movimento.TipoCalculo = 22 Or movimento.TipoCalculo = 21 Or movimento.TipoCalculo = 20 Then
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Décimo Terceiro  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        ' Thirteenth-salary runs use Contribuicoes13 together with
                        ' VerificaRemuneracao13 and VerificaValores13. Each record is then shaped
                        ' and validated exactly as in the monthly branch.
                        contribuicoes = New Business.FourPrevBusiness().Contribuicoes13(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = contribuicoes.Count

                        For Each t In contribuicoes
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ContribuicoesPrev
                            Dim dados As Object
                            dados = New Business.FourPrevBusiness().VerificaRemuneracao13(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)
                            dados = Replace(dados, ".", ",")
                            Dim outros As Object
                            outros = New Business.FourPrevBusiness().VerificaValores13(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)

                            If t.CodigoSegurado = 0 OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse movimento.TipoCalculo = "" OrElse movimento.ID = "" Then
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.Nome = t.Nome
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            Else
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            End If
                        Next
                    ElseIf movimento.TipoCalculo = 30 Or movimento.TipoCalculo = 31 Then
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Rescisão  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        ' Termination runs use the Rescisao queries. Besides the usual record,
                        ' each row may produce a second record for the thirteenth-salary share,
                        ' built further down.
                        contribuicoes = New Business.FourPrevBusiness().ContribuicoesRescisao(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = contribuicoes.Count

                        For Each t In contribuicoes
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ContribuicoesPrev
                            Dim dados As Object
                            dados = New Business.FourPrevBusiness().VerificaRemuneracaoRescisao(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)
                            dados = Replace(dados, ".", ",")
                            Dim outros As Object
                            outros = New Business.FourPrevBusiness().VerificaValoresRescisao(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoSegurado)

                            If t.CodigoSegurado = 0 OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse movimento.TipoCalculo = "" OrElse movimento.ID = "" Then
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.Nome = t.Nome
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            Else
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(dados, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            End If

                            ' When the termination values include a thirteenth-salary base, an
                            ' extra record with TipoCalculo 23 is added, marked Pendente without
                            ' the validity test above. Its Remuneracao and BasePatronal both come
                            ' from BasePatronal13. For example, BasePatronal13 = 500 gives two
                            ' lines for the same person: one with the run's type and one with type
                            ' 23. c was replaced by a fresh object after the first Add, so this
                            ' record does not overwrite the first.
                            If outros.BasePatronal13 > 0 Or outros.BaseFuncional13 > 0 Then
                                c.Contribuicao = "contribuicao"
                                c.CodigoSegurado = t.CodigoSegurado

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Mes = t.Mes
                                c.Origem = "1"
                                c.TipoCalculo = 23
                                c.CodigoIndentificador = movimento.ID
                                c.Remuneracao = Utils.FormatDecimal(outros.BasePatronal13, 2)
                                c.BasePatronal = Utils.FormatDecimal(outros.BasePatronal13, 2)
                                c.ValorPatronal = Utils.FormatDecimal(outros.ValorPatronal13, 2)
                                c.TaxaAdministrativa = Utils.FormatDecimal(outros.TaxaAdministrativa13, 2)
                                c.ContribuicaoAdicional = Utils.FormatDecimal(outros.ContribuicaoAdicional13, 2)
                                c.BaseFuncional = Utils.FormatDecimal(outros.BaseFuncional13, 2)
                                c.ValorFuncional = Utils.FormatDecimal(outros.ValorFuncional13, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ContribuicoesPrevList.Add(c)
                                c = New Business.ContribuicoesPrev
                            End If

                        Next
                    End If

                Next

                ' Counts invalid contributions across all runs; valInv starts at the Integer
                ' default 0. This count and the icons below sit inside the movimentos.Count > 0
                ' block, so a period without payroll runs sets no icon on the contributions box.
                Dim valInv As Integer
                For Each inv As Business.ContribuicoesPrev In ContribuicoesPrevList
                    If inv.Status = EnumHelper.Status.Invalido Then
                        valInv = valInv + 1
                    End If
                Next
                If valInv = 0 Then
                    contribuicoesCheckBox.Image = My.Resources.ok
                ElseIf valInv > 0 Then
                    contribuicoesCheckBox.Image = My.Resources.cancelarButton
                End If

                ' As for people, the busy state is undone before asking whether to print the
                ' invalid contributions.
                If valInv > 0 Then
                    Me.Cursor = Cursors.Arrow
                    principalFrame.Visible = False
                    gerarButton.Enabled = True
                    Application.DoEvents()

                    Dim verInv As Integer = MsgBox("Foram encontrados " & valInv & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo)

                    If verInv = MsgBoxResult.Yes Then

                        ' Same report steps as for people, but with a different layout file and
                        ' the invalid contributions registered as Contribuicoes.
                        Dim report As New Stimulsoft.Report.StiReport
                        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()
                        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ContribuicoesRPPS.mrt")
                        report.Dictionary.Databases.Clear()
                        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
                        report.RegData("Firma", firma)

                        report.RegData("Contribuicoes", ContribuicoesPrevList.Where(Function(x) x.Status = EnumHelper.Status.Invalido).ToList)

                        report.Compile()
                        report.Show()

                    End If

                End If

                ' Invalid contributions end the run before mmaaaa.txt is created or overwritten.
                ' If people were checked, servidores.txt has already been written in this run and
                ' stays in place.
                If valInv > 0 Then
                    ContribuicoesPrevList.Clear()
                    Limpar()
                    Exit Sub
                End If

            End If
        End If
        'FIM contribuições

        ComposicaoContribuicoesPrevList.Clear()
        ' The composition list starts empty on every click, so an unchecked box leaves
        ' GeraContribuicoes with no composition lines.
        If ComposicaoContribuicoesCheckBox.Checked = True Then
            Dim base As New List(Of Business.ComposicaoContribuicoesPrev)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text

            Dim mesFim As Integer = mesFinalTextBox.Text
            Dim anoFim As Integer = anoFinalTextBox.Text
            Dim dtInicio As String = CStr(anoInicio) & "-" & Format(mesInicio, "00") & "-01"
            Dim dtFim As String = CStr(anoFim) & "-" & Format(mesFim, "00") & "-28"

            ' The same VerificaMovimento query as for contributions runs again here, because each
            ' section keeps its own local list of payroll runs.
            Dim movimentos As List(Of Business.Movimento) = New Business.FourPrevBusiness().VerificaMovimento(dtInicio, dtFim)

            arquivoProgressBar.EditValue = 0
            arquivoProgressBar.Properties.Maximum = movimentos.Count

            If movimentos.Count > 0 Then

                For Each movimento As Business.Movimento In movimentos
                    If movimento.TipoCalculo = 10 Or movimento.TipoCalculo = 11 Or movimento.TipoCalculo = 12 Or movimento.TipoCalculo = 40 Then
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Mensal  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        base = New Business.FourPrevBusiness().ComposicaoContribuicaoMensal(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = base.Count

                        For Each t In base
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ComposicaoContribuicoesPrev
                            Dim dados As Object
                            dados = New Business.FourPrevBusiness().VerificaValoresMensal(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoVinculo)

                            ' A composition row is Invalido when CodigoVinculo, Exercicio, Mes or
                            ' Valor is 0, or when CNPJEntidade, Evento or DescricaoEvento is
                            ' empty. An event whose value is 0 is enough to fail the section.
                            ' Invalid rows keep Nome and the raw Referencia for the report; valid
                            ' rows keep the CNPJ and a normalized Referencia.
                            If t.CodigoVinculo = 0 OrElse t.CNPJEntidade = "" OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse t.Evento = "" OrElse t.DescricaoEvento = "" OrElse t.Valor = 0 Then
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.Nome = t.Nome
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                ' TipoRubrica splits events at code 500. Evento is compared as a
                                ' number here, so "120" gives 1, while "500" and "731" give 2.
                                If c.Evento < 500 Then
                                    c.TipoRubrica = 1
                                ElseIf c.Evento >= 500 Then
                                    c.TipoRubrica = 2
                                End If
                                c.RPPS = t.RPPS
                                c.Referencia = t.Referencia
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            Else
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                If c.Evento < 500 Then
                                    c.TipoRubrica = 1
                                ElseIf c.Evento >= 500 Then
                                    c.TipoRubrica = 2
                                End If
                                c.RPPS = t.RPPS
                                ' Normalizes Referencia. "0,0000", "0" and Nothing become Nothing,
                                ' which ComposicaoContribuicoesLinha writes as an empty column.
                                ' Otherwise the text is split at the comma and the part after it
                                ' is converted with CInt: "30,0000" becomes "30", while "7,5000"
                                ' gives 5000 and is kept whole. A value without a comma has no
                                ' second element, so reading splitReferencia(1) throws.
                                If t.Referencia = "0,0000" Or t.Referencia = "0" Or t.Referencia Is Nothing Then
                                    c.Referencia = Nothing
                                Else
                                    Dim splitReferencia() As String
                                    splitReferencia = Split(t.Referencia, ",")
                                    Dim verSplit As String
                                    verSplit = CInt(splitReferencia(1))
                                    If verSplit = "0" Then
                                        c.Referencia = splitReferencia(0)
                                    Else
                                        c.Referencia = t.Referencia
                                    End If
                                End If
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            End If
                        Next
                    ElseIf movimento.TipoCalculo = 22 Or movimento.TipoCalculo = 21 Or movimento.TipoCalculo = 20 Then
                        ' Thirteenth-salary composition uses ComposicaoContribuicao13. It applies
                        ' the same validity rule, TipoRubrica split and Referencia normalization
                        ' as the monthly branch.
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Décimo Terceiro  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        base = New Business.FourPrevBusiness().ComposicaoContribuicao13(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = base.Count

                        For Each t In base
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ComposicaoContribuicoesPrev
                            Dim dados As Object
                            dados = New Business.FourPrevBusiness().VerificaValores13(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoVinculo)

                            If t.CodigoVinculo = 0 OrElse t.CNPJEntidade = "" OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse t.Evento = "" OrElse t.DescricaoEvento = "" OrElse t.Valor = 0 Then
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.Nome = t.Nome
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                If c.Evento < 500 Then
                                    c.TipoRubrica = 1
                                ElseIf c.Evento >= 500 Then
                                    c.TipoRubrica = 2
                                End If
                                c.RPPS = t.RPPS
                                c.Referencia = t.Referencia
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            Else
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                If c.Evento < 500 Then
                                    c.TipoRubrica = 1
                                ElseIf c.Evento >= 500 Then
                                    c.TipoRubrica = 2
                                End If
                                c.RPPS = t.RPPS
                                If t.Referencia = "0,0000" Or t.Referencia = "0" Or t.Referencia Is Nothing Then
                                    c.Referencia = Nothing
                                Else
                                    Dim splitReferencia() As String
                                    splitReferencia = Split(t.Referencia, ",")
                                    Dim verSplit As String
                                    verSplit = CInt(splitReferencia(1))
                                    If verSplit = "0" Then
                                        c.Referencia = splitReferencia(0)
                                    Else
                                        c.Referencia = t.Referencia
                                    End If
                                End If
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            End If
                        Next
                    ElseIf movimento.TipoCalculo = 30 Or movimento.TipoCalculo = 31 Then
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & movimento.TipoCalculo & " Rescisão  Ano = " & movimento.Ano & "  Mês = " & movimento.Mes & "  Movimento = " & movimento.Movimento & "" & ""
                        ' Termination composition uses ComposicaoContribuicaoRescisao. Its invalid
                        ' branch, built for the report, sets neither TipoRubrica nor RPPS; the
                        ' valid branch matches the monthly one.
                        base = New Business.FourPrevBusiness().ComposicaoContribuicaoRescisao(movimento.Ano, movimento.Mes, movimento.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = base.Count

                        For Each t In base
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1
                            Dim c As New Business.ComposicaoContribuicoesPrev
                            Dim dados As Object
                            dados = New Business.FourPrevBusiness().VerificaValoresRescisao(movimento.Ano, movimento.Mes, movimento.Movimento, t.CodigoVinculo)

                            If t.CodigoVinculo = 0 OrElse t.CNPJEntidade = "" OrElse t.Exercicio = 0 OrElse t.Mes = 0 OrElse t.Evento = "" OrElse t.DescricaoEvento = "" OrElse t.Valor = 0 Then
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.Nome = t.Nome
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                c.Referencia = t.Referencia
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Invalido
                                c.StatusDescricao = EnumHelper.Status.Invalido.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            Else
                                c.ComposicaoContribuicoes = "composicaocontribuicao"
                                c.CodigoVinculo = t.CodigoVinculo

                                If t.CPF.Length < 11 Then
                                    c.CPF = t.CPF.PadLeft(11, "0")
                                Else
                                    c.CPF = t.CPF
                                End If
                                c.DataNascimento = t.DataNascimento
                                c.CNPJEntidade = t.CNPJEntidade
                                c.CodigoCargo = t.CodigoCargo
                                c.DataPosseCargo = t.DataPosseCargo
                                c.Exercicio = t.Exercicio
                                c.Origem = "1"
                                c.TipoCalculo = movimento.TipoCalculo
                                c.CodigoIndentificador = movimento.ID
                                c.Mes = t.Mes
                                c.Evento = t.Evento
                                c.DescricaoEvento = t.DescricaoEvento
                                If c.Evento < 500 Then
                                    c.TipoRubrica = 1
                                ElseIf c.Evento >= 500 Then
                                    c.TipoRubrica = 2
                                End If
                                c.RPPS = t.RPPS
                                If t.Referencia = "0,0000" Or t.Referencia = "0" Or t.Referencia Is Nothing Then
                                    c.Referencia = Nothing
                                Else
                                    Dim splitReferencia() As String
                                    splitReferencia = Split(t.Referencia, ",")
                                    Dim verSplit As String
                                    verSplit = CInt(splitReferencia(1))
                                    If verSplit = "0" Then
                                        c.Referencia = splitReferencia(0)
                                    Else
                                        c.Referencia = t.Referencia
                                    End If
                                End If
                                c.Valor = Utils.FormatDecimal(t.Valor, 2)
                                c.Status = EnumHelper.Status.Pendente
                                c.StatusDescricao = EnumHelper.Status.Pendente.ToString
                                ComposicaoContribuicoesPrevList.Add(c)
                                c = New Business.ComposicaoContribuicoesPrev
                            End If
                        Next
                    End If

                    ' Unlike in the contribution loop, the main progress bar advances here after
                    ' each payroll run has been processed.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

            End If

            ' When the list is empty, pen stays 0: the box shows the pendencia icon instead of ok,
            ' and the run continues to the writer. This check sits outside the movimentos.Count
            ' test, so it runs for a period without payroll runs too.
            Dim pen As Integer
            If ComposicaoContribuicoesPrevList.Count = 0 Then
                ComposicaoContribuicoesCheckBox.Image = My.Resources.pendencia
            Else
                For Each pendente As Business.ComposicaoContribuicoesPrev In ComposicaoContribuicoesPrevList
                    If pendente.Status = EnumHelper.Status.Invalido Then
                        pen = pen + 1
                    End If
                Next
                If pen = 0 Then
                    ComposicaoContribuicoesCheckBox.Image = My.Resources.ok
                ElseIf pen > 0 Then
                    ComposicaoContribuicoesCheckBox.Image = My.Resources.cancelarButton
                End If
            End If

            If pen > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                Dim verInv As Integer = MsgBox("Foram encontrados " & pen & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo)

                If verInv = MsgBoxResult.Yes Then

                    ' Third report variant, with its own layout file and the invalid composition
                    ' rows registered as Remuneracao.
                    Dim report As New Stimulsoft.Report.StiReport
                    Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RemuneracaoRPPS.mrt")
                    report.Dictionary.Databases.Clear()
                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
                    report.RegData("Firma", firma)

                    report.RegData("Remuneracao", ComposicaoContribuicoesPrevList.Where(Function(x) x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()

                End If

            End If

            ' Invalid composition rows end the run before mmaaaa.txt is written, so the valid
            ' contributions built earlier in this run are dropped as well.
            If pen > 0 Then
                ComposicaoContribuicoesPrevList.Clear()
                Limpar()
                Exit Sub
            End If
        End If
        'FIM composição contribuições
        ' Both lists of this run are built by now, and mmaaaa.txt holds them both. It is written
        ' even when they are empty.
        If contribuicoesCheckBox.Checked = True Or ComposicaoContribuicoesCheckBox.Checked = True Then
            ' Overwrites the gerado value set by GeraServidores, so when both writers run, the
            ' closing message depends on this call alone.
            gerado = GeraContribuicoes()
        End If

        ' Only the inner progress bar is reset. arquivoProgressBar keeps its last value until the
        ' next Limpar call or check box change.
        ProgressBarControl1.EditValue = 0

        ' The folder is checked after any writer has run. With a missing folder, File.Create
        ' inside the writers throws and they return False. This branch then shows its own message,
        ' clears the path and moves focus to the folder button instead of reporting a generation
        ' error.
        If IO.Directory.Exists(destinoTextBox.Text) = False Then
            MsgBox("Destino invalido. Favor selecionar um Destino para o Arquivo e Gerar Novamente!", MsgBoxStyle.Critical)
            destinoTextBox.Clear()
            Me.Cursor = Cursors.Arrow
            principalFrame.Visible = False
            gerarButton.Enabled = True
            Application.DoEvents()
            caminhoEnvioButton.Select()
            Exit Sub
        End If

        ' Both outcomes restore the idle UI the same way; only the message, its icon and the label
        ' text differ.
        If gerado = True Then
            MsgBox("Arquivos Gerados com Sucesso!", MsgBoxStyle.Information)
            TextoLabel.Text = "Arquivos Gerados com Sucesso!"
            Me.Cursor = Cursors.Arrow
            principalFrame.Visible = False
            gerarButton.Enabled = True
            Application.DoEvents()
        Else
            MsgBox("Erro na Geração dos Arquivos!", MsgBoxStyle.Critical)
            TextoLabel.Text = "Erro na Geração dos Arquivos!"
            Me.Cursor = Cursors.Arrow
            principalFrame.Visible = False
            gerarButton.Enabled = True
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Resets the main progress bar and removes the status icon from all three check boxes. It is
    ''' called at the start of each run and when a section stops on invalid records.
    ''' </summary>
    Public Sub Limpar()
        arquivoProgressBar.EditValue = 0
        pessoasCheckBox.Image = Nothing
        contribuicoesCheckBox.Image = Nothing
        ComposicaoContribuicoesCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Builds a fresh parameter object from the stored Id, the text of the four period boxes and
    ''' the destination. The texts are assigned through implicit conversion to whatever types those
    ''' properties declare.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.FourPrev
        Dim n As New Business.FourPrev
        n.ID = Id
        n.MesInicial = mesInicioTextBox.Text
        n.AnoInicial = anoInicioTextBox.Text
        n.MesFinal = mesFinalTextBox.Text
        n.AnoFinal = anoFinalTextBox.Text
        n.Destino = destinoTextBox.Text
        Return n
    End Function

    ''' <summary>
    ''' Writes destination\servidores.txt. File.Create makes or truncates the file, so each run
    ''' starts from an empty one, and the stream is closed at once so the StreamWriter below can
    ''' reopen it in append mode. All PessoasPrevList entries are written, since an Invalido entry
    ''' would have stopped the run earlier.
    ''' </summary>
    Public Function GeraServidores() As Boolean
        Try

            Dim destino As String = destinoTextBox.Text

            Dim caminho As String = "servidores.txt"

            Dim nome As String = destino & "\" & caminho

            ' Create or overwrite the file. 
            Dim fs As FileStream = File.Create(nome)

            ' Close the stream.
            fs.Close()

            Dim dt As List(Of Business.PessoasPrev)
            ' ToList copies the list, so the lines are built from the entries present at this
            ' moment.
            dt = PessoasPrevList.ToList

            If dt.Count > 0 Then
                ' ServidoresLinha returns an ArrayList of lines, or Nothing when building a line
                ' threw. A Nothing result writes no lines, but this function still returns True.
                Dim linhaServidores As Object = ServidoresLinha(dt)

                ' The inner Catch swallows errors while appending. So True from this function
                ' means the file was created, not that each line was written; False comes only
                ' from failures outside this block, such as File.Create on a missing folder.
                Try
                    If IO.File.Exists(nome) = True Then
                        Using outputfile As New StreamWriter(nome, True)
                            If linhaServidores IsNot Nothing Then
                                For Each rs As Object In linhaServidores
                                    If rs <> Nothing Then
                                        outputfile.WriteLine(rs)
                                    End If
                                Next

                            End If
                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes destination\mmaaaa.txt: first the Pendente contribution lines, then the Pendente
    ''' composition lines, each group appended through its own StreamWriter. The file is created or
    ''' truncated first, so a run with neither group leaves an empty file.
    ''' </summary>
    Public Function GeraContribuicoes() As Boolean
        Try

            Dim destino As String = destinoTextBox.Text

            Dim caminho As String = "mmaaaa.txt"

            Dim nome As String = destino & "\" & caminho

            ' Create or overwrite the file. 
            Dim fs As FileStream = File.Create(nome)

            ' Close the stream.
            fs.Close()

            Dim dtContribuicao As List(Of Business.ContribuicoesPrev)
            Dim dtComposicao As List(Of Business.ComposicaoContribuicoesPrev)
            ' Keeps only Pendente records. Because the click handler stops on any Invalido record,
            ' each remaining contribution already has that status in the normal flow.
            dtContribuicao = ContribuicoesPrevList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList

            If dtContribuicao.Count > 0 Then
                Dim linhaContribuicao As Object = ContribuicoesLinha(dtContribuicao)

                Try
                    If IO.File.Exists(nome) = True Then
                        Using outputfile As New StreamWriter(nome, True)
                            If linhaContribuicao IsNot Nothing Then
                                For Each rc As Object In linhaContribuicao
                                    If rc <> Nothing Then
                                        outputfile.WriteLine(rc)
                                    End If
                                Next

                            End If
                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            ' Composition lines are filtered the same way and appended after the contribution
            ' lines, so all contributions come before all compositions in the file.
            dtComposicao = ComposicaoContribuicoesPrevList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList

            If dtComposicao.Count > 0 Then
                Dim linhaComposicao As Object = ComposicaoContribuicoesLinha(dtComposicao)

                Try
                    If IO.File.Exists(nome) = True Then
                        Using outputfile As New StreamWriter(nome, True)
                            If linhaComposicao IsNot Nothing Then
                                For Each rv As Object In linhaComposicao
                                    If rv <> Nothing Then
                                        outputfile.WriteLine(rv)
                                    End If
                                Next

                            End If

                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            ' As in GeraServidores, errors during appending stay inside the inner Catch blocks and
            ' do not change this True.
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Turns each person into one semicolon-separated line. The line starts with ";", so its first
    ''' column is empty. Four columns hold a fixed 1, dates use dd/MM/yyyy, and the line ends with
    ''' an empty column and a trailing ";". For example, Nome "ANA" and Sexo "F" start the line as
    ''' ";ANA;F;". If any step throws, the partial list is discarded and Nothing is returned.
    ''' </summary>
    Public Function ServidoresLinha(ByVal dt As List(Of Business.PessoasPrev))
        Try
            Dim list As New ArrayList
            Dim registro As String
            If dt.Count > 0 Then
                For Each x As Business.PessoasPrev In dt
                    registro = ";"
                    ' Like the other unguarded reads such as CPF, calling ToString on Nome throws
                    ' when the value is Nothing, which sends control to the Catch.
                    registro += x.Nome.ToString
                    registro += ";"
                    registro += x.Sexo.ToString
                    registro += ";"
                    ' In VB, a String that is Nothing compares equal to "", so this guard sends
                    ' both Nothing and empty values to an empty column and keeps ToString from
                    ' being called on Nothing. The other guarded text fields below follow the same
                    ' pattern.
                    If x.EstadoCivil = "" Then
                        registro += "".ToString
                    Else
                        registro += x.EstadoCivil.ToString
                    End If
                    registro += ";"

                    If x.Escolaridade = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Escolaridade.ToString
                    End If
                    registro += ";"

                    ' Appending the number 1 converts it to the text "1", the first of the fixed
                    ' columns.
                    registro &= 1
                    registro += ";"
                    registro += x.CPF.ToString
                    registro += ";"
                    If x.NumeroRG = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NumeroRG.ToString
                    End If
                    registro += ";"
                    registro += "1".ToString
                    registro += ";"
                    ' A nullable date without a value gives an empty column; otherwise the date is
                    ' written as day/month/year, so 5 March 2010 becomes 05/03/2010.
                    If Not x.DataExpedicaoRG.HasValue Then
                        registro += "".ToString
                    Else
                        registro += x.DataExpedicaoRG.Value.ToString("dd/MM/yyyy")
                    End If
                    registro += ";"
                    If x.PIS = "" Then
                        registro += "".ToString
                    Else
                        registro += x.PIS.ToString
                    End If

                    registro += ";"
                    ' Electoral fields that are "0" or empty are written as empty columns rather
                    ' than as 0.
                    If x.NumTituloEleitoral = "0" Or x.NumTituloEleitoral = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NumTituloEleitoral.ToString
                    End If
                    registro += ";"
                    If x.ZonaEleitoral = "0" Or x.ZonaEleitoral = "" Then
                        registro += "".ToString
                    Else
                        registro += x.ZonaEleitoral.ToString
                    End If
                    registro += ";"
                    If x.SecaoTituloEleitoral = "0" Or x.SecaoTituloEleitoral = "" Then
                        registro += "".ToString
                    Else
                        registro += x.SecaoTituloEleitoral.ToString
                    End If
                    registro += ";"
                    registro += "1".ToString
                    registro += ";"
                    If x.NumeroCTPS = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NumeroCTPS.ToString
                    End If
                    registro += ";"
                    If x.SerieCTPS = "" Then
                        registro += "".ToString
                    Else
                        registro += x.SerieCTPS.ToString
                    End If
                    registro += ";"
                    If Not x.DataEmissaoCTPS.HasValue Then
                        registro += "".ToString
                    Else
                        registro += x.DataEmissaoCTPS.Value.ToString("dd/MM/yyyy")
                    End If
                    registro += ";"
                    registro += "1".ToString
                    registro += ";"

                    If x.NumeroRegNascimento = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NumeroRegNascimento.ToString
                    End If
                    registro += ";"
                    If x.LivroRegNascimento = "" Then
                        registro += "".ToString
                    Else
                        registro += x.LivroRegNascimento.ToString
                    End If
                    registro += ";"
                    If x.FolhaRegNascimento = "" Then
                        registro += "".ToString
                    Else
                        registro += x.FolhaRegNascimento.ToString
                    End If
                    registro += ";"
                    ' The birth date has no HasValue guard. A missing date throws here, the whole
                    ' batch becomes Nothing, and servidores.txt stays empty.
                    registro += x.DataNascimento.Value.ToString("dd/MM/yyyy")
                    registro += ";"
                    If x.PaisNacionalidade = "" Then
                        registro += "".ToString
                    Else
                        registro += x.PaisNacionalidade.ToString
                    End If
                    registro += ";"
                    If x.NomePai = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NomePai.ToString
                    End If
                    registro += ";"
                    If x.NomeMae = "" Then
                        registro += "".ToString
                    Else
                        registro += x.NomeMae.ToString
                    End If
                    registro += ";"
                    If x.CEP = "" Then
                        registro += "".ToString
                    Else
                        registro += x.CEP.ToString
                    End If
                    registro += ";"
                    If x.TipoLogradouro = "" Then
                        registro += "".ToString
                    Else
                        registro += x.TipoLogradouro.ToString
                    End If
                    registro += ";"
                    If x.Endereco = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Endereco.ToString
                    End If
                    registro += ";"
                    If x.Numero = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Numero.ToString
                    End If
                    registro += ";"
                    If x.Bairro = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Bairro.ToString
                    End If
                    registro += ";"
                    If x.Complemento = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Complemento.ToString
                    End If
                    registro += ";"
                    If x.Cidade = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Cidade.ToString
                    End If
                    registro += ";"
                    If x.DDDTelefone = "" Then
                        registro += "".ToString
                    Else
                        registro += x.DDDTelefone.ToString
                    End If
                    registro += ";"
                    If x.Telefone = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Telefone.ToString
                    End If
                    registro += ";"

                    If x.DDDCelular = "" Then
                        registro += "".ToString
                    Else
                        registro += x.DDDCelular.ToString
                    End If
                    registro += ";"
                    If x.Celular = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Celular.ToString
                    End If
                    registro += ";"
                    If x.Email = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Email.ToString
                    End If
                    registro += ";"
                    ' Appending "" leaves the last column empty, so the line ends with ";;" after
                    ' Email.
                    registro = registro & ""
                    registro += ";"

                    list.Add(registro)

                Next
            End If
            Return list

        Catch ex As Exception
            ' On failure, the exception message is passed to the DevExpress default
            ' SplashScreenManager as the wait form description. Nothing is returned, and the
            ' writer then writes no lines.
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds one line per contribution in this order: the Contribuicao literal, CNPJ, CPF, birth
    ''' date, CodigoSegurado, a fixed 1, exercise, month, origin, calculation type and run
    ''' identifier. Then come remuneration, patronal base and value, administrative rate, additional
    ''' contribution, and functional base and value, each followed by ";". For example, Exercicio
    ''' 2023, Mes 3, Origem "1" and TipoCalculo 10 put "2023;3;1;10" in the middle of the line.
    ''' </summary>
    Public Function ContribuicoesLinha(ByVal dt As List(Of Business.ContribuicoesPrev))
        Try
            Dim list As New ArrayList
            Dim registro As String
            If dt.Count > 0 Then
                For Each x As Business.ContribuicoesPrev In dt
                    registro = x.Contribuicao.ToString
                    registro += ";"
                    registro += x.CNPJEntidade.ToString
                    registro += ";"
                    registro += x.CPF.ToString
                    registro += ";"
                    ' DataNascimento has no HasValue guard here either. A contribution without a
                    ' birth date makes the whole batch Nothing, and no contribution lines are
                    ' written.
                    registro += x.DataNascimento.Value.ToString("dd/MM/yyyy")
                    registro += ";"
                    registro += x.CodigoSegurado.ToString
                    registro += ";"
                    registro += "1".ToString
                    registro += ";"
                    registro += x.Exercicio.ToString
                    registro += ";"
                    registro += x.Mes.ToString
                    registro += ";"
                    registro += x.Origem.ToString
                    registro += ";"
                    registro += x.TipoCalculo.ToString
                    registro += ";"
                    registro += x.CodigoIndentificador.ToString
                    registro += ";"
                    registro += x.Remuneracao.ToString
                    registro += ";"
                    registro += x.BasePatronal.ToString
                    registro += ";"
                    registro += x.ValorPatronal.ToString
                    registro += ";"
                    ' Only the administrative rate and the additional contribution are guarded
                    ' against Nothing or empty; the other amounts are written with ToString
                    ' directly.
                    If x.TaxaAdministrativa = "" Then
                        registro += "".ToString
                    Else
                        registro += x.TaxaAdministrativa.ToString
                    End If
                    registro += ";"
                    If x.ContribuicaoAdicional = "" Then
                        registro += "".ToString
                    Else
                        registro += x.ContribuicaoAdicional.ToString
                    End If
                    registro += ";"
                    registro += x.BaseFuncional.ToString
                    registro += ";"
                    registro += x.ValorFuncional.ToString
                    registro += ";"

                    list.Add(registro)

                Next
            End If
            Return list

        Catch ex As Exception
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds one line per composition row in this order: literal, CNPJ, CPF, birth date,
    ''' CodigoVinculo, a fixed 1, exercise, month, origin, calculation type and run identifier. Then
    ''' come event code and description, Referencia, value, TipoRubrica and RPPS, with a trailing
    ''' ";". A Referencia normalized to Nothing, for example from "0,0000", gives an empty column.
    ''' </summary>
    Public Function ComposicaoContribuicoesLinha(ByVal dt As List(Of Business.ComposicaoContribuicoesPrev))
        Try
            Dim list As New ArrayList
            Dim registro As String
            If dt.Count > 0 Then
                For Each x As Business.ComposicaoContribuicoesPrev In dt
                    registro = x.ComposicaoContribuicoes.ToString
                    registro += ";"
                    registro += x.CNPJEntidade.ToString
                    registro += ";"
                    registro += x.CPF.ToString
                    registro += ";"
                    registro += x.DataNascimento.Value.ToString("dd/MM/yyyy")
                    registro += ";"
                    registro += x.CodigoVinculo.ToString
                    registro += ";"
                    registro += "1".ToString
                    registro += ";"
                    registro += x.Exercicio.ToString
                    registro += ";"
                    registro += x.Mes.ToString
                    registro += ";"
                    registro += x.Origem.ToString
                    registro += ";"
                    registro += x.TipoCalculo.ToString
                    registro += ";"
                    registro += x.CodigoIndentificador.ToString
                    registro += ";"
                    registro += x.Evento.ToString
                    registro += ";"
                    registro += x.DescricaoEvento.ToString
                    registro += ";"
                    If x.Referencia = "" Then
                        registro += "".ToString
                    Else
                        registro += x.Referencia.ToString
                    End If
                    registro += ";"
                    registro += x.Valor.ToString
                    registro += ";"
                    registro += x.TipoRubrica.ToString
                    registro += ";"
                    registro += x.RPPS.ToString
                    registro += ";"

                    list.Add(registro)

                Next
            End If
            Return list

        Catch ex As Exception
            ' Same failure handling as ServidoresLinha: an error drops every composition line of
            ' this run from the file.
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    Private Sub caminhoEnvioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caminhoEnvioButton.Click

        ' Only an OK result updates the path. Focus then moves to the toolbar and its Generate
        ' button, ready for the next step.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            destinoTextBox.Text = FolderBrowserDialog1.SelectedPath
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If

    End Sub

    ''' <summary>
    ''' Changing the person layout choice clears that box's status icon and resets the main progress
    ''' bar, so an icon from a past run does not remain on a box whose choice changed.
    ''' </summary>
    Private Sub servidoresCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pessoasCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        pessoasCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for the contributions box when its choice changes.
    ''' </summary>
    Private Sub contribuicoesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contribuicoesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        contribuicoesCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for the composition box when its choice changes.
    ''' </summary>
    Private Sub baseContribuicaoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComposicaoContribuicoesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        ComposicaoContribuicoesCheckBox.Image = Nothing
    End Sub

    Private Sub mesInicioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mesInicioTextBox.KeyDown
        ' Enter moves through the period fields in order: start month, start year, end month, end
        ' year, and then the folder button.
        If e.KeyCode = Keys.Enter Then
            anoInicioTextBox.Focus()
        End If
    End Sub

    Private Sub anoInicioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles anoInicioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            mesFinalTextBox.Focus()
        End If
    End Sub

    Private Sub mesFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mesFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            anoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub anoFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles anoFinalTextBox.KeyDown
        ' From the last period field, Enter selects the folder button instead of moving to another
        ' text box.
        If e.KeyCode = Keys.Enter Then
            caminhoEnvioButton.Select()
        End If
    End Sub

End Class
