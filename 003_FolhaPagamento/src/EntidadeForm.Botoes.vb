' Handles the buttons, the managers grid and the keystroke filters of the entity settings form. It
' shows an entity's payroll parameters, reads the health plan fields into an object, edits the
' in-memory list of managers bound to the grid, prints the entity report, and stores or removes
' the crest image. Manager editing runs through shared fields: a grid click sets codigoGestor,
' CargoAnterior and the AlterarGestores and IncluirNaAlteracaoGestores flags and fills the inputs
' through CarregarGestores. The include button then puts the entry built by AlimentaGestores into
' the list, and AlimentaGestores clears codigoGestor when it is done. The grid's DataSource is the
' working list: handlers read it back into gestoresList before changing it and rebind a copy
' sorted by code afterwards. During an alteration, edits to managers already stored are queued in
' gestoresUpDateList, while deleting from the grid goes to the business layer at once.
Imports Business
Imports Stimulsoft.Report
Imports System.IO


Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

#Region "Metodos"

    ''' <summary>
    ''' Builds a PlanoSaude from the health plan tab: income bands, band percentages, individual and
    ''' family deductions per band, the two base plan values, and ages with their deductions. Every
    ''' field follows one rule: an empty box becomes 0, and any other text is assigned as typed,
    ''' which leaves the conversion to the property's type. Text made only of spaces is not treated
    ''' as empty. Nothing is saved here; the caller gets the filled object.
    ''' </summary>
    Public Function AlimentaPlano()
        Dim plano As New Business.PlanoSaude

        If Me.plaIndRenda1TextBox.Text = "" Then
            plano.FXP1 = 0
        Else
            plano.FXP1 = Me.plaIndRenda1TextBox.Text
        End If

        If Me.plaIndRenda2TextBox.Text = "" Then
            plano.FXP2 = 0
        Else
            plano.FXP2 = Me.plaIndRenda2TextBox.Text
        End If

        If Me.plaIndRenda3TextBox.Text = "" Then
            plano.FXP3 = 0
        Else
            plano.FXP3 = Me.plaIndRenda3TextBox.Text
        End If

        If Me.plaIndRenda4TextBox.Text = "" Then
            plano.FXP4 = 0
        Else
            plano.FXP4 = Me.plaIndRenda4TextBox.Text
        End If

        If Me.plaIndPorc1TextBox.Text = "" Then
            plano.Aliq1 = 0
        Else
            plano.Aliq1 = Me.plaIndPorc1TextBox.Text
        End If

        If Me.plaIndPorc2TextBox.Text = "" Then
            plano.Aliq2 = 0
        Else
            plano.Aliq2 = Me.plaIndPorc2TextBox.Text
        End If

        If Me.plaIndPorc3TextBox.Text = "" Then
            plano.Aliq3 = 0
        Else
            plano.Aliq3 = Me.plaIndPorc3TextBox.Text
        End If

        If Me.plaIndPorc4TextBox.Text = "" Then
            plano.Aliq4 = 0
        Else
            plano.Aliq4 = Me.plaIndPorc4TextBox.Text
        End If

        If Me.plaIndividual1TextBox.Text = "" Then
            plano.DeduInd1 = 0
        Else
            plano.DeduInd1 = Me.plaIndividual1TextBox.Text
        End If

        If Me.plaIndividual2TextBox.Text = "" Then
            plano.DeduInd2 = 0
        Else
            plano.DeduInd2 = Me.plaIndividual2TextBox.Text
        End If

        If Me.plaIndividual3TextBox.Text = "" Then
            plano.DeduInd3 = 0
        Else
            plano.DeduInd3 = Me.plaIndividual3TextBox.Text
        End If

        If Me.plaIndividual4TextBox.Text = "" Then
            plano.DeduInd4 = 0
        Else
            plano.DeduInd4 = Me.plaIndividual4TextBox.Text
        End If


        If Me.plaFamiliar1TextBox.Text = "" Then
            plano.DeduFami1 = 0
        Else
            plano.DeduFami1 = Me.plaFamiliar1TextBox.Text
        End If

        If Me.plaFamiliar2TextBox.Text = "" Then
            plano.DeduFami2 = 0
        Else
            plano.DeduFami2 = Me.plaFamiliar2TextBox.Text
        End If

        If Me.plaFamiliar3TextBox.Text = "" Then
            plano.DeduFami3 = 0
        Else
            plano.DeduFami3 = Me.plaFamiliar3TextBox.Text
        End If

        If Me.plaFamiliar4TextBox.Text = "" Then
            plano.DeduFami4 = 0
        Else
            plano.DeduFami4 = Me.plaFamiliar4TextBox.Text
        End If

        If Me.planoIndividualTextBox.Text = "" Then
            plano.PlanoIndividual = 0
        Else
            plano.PlanoIndividual = Me.planoIndividualTextBox.Text
        End If
        If Me.planoFamiliarTextBox.Text = "" Then
            plano.PlanoFamiliar = 0
        Else
            plano.PlanoFamiliar = Me.planoFamiliarTextBox.Text
        End If

#Region "idade salario familia"
        ' The age and age-deduction pairs follow the same empty-to-zero rule and are stored on the
        ' same PlanoSaude object as the plan bands.
        If Me.idade1TextBox.Text = "" Then
            plano.Idade1 = 0
        Else
            plano.Idade1 = Me.idade1TextBox.Text
        End If
        If Me.idade2TextBox.Text = "" Then
            plano.Idade2 = 0
        Else
            plano.Idade2 = Me.idade2TextBox.Text
        End If
        If Me.idade3TextBox.Text = "" Then
            plano.Idade3 = 0
        Else
            plano.Idade3 = Me.idade3TextBox.Text
        End If

        If Me.idade4TextBox.Text = "" Then
            plano.Idade4 = 0
        Else
            plano.Idade4 = Me.idade4TextBox.Text
        End If


        If Me.deducaoIdade1TextBox.Text = "" Then
            plano.Deduidade1 = 0
        Else
            plano.Deduidade1 = Me.deducaoIdade1TextBox.Text
        End If

        If Me.deducaoIdade2TextBox.Text = "" Then
            plano.Deduidade2 = 0
        Else
            plano.deduidade2 = Me.deducaoIdade2TextBox.Text
        End If

        If Me.deducaoIdade3TextBox.Text = "" Then
            plano.Deduidade3 = 0
        Else
            plano.Deduidade3 = Me.deducaoIdade3TextBox.Text
        End If

        If Me.deducaoIdade4TextBox.Text = "" Then
            plano.Deduidade4 = 0
        Else
            plano.Deduidade4 = Me.deducaoIdade4TextBox.Text
        End If
#End Region
        Return plano
    End Function

    ''' <summary>
    ''' Builds a CadastroGestores from the manager inputs. When codigoGestor is Nothing the entry is
    ''' new and gets the next code: the highest nonzero Codigo in gestoresList plus one, or 3 when
    ''' the list is empty or holds only zeros. Example: codes {3, 5, 0} give 6, and an empty list
    ''' gives 3. When codigoGestor was set by a grid click, that code is kept, so an edited manager
    ''' replaces its old entry under the same code.
    ''' </summary>
    Public Function AlimentaGestores()

        Dim gestores As New Business.CadastroGestores

        If codigoGestor Is Nothing Then

            ' gestoresList must already hold a list here, because Count on Nothing throws.
            If gestoresList.Count = 0 Then
                codigo = 0
            Else
                codigo = If(gestoresList.Any(Function(x) x.Codigo <> 0), gestoresList.Where(Function(x) x.Codigo <> 0).Max(Function(x) x.Codigo), 0)
            End If
            If codigo = 0 Then
                codigo = 3
            Else
                codigo = codigo + 1
            End If

            codigoGestor = codigo
            gestores.Codigo = codigoGestor
        Else
            gestores.Codigo = codigoGestor
        End If

        gestores.Nome = nomeTextBox.Text
        gestores.Documento = documentoTextBox.Text

        gestores.CargoAnterior = CargoAnterior
        ' The combo index is 0-based while Cargo is stored 1-based; CarregarGestores subtracts 1
        ' to reverse this. CargoAnterior is the value the grid click read off the row.
        gestores.Cargo = cargoComboBox.SelectedIndex + 1
        gestores.DescricaoCargo = cargoComboBox.Text

        ' Clearing codigoGestor makes the next call treat the inputs as a new manager unless a
        ' grid click sets it again.
        codigoGestor = Nothing

        Return gestores

    End Function

#End Region

#Region "Botões"

    ''' <summary>
    ''' Drops unsaved edits by reading the entity again: in a new-record operation the entity
    ''' GetLast returns, otherwise the one whose code is on screen. Carregar also reloads the
    ''' managers list from the business layer, so grid changes not yet saved are lost as well.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As System.Object, e As System.EventArgs) Handles cancelarButton.Click

        If operacao = EnumHelper.OperacaoNet.Novo Then
            entidade = New Business.EntidadeBusiness().GetLast()
        Else
            entidade = New Business.EntidadeBusiness().GetEntidade(codigoEmpresaTextBox.Text)
        End If
        Carregar(entidade)

        gestoresGridControl.Enabled = True
        LIMPAR()
        ' With the inputs cleared, Trava puts the toolbar and panels back in their initial state.
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Prints the entity report from the firm, the entity report data and the managers report list.
    ''' The entidade and gestoresList fields are overwritten by this, so gestoresList no longer
    ''' refers to the grid's list; the editing handlers read the grid's DataSource again before
    ''' using it.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As System.Object, e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firmaBus As New FirmaBusiness
        Dim firma As Firma

        firma = firmaBus.GetFirma()

        entidade = New Business.EntidadeBusiness().GetRelatorio()

        gestoresList = New CadastroGestoresBusiness().GetRelatorio()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Entidade.mrt")
        ' Clearing the template's stored databases leaves the three objects registered below as
        ' the report's only data. The names passed to RegData must match the ones the template
        ' uses.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Entidade", entidade)
        relatorio.RegData("Gestores", gestoresList)

        ' Compile runs after the data and the user variable are set and before Show opens the
        ' preview.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    ''' <summary>
    ''' Lets the user pick a crest image, shows it, and stores it at once. The dialog result is not
    ''' checked, so File.Exists alone decides whether an image is loaded; an empty or missing name
    ''' shows the warning and stops.
    ''' </summary>
    Private Sub buscarImagButton_Click(sender As System.Object, e As System.EventArgs) Handles buscarImagButton.Click
        Try

            FileDialog.ShowDialog()
            Dim filename As String = FileDialog.FileName


            If File.Exists(filename) Then
                ' The file image is copied into a new Bitmap and then disposed. The picture box
                ' therefore holds no handle on the file, which Image.FromFile keeps open until
                ' disposal.
                Using imagemArquivo As Image = Image.FromFile(filename)
                    Me.imagemPictureBox.BackgroundImage = New Bitmap(imagemArquivo)
                End Using
            Else
                MsgBox("Selecione o Brasão que deseja gravar!", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' AlimentaBrazao also replaces the picture box image with the resized one before
            ' turning it into bytes.
            brazao = AlimentaBrazao()

            Dim existe_brazao As Boolean
            Dim resposta_brazao As Integer

            resposta_brazao = New Business.BrazaoBusiness().VerificaBrazao()

            ' A positive count from VerificaBrazao means a crest is already stored, so Delete runs
            ' before the insert. Its result is overwritten, so only the Insert result chooses
            ' which message is shown.
            If resposta_brazao > 0 Then
                existe_brazao = New Business.BrazaoBusiness().Delete()
            End If
            existe_brazao = New Business.BrazaoBusiness().Insert(brazao)

            If existe_brazao = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Else
                MsgBox("Brasão localizado e gravado com sucesso!", MsgBoxStyle.Information)
            End If


        Catch ex As Exception
            ' Any exception, from reading the file through the database calls, ends the handler
            ' with its message shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Resizes the picture box image to 250 by 250 through Utils and converts it to a byte array
    ''' with ImageConverter; with no image, the Brazao field is Nothing. The resized image stays on
    ''' screen, so a second call resizes an image that was already resized.
    ''' </summary>
    Public Function AlimentaBrazao()
        Dim brazao As New Business.Brazao

        'manter o minimo de pixels 250 assim fica um equilibrio entre a imagem na tela e cabe no relatorio folha rosto'
        If Me.imagemPictureBox.BackgroundImage Is Nothing = False Then
            Me.imagemPictureBox.BackgroundImage = New Utils().redimensionarImagem(imagemPictureBox.BackgroundImage, New Drawing.Size(250, 250))
            'aqui eu converto para o tipo byte pois é a uníca maneira de enviar para o banco de dados'
            Dim imgCvt As New ImageConverter
            Dim imgPdrFoto() As Byte
            imgPdrFoto = CType(imgCvt.ConvertTo(Me.imagemPictureBox.BackgroundImage, GetType(Byte())), Byte())
            brazao.Brazao = imgPdrFoto
        Else
            brazao.Brazao = Nothing
        End If


        Return brazao
    End Function

    ''' <summary>
    ''' Asks for confirmation, then deletes the stored crest only when VerificaBrazao reports one.
    ''' The picture box is cleared only after Delete returns True, so a failed delete leaves the
    ''' image on screen.
    ''' </summary>
    Private Sub excluirImagButton_Click(sender As System.Object, e As System.EventArgs) Handles excluirImagButton.Click
        Dim resposta As Integer
        Dim resposta_brazao As Integer

        resposta = MsgBox("Tem certeza que deseja excluir o Brasão?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)


        If resposta = vbYes Then

            resposta_brazao = New Business.BrazaoBusiness().VerificaBrazao()

            If resposta_brazao > 0 Then

                Dim existe_brazao As Boolean
                existe_brazao = New Business.BrazaoBusiness().Delete()
                If existe_brazao = False Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Else
                    Me.imagemPictureBox.BackgroundImage = Nothing
                End If
            Else
                MsgBox("Não existe Brasão salvo para exclusão!", MsgBoxStyle.Information)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Derives each band's deduction as plan value times band percentage divided by 100, rounded to
    ''' two decimals by FormatNumber. Example: an individual plan of 200 and a band 1 percentage of
    ''' 15 give 30.00 in plaIndividual1. The family deductions use the same four percentages as the
    ''' individual ones.
    ''' </summary>
    Private Sub calcularValoresButton_Click(sender As System.Object, e As System.EventArgs) Handles calcularValoresButton.Click
        ' The text boxes are converted to numbers implicitly, so an empty or non-numeric box
        ' throws. The empty Catch then ends the calculation silently, and boxes filled before the
        ' failing line keep their new values.
        Try
            Me.plaIndividual1TextBox.Text = FormatNumber(Me.planoIndividualTextBox.Text * Me.plaIndPorc1TextBox.Text / 100, 2)
            Me.plaIndividual2TextBox.Text = FormatNumber(Me.planoIndividualTextBox.Text * Me.plaIndPorc2TextBox.Text / 100, 2)
            Me.plaIndividual3TextBox.Text = FormatNumber(Me.planoIndividualTextBox.Text * Me.plaIndPorc3TextBox.Text / 100, 2)
            Me.plaIndividual4TextBox.Text = FormatNumber(Me.planoIndividualTextBox.Text * Me.plaIndPorc4TextBox.Text / 100, 2)

            Me.plaFamiliar1TextBox.Text = FormatNumber(Me.planoFamiliarTextBox.Text * Me.plaIndPorc1TextBox.Text / 100, 2)
            Me.plaFamiliar2TextBox.Text = FormatNumber(Me.planoFamiliarTextBox.Text * Me.plaIndPorc2TextBox.Text / 100, 2)
            Me.plaFamiliar3TextBox.Text = FormatNumber(Me.planoFamiliarTextBox.Text * Me.plaIndPorc3TextBox.Text / 100, 2)
            Me.plaFamiliar4TextBox.Text = FormatNumber(Me.planoFamiliarTextBox.Text * Me.plaIndPorc4TextBox.Text / 100, 2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks the three required manager fields, stopping at the first empty one and focusing it,
    ''' then puts the entry built from the inputs into the grid's list.
    ''' </summary>
    Private Sub incluirButton_Click(sender As System.Object, e As System.EventArgs) Handles incluirButton.Click

        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome Obrigatório em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
            Exit Sub
        End If

        If documentoTextBox.Text = "" Then
            MsgBox("Campo Documento Obrigatório em branco!", MsgBoxStyle.Information)
            documentoTextBox.Focus()
            Exit Sub
        End If

        If cargoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo cargo Obrigatório em branco!", MsgBoxStyle.Information)
            cargoComboBox.Focus()
            Exit Sub
        End If

        ' Runs when an entity is being altered and a grid row was clicked;
        ' gestoresGridView_RowCellClick sets both flags and this branch resets one of them.
        If operacao = EnumHelper.OperacaoNet.Alteracao AndAlso AlterarGestores = True AndAlso IncluirNaAlteracaoGestores = True Then
            ' The old entry is found by the focused row's code and removed; First throws if no
            ' entry carries that code.
            codigo = gestoresGridView.GetFocusedRowCellValue("Codigo")
            gestoresList = gestoresGridControl.DataSource
            gestores = gestoresList.Where(Function(x) x.Codigo = codigo).First()
            gestoresList.Remove(gestores)
            gestoresGridView.RefreshData()

            If gestoresGridControl.DataSource Is Nothing = False Then
                gestoresList = gestoresGridControl.DataSource
            End If

            ' AlimentaGestores reuses codigoGestor, set by the row click, so the rebuilt entry
            ' keeps the removed entry's code.
            gestores = AlimentaGestores()


            gestoresList.Add(gestores)
            Dim resposta_gestor As Integer

            ' A positive VerificaGestores result means this manager is already stored, so the
            ' entry is queued in gestoresUpDateList for updating; otherwise it is only kept in the
            ' list here. The inner test repeats the outer condition and is always true at this
            ' point.
            resposta_gestor = New Business.CadastroGestoresBusiness().VerificaGestores(codigo)

            If resposta_gestor > 0 Then

                If AlterarGestores = True AndAlso IncluirNaAlteracaoGestores = True Then
                    gestoresUpDateList.Add(gestores)
                End If
            End If

            ' With this flag reset, the next include takes the other branch until another row is
            ' clicked.
            IncluirNaAlteracaoGestores = False
            LIMPAR()

            ' The grid is rebound to a new list sorted by code, so gestoresList and DataSource are
            ' separate lists afterwards; each handler reads DataSource again before the next
            ' change.
            gestoresGridControl.DataSource = gestoresList.OrderBy(Function(x) x.Codigo).ToList()
            gestoresGridView.RefreshData()

        Else

            ' Outside the edit case, a clicked row (codigoGestor set) is replaced: its entry is
            ' removed by code before the rebuilt one is added. With no row clicked, the inputs
            ' become a new manager with the next code.
            If gestoresGridControl.DataSource Is Nothing = False Then
                gestoresList = gestoresGridControl.DataSource
            End If

            If codigoGestor Is Nothing = False Then
                Dim gestorAnterior As Business.CadastroGestores = gestoresList.Where(Function(x) x.Codigo = codigoGestor).FirstOrDefault()
                If gestorAnterior Is Nothing = False Then
                    gestoresList.Remove(gestorAnterior)
                End If
            End If

            gestores = AlimentaGestores()

            gestoresList.Add(gestores)

            LIMPAR()

            gestoresGridControl.DataSource = gestoresList.OrderBy(Function(x) x.Codigo).ToList()
            gestoresGridView.RefreshData()

        End If
        gestoresGridControl.Enabled = True
    End Sub

    ''' <summary>
    ''' Utils.Trava sets the toolbar buttons and the first two panels for the given state. The other
    ''' five panels then copy principalFrame's visibility, so the loop must come after that call.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e os painéis (frames) das abas.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, principalFrame1)
        For Each frame In {principalFrame3, principalFrame4, principalFrame5, principalFrame6, principalFrame7}
            frame.Visible = principalFrame.Visible
        Next
    End Sub

    ''' <summary>
    ''' Shows the entity's settings: amounts with two decimals (blank when not set), whole numbers
    ''' as they are, flags as check boxes ("S"/"Sim" or True checks them), the coded options as the
    ''' text stored for them, the payslip model by its 1-based number. Nothing leaves the screen
    ''' as it is.
    ''' </summary>
    Private Sub Carregar(ByVal dados As Entidade)
        If dados Is Nothing Then Exit Sub
        ' valor and numero turn a missing value into an empty box, so an unset setting is not
        ' shown as 0.
        Dim valor = Function(v As Decimal?) If(v Is Nothing, "", Utils.FormatDecimal(v, 2))
        Dim numero = Function(v As Integer?) If(v Is Nothing, "", CStr(v))
        ' marca checks the box only for Boolean True or the texts "S" and "Sim"; "N", False, any
        ' other text and Nothing all leave it unchecked.
        Dim marca = Sub(caixa As CheckBox, v As Object)
                        caixa.Checked = (v IsNot Nothing AndAlso (TypeOf v Is Boolean AndAlso CBool(v) OrElse v.ToString = "S" OrElse v.ToString = "Sim"))
                    End Sub
        codigoEmpresaTextBox.Text = dados.CODEMP
        razaoSocialTextBox.Text = dados.NOMEMP
        cnpjTextBox.Text = dados.CNPJ
        tabPrevRenda1TextBox.Text = valor(dados.SMTAB_01) : tabPrevRenda2TextBox.Text = valor(dados.SMTAB_02)
        tabPrevRenda3TextBox.Text = valor(dados.SMTAB_03) : tabPrevRenda4TextBox.Text = valor(dados.SMTAB_04)
        tabPrevAliq1TextBox.Text = valor(dados.ALIQTAB_01) : tabPrevAliq2TextBox.Text = valor(dados.ALIQTAB_02)
        tabPrevAliq3TextBox.Text = valor(dados.ALIQTAB_03) : tabPrevAliq4TextBox.Text = valor(dados.ALIQTAB_04)
        tabPrevDed1TextBox.Text = valor(dados.DeduINSS_01) : tabPrevDed2TextBox.Text = valor(dados.DeduINSS_02)
        tabPrevDed3TextBox.Text = valor(dados.DeduINSS_03) : tabPrevDed4TextBox.Text = valor(dados.DeduINSS_04)
        salFamRenda1INSSTextBox.Text = valor(dados.FXSALFAM_01) : salFamRenda2INSSTextBox.Text = valor(dados.FXSALFAM_02)
        salFamValor1INSSTextBox.Text = valor(dados.SALFAM_01) : salFamValor2INSSTextBox.Text = valor(dados.SALFAM_02)
        salFamRenda1RPPSTextBox.Text = valor(dados.REFER) : salFamRenda2RPPSTextBox.Text = valor(dados.REFER2)
        salFamValor1RPPSTextBox.Text = valor(dados.SALFAM_EST1) : salFamValor2RPPSTextBox.Text = valor(dados.SALFAM_EST2)
        tetoFMSSTextBox.Text = valor(dados.TETO_FMSS)
        percFMSSTextBox.Text = valor(dados.PERC_FMSS)
        marca(RPPSAcimaTetoCheckBox, dados.RPPSAcimaTeto)
        marca(tetoINSSCheckBox, dados.TetoFMSINSS)
        ' Dates are shown as day/month/year, and a missing date leaves the box empty.
        dataTetoFMSInssTextBox.Text = If(dados.DataTetoFMSINSS Is Nothing, "", Format(dados.DataTetoFMSINSS, "dd/MM/yyyy"))
        tabIRRFRenda1TextBox.Text = valor(dados.FXIRRF_01) : tabIRRFRenda2TextBox.Text = valor(dados.FXIRRF_02)
        tabIRRFRenda3TextBox.Text = valor(dados.FXIRRF_03) : tabIRRFRenda4TextBox.Text = valor(dados.FXIRRF_04)
        tabIRRFAliq1TextBox.Text = valor(dados.ALIQIRRF_01) : tabIRRFAliq2TextBox.Text = valor(dados.ALIQIRRF_02)
        tabIRRFAliq3TextBox.Text = valor(dados.ALIQIRRF_03) : tabIRRFAliq4TextBox.Text = valor(dados.ALIQIRRF_04)
        tabIRRFDed1TextBox.Text = valor(dados.DEDIRRF_01) : tabIRRFDed2TextBox.Text = valor(dados.DEDIRRF_02)
        tabIRRFDed3TextBox.Text = valor(dados.DEDIRRF_03) : tabIRRFDed4TextBox.Text = valor(dados.DEDIRRF_04)
        tetoIsencaoTextBox.Text = valor(dados.TETOIR)
        descAcima65TextBox.Text = valor(dados.MINIR)
        valorMinimoTextBox.Text = valor(dados.MINIMO_IR)
        deducaoDependenteTextBox.Text = valor(dados.DEDIRDEP)
        salMinFederalTextBox.Text = valor(dados.SALMIN)
        salarioEsposaTextBox.Text = valor(dados.SAL_ESPOSA)
        pisoSalarialTextBox.Text = valor(dados.PISO)
        horasMesTextBox.Text = numero(dados.HMES)
        tetoConstitucionalTextBox.Text = valor(dados.TetoConstitucional)
        ' Coded options are written as their stored text; If(x, "") turns Nothing into an empty
        ' text.
        incorporarRescisaoComboBox.Text = If(dados.RESCISAO, "")
        inicioTempoServicoTextBox.Text = numero(dados.INITEMPSERV)
        sobrepoeAdicionalComboBox.Text = If(dados.ADIC_SOB, "")
        limiteAnosTextBox.Text = numero(dados.FimTempServ)
        ' HOLERITH is 1-based. With five models, 3 selects index 2, while Nothing, 0 or 6 select
        ' nothing (-1).
        hollerithComboBox.SelectedIndex = If(dados.HOLERITH Is Nothing OrElse dados.HOLERITH < 1 OrElse dados.HOLERITH > hollerithComboBox.Items.Count, -1, CInt(dados.HOLERITH) - 1)
        reciboComboBox.Text = If(dados.Recibo, "")
        marca(assinaturaCheckBox, dados.Assinatura)
        marca(dataAssinaturaCheckBox, dados.DataAssinatura)
        marca(dataNascCarHorMenCheckBox, dados.Dt_Nasc_Carga_Horaria_Mensal)
        marca(faixaSalarialCheckBox, dados.FaixaSalarial)
        sextaParteQuantAnosTextBox.Text = numero(dados.PARTE6)
        sextaPartePorcTextBox.Text = valor(dados.PorcSextaParte)
        porcAnuenioTextBox.Text = valor(dados.ANUENIO)
        anuCalTempoAnteriorComboBox.Text = If(dados.AnuenioTempAnt, "")
        anuenioLimiteAnosTextBox.Text = numero(dados.LimiteAnuenio)
        anuenioLimiteFaltasTextBox.Text = numero(dados.AnuenioFaltas)
        diasAuxilioDoencaRPPSTextBox.Text = numero(dados.DiasAuxDoencaRPPS)
        diasAuxilioDoencaRGPSTextBox.Text = numero(dados.DiasAuxDoencaRGPS)
        marca(calAuxilioDoencaCheckBox, dados.AuxDoenca)
        marca(prim15DiaNaoTribCheckBox, dados.Prim15DiaNaoTrib)
        marca(calAuxilioDoencaIntegralCheckBox, dados.AuxDoencaIntegral)
        marca(calLicencaSaudeCheckBox, dados.Licenca_Saude)
        marca(calDiasTrabalhadoCheckBox, dados.Dias_Trabalhados)
        topoTextBox.Text = valor(dados.TOPO)
        esquerdaTextBox.Text = valor(dados.MARG)
        verbaPrefeitoTextBox.Text = valor(dados.Vrp)
        verbaVicePrefeitoTextBox.Text = valor(dados.Vrvp)
        verbaPresidenteCamaraTextBox.Text = valor(dados.Vrpc)
        verbaVereadorTextBox.Text = valor(dados.Vrv)
        marca(calcPropFuncComCheckBox, dados.CalcFcProp)
        marca(calcDiferCargaHorariaCheckBox, dados.CargaHorariaDiferente)
        marca(geraSaldoNegativoCheckBox, dados.MsgSaldoNegativo)
        marca(relTerminoLancFixoCheckBox, dados.MsgLancFixo)
        marca(devolverINSSCheckBox, dados.DevolverINSS13)
        marca(qtdQuinquenioCheckBox, dados.QtdQuinquenio)
        DtSegregacaoTextBox.Text = If(dados.DataSegregacao Is Nothing, "", Format(dados.DataSegregacao, "dd/MM/yyyy"))
        ' The managers of the entity fill their grid.
        gestoresList = New CadastroGestoresBusiness().List()
        ' The field and the grid share one freshly loaded list here, so in-memory grid edits are
        ' replaced. CarregarPlanoChefes runs last.
        gestoresGridControl.DataSource = gestoresList
        CarregarPlanoChefes()
    End Sub


    ''' <summary>
    ''' Clears the manager inputs; with no cargo selected, the include check requires one to be
    ''' chosen again.
    ''' </summary>
    Public Sub LIMPAR()
        nomeTextBox.Clear()
        documentoTextBox.Clear()
        cargoComboBox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' A click in the delete column, accepted only while alterarButton is enabled, removes the
    ''' entry from the list after confirmation and deletes it through the business layer at once.
    ''' Any other click loads the row into the inputs for editing.
    ''' </summary>
    Private Sub gestoresGridView_RowCellClick(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gestoresGridView.RowCellClick
        If e.Column.Name = "ColImagemDelete" And alterarButton.Enabled = True Then

            Dim resposta_delete As Integer

            resposta_delete = MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If resposta_delete = vbYes Then

                codigoGestor = gestoresGridView.GetFocusedRowCellValue("Codigo")
                CargoAnterior = gestoresGridView.GetFocusedRowCellValue("Cargo")

                gestoresList = gestoresGridControl.DataSource
                ' The focused row's code selects the entry; First throws if no entry carries it.
                gestores = gestoresList.Where(Function(x) x.Codigo = codigoGestor).First()
                gestoresList.Remove(gestores)
                gestoresGridView.RefreshData()
                Dim deleteGestor As Boolean = New Business.CadastroGestoresBusiness().DeleteGestores(gestores)
                LIMPAR()
            End If
        Else
            ' Both branches run the same steps: set both flags, note the row's code and cargo, and
            ' load the row into the inputs. Only incluirButton_Click tells the operations apart.
            If operacao = EnumHelper.OperacaoNet.Alteracao Then

                AlterarGestores = True
                IncluirNaAlteracaoGestores = True

                codigoGestor = gestoresGridView.GetFocusedRowCellValue("Codigo")
                CargoAnterior = gestoresGridView.GetFocusedRowCellValue("Cargo")



                gestoresList = gestoresGridControl.DataSource
                ' gestoresList is narrowed to the matching entry, so it no longer holds the full
                ' list; incluirButton_Click reads the grid's DataSource again before changing it.
                gestoresList = gestoresList.Where(Function(x) x.Codigo = codigoGestor).ToList
                Dim gestores As Business.CadastroGestores
                gestores = gestoresList.First()
                CarregarGestores(gestores)

            Else
                AlterarGestores = True
                IncluirNaAlteracaoGestores = True

                codigoGestor = gestoresGridView.GetFocusedRowCellValue("Codigo")
                CargoAnterior = gestoresGridView.GetFocusedRowCellValue("Cargo")

                gestoresList = gestoresGridControl.DataSource
                gestoresList = gestoresList.Where(Function(x) x.Codigo = codigoGestor).ToList
                Dim gestores As Business.CadastroGestores
                gestores = gestoresList.First()
                CarregarGestores(gestores)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the inputs from one manager and sets codigoGestor, so the next AlimentaGestores keeps
    ''' that code; Cargo minus 1 gives the combo index. Nothing leaves the inputs unchanged.
    ''' </summary>
    Private Sub CarregarGestores(ByVal gestores As Business.CadastroGestores)

        If gestores Is Nothing = False Then
            codigoGestor = gestores.Codigo
            nomeTextBox.Text = gestores.Nome
            documentoTextBox.Text = gestores.Documento
            cargoComboBox.SelectedIndex = gestores.Cargo - 1
        End If
    End Sub

#End Region

#Region "Validações"
    ''' <summary>
    ''' Filters keystrokes: the character code goes to Utils.SoDecimal, and a result of 0 marks the
    ''' key handled, which discards it. Only the boxes named in these four handlers' Handles clauses
    ''' get this filter.
    ''' </summary>
    Private Sub tabPrevRenda1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevRenda1TextBox.KeyPress
        Dim resposta As Short
        resposta = Asc(e.KeyChar)
        resposta = Utils.SoDecimal(resposta, sender)
        If resposta = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same keystroke filter, for the first contribution rate box.
    ''' </summary>
    Private Sub tabPrevAliq1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevAliq1TextBox.KeyPress
        Dim resposta As Short
        resposta = Asc(e.KeyChar)
        resposta = Utils.SoDecimal(resposta, sender)
        If resposta = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same keystroke filter, for the first contribution deduction box.
    ''' </summary>
    Private Sub tabPrevDed1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevDed1TextBox.KeyPress
        Dim resposta As Short
        resposta = Asc(e.KeyChar)
        resposta = Utils.SoDecimal(resposta, sender)
        If resposta = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same keystroke filter, for the second contribution income band box.
    ''' </summary>
    Private Sub tabPrevRenda2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevRenda2TextBox.KeyPress
        Dim resposta As Short
        resposta = Asc(e.KeyChar)
        resposta = Utils.SoDecimal(resposta, sender)
        If resposta = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region


End Class
