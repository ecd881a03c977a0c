Imports Business
Imports Business.[Shared]

Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of FrmLotacao).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs in a fixed order: the window is centred, the screen is put in consulta mode, a preset
    ''' chapa is loaded, the current-function flags are checked, and the toolbar is set to its
    ''' Inicio state.
    ''' </summary>
    Private Sub FrmLotacao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area. With a working area 1920 wide and
        ' a form 800 wide, the left edge is (1920 - 800) / 2 = 560. CInt rounds halves to even, so
        ' a result of 559.5 becomes 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        MostraBotao()

        ' A non-zero codigo is a chapa supplied before the form opened. Setting the text fires
        ' TxtChapa_TextChanged, which already calls BuscaNome and CarregaConsulta, so BuscaNome
        ' runs a second time here.
        If codigo <> 0 Then
            codigoTextBox.Text = codigo
            BuscaNome()
        End If
        ' The count covers the whole LOTACAOAGP table, not one chapa. UpdateFuncaoAtual runs only
        ' when no row at all has either current flag set.
        Dim qtdLot = New LotacaoHistoricoBusiness().CountLotacaoHistorico("SELECT COUNT(*) FROM LOTACAOAGP WHERE FuncaoAtual = 1 OR FuncaoComissaoAtual = 1")
        If qtdLot = 0 Then
            Dim opa = New LotacaoHistoricoBusiness().UpdateFuncaoAtual()
        End If
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Locking of the buttons and of principalFrame for the given state is delegated to
    ''' Utils.Trava.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then

        Else

        End If

    End Sub

    ''' <summary>
    ''' Consulta mode: the XML button and the query frame are enabled, and both entry frames are
    ''' disabled. Load and cancelarButton_Click both end in this state.
    ''' </summary>
    Public Sub MostraBotao()
        gerarXMLButton.Enabled = True
        FraLotacao1.Enabled = False
        FraCadastro.Enabled = False
        FraConsulta.Enabled = True

    End Sub

    ''' <summary>
    ''' Disables seven Audesp fields. DestravaCamposAudesp re-enables six of them, leaving out
    ''' formaProvimentoComboBox, so that combo keeps whatever state it had before.
    ''' </summary>
    Public Sub TravaCamposAudesp()
        cargoRemuneradoComboBox.Enabled = False
        exercicioAtividadeComboBox.Enabled = False
        formaProvimentoComboBox.Enabled = False
        funcaoGovernoComboBox.Enabled = False
        unidadeLotacaoTextBox.Enabled = False
        codigoMunicipioTextBox.Enabled = False
        codigoEntidadeTextBox.Enabled = False

    End Sub

    Public Sub DestravaCamposAudesp()
        cargoRemuneradoComboBox.Enabled = True
        exercicioAtividadeComboBox.Enabled = True
        funcaoGovernoComboBox.Enabled = True
        unidadeLotacaoTextBox.Enabled = True
        codigoMunicipioTextBox.Enabled = True
        codigoEntidadeTextBox.Enabled = True


        ' In an edit, the record type and function stay locked while both dates are opened.
        ' continuarButton is disabled, so the duplicate and existence checks in
        ' continuarButton_Click do not rerun during the edit.
        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            FraLotacao1.Enabled = True
            tipoCadastroComboBox.Enabled = False
            funcaoTextBox.Enabled = False
            dataExercicioTextBox.Enabled = True
            dataLotacaoTextBox.Enabled = True
            continuarButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Stores the chapa in ChapaGlobal, then counts the licença prêmio periods and the
    ''' controleferias rows for the current empresa, firma, ano and mes. Each kind of period is
    ''' built only when its count is zero. Val reads the leading digits of the chapa, so empty text
    ''' gives 0.
    ''' </summary>
    Public Sub VerificaPeriodosAquisitivos()
        ChapaGlobal = codigoTextBox.Text
        Dim contAquisitivo As Integer
        Dim contFeriasAquisitivo As Integer
        contAquisitivo = New TbLicencaPremioBusiness().VerificaTbLicencaPremio(ChapaGlobal)
        contFeriasAquisitivo = New ControleFeriasBusiness().ContarContFerias("Select count(*) from controleferias where Codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and chapa= " & Val(ChapaGlobal) & "")

        CadLotacao = 1
        If contFeriasAquisitivo = 0 Then
            ' The ControleFeriasForm is created only to run its BuscaAquisitivo for this chapa;
            ' the form is never shown.
            Dim contFerias As New ControleFeriasForm With {.codigo = ChapaGlobal}
            contFerias.BuscaAquisitivo()
        End If
        If contAquisitivo = 0 Then
            BuscaAquisitivo()
        End If
        CadLotacao = 0
    End Sub

    ''' <summary>
    ''' The duplicate scan runs only when the employee's concurso year, number and classification
    ''' are all present and non-zero. It then lists the matching concurso records and sets pode to
    ''' "N" when any of them has a CGFUNCAO equal to the typed function.
    ''' </summary>
    Public Sub VerificaConcurso()

        Dim concurso As Funcionario
        Dim concursoList As List(Of Funcionario)
        Dim cgFuncaoCG As Funcionario
        pode = ""
        FuncaoDoFunc = funcaoTextBox.Text
        concurso = New FuncionarioBusiness().VerificaConcurso(codigoTextBox.Text)
        If Not IsNothing(concurso) Then
            If Not IsNothing(concurso.Ano_Conc) And Not IsNothing(concurso.Num_Conc) And Not IsNothing(concurso.Classific_Conc) Then
                If concurso.Ano_Conc <> 0 And concurso.Num_Conc <> 0 And concurso.Classific_Conc <> 0 Then
                    concursoList = New FuncionarioBusiness().VerificaConcursoList(codigoTextBox.Text, concurso.Ano_Conc, concurso.Num_Conc, concurso.Classific_Conc)
                    pode = ""
                    For Each objClasConc In concursoList
                        cgFuncaoCG = New FuncionarioBusiness().VerificaConcursoCgFuncao(objClasConc.Codigo)
                        If Not IsNothing(cgFuncaoCG) Then
                            ' A null CGFUNCAO becomes -1, so it cannot equal a non-negative
                            ' function code. CInt on FuncaoDoFunc needs funcaoTextBox to hold a
                            ' number.
                            If CInt(FuncaoDoFunc) = CInt(IIf(IsNothing(cgFuncaoCG.CGFUNCAO), -1, cgFuncaoCG.CGFUNCAO)) Then
                                pode = "N"
                            End If
                        End If
                    Next
                End If
            End If
        End If

        ' The message appears once, however many matches were found, and pode is cleared again so
        ' the next scan starts from empty.
        If pode = "N" Then
            pode = ""
            MsgBox("Classificação do concurso público já cadastrada para outro Funcionário na mesma função! Altere a classificação no cadastro do funcionário.", MsgBoxStyle.Information)
        End If


    End Sub

    ''' <summary>
    ''' Each flag saved when the record was loaded (FuncAtual and the others) is compared with its
    ''' checkbox. A change in either direction nulls that flag's AFPAI07 columns for this chapa in
    ''' the current period. For example, FuncAtual 1 with the box now unchecked clears CgFuncao,
    ''' FuncDescr, FxSal, Salario and DataLotacao. Writing new values is left to GravaFuncaoAtual.
    ''' </summary>
    Public Sub AtualizaFuncaoAtual()
        Dim ret As Boolean
        If FuncAtual <> cargoFuncaoPrincipalCheckBox.CheckState Then
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set CgFuncao = NULL,FuncDescr = NULL,FxSal = NULL,Salario = NULL, DataLotacao = NULL where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        End If
        If FuncComissaoAtual <> funcaoComissaoAtualCheckBox.CheckState Then
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoComissao = NULL,DescricaoFComissao = NULL,FxSalFuncaoComissao = NULL,SalarioFComissao = NULL, Data_Comissionada = NULL,FxSal_fc_Calc=0 where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        End If
        If FuncConfiancaAtual <> FuncaoConfiancaAtualCheckBox.CheckState Then
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoConfianca = null, DtNomeacao = null where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        End If
        If FUNCAOReadaptadaAtual <> funcaoReadaptadaCheckBox.CheckState Then
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set codfunr = null, descfunr = null, dtini = null where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        End If
    End Sub

    ''' <summary>
    ''' Writes only the first checked flag, tested in the order comissão, principal, confiança,
    ''' readaptada. The CheckStateChanged handlers below keep at most one of them checked.
    ''' </summary>
    Public Sub GravaFuncaoAtual()
        Dim ret As Boolean
        Dim valor As Object
        If funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Then
            valor = 0
            ' Turns the pt-BR amount into a dotted decimal. "1.500,00" first loses its thousands
            ' dot to give "1500,00", then the comma becomes a point to give "1500.00". The 0
            ' assigned just before is always overwritten.
            valor = valorTextBox.Text
            valor = Replace(valor, ".", "")
            valor = Replace(valor, ",", ".")
            ' CDate parses the lotação date in the current culture, and Format rewrites it month
            ' first, so a day/month text is sent as month/day.
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoComissao = " & Val(funcaoTextBox.Text) & ",DescricaoFComissao = '" & Replace(funcaoCargoDescricaoTextBox.Text, "'", "''") & "',FxSalFuncaoComissao = '" & Replace(faixaSalarialTextBox.Text, "'", "''") & "',SalarioFComissao = '" & Replace(valor, "'", "''") & "', Data_Comissionada = '" & Replace(Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "' where " & " CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        ElseIf cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Then
            valor = 0
            valor = valorTextBox.Text
            valor = Replace(valor, ".", "")
            valor = Replace(valor, ",", ".")
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set CgFuncao = " & Val(funcaoTextBox.Text) & ",FuncDescr = '" & Replace(funcaoCargoDescricaoTextBox.Text, "'", "''") & "',FxSal = '" & Replace(faixaSalarialTextBox.Text, "'", "''") & "',Salario = '" & Replace(valor, "'", "''") & "', DataLotacao = '" & Replace(Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "' where " & " CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        ElseIf FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Then
            ' Confiança and readaptada store the function code, its date and, for readaptada, the
            ' description; neither writes a salary band or an amount.
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoConfianca = " & Val(funcaoTextBox.Text) & ", DtNomeacao = '" & Replace(Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "' where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        ElseIf funcaoReadaptadaCheckBox.CheckState = CheckState.Checked Then
            ret = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set CodFunR = " & Val(funcaoTextBox.Text) & ", dtini = '" & Replace(Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "',descfunr = '" & Replace(funcaoCargoDescricaoTextBox.Text, "'", "''") & "' where  CodEmp = " & Empresa & " and Codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and Chapa = " & Val(codigoTextBox.Text) & "")
        End If
    End Sub

    ''' <summary>
    ''' Every call inserts the lotação. For record type index 0 the user is also asked whether to
    ''' create an 'ATIVO' history row; answering No leaves only the insert, and other types never
    ''' ask.
    ''' </summary>
    Public Sub grava(ByVal Lotacao As LotacaoHistorico)
        Dim ret As Boolean
        ret = New LotacaoHistoricoBusiness().InsertLotacao(Lotacao)
        If tipoCadastroComboBox.SelectedIndex = 0 Then
            If MsgBox("Deseja criar um histórico de lotação 'ATIVO' para esta lotação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Folha de Pagamento") = MsgBoxResult.No Then
                Exit Sub
            Else
                ret = New LotacaoHistoricoBusiness().InsertLotacaoHistórico(Lotacao)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always updates the record. For type lotação (index 0, stored as 1), the history row is
    ''' updated only when the exercício or lotação text differs from DtExercicioAnt or DtLotacaoAnt,
    ''' the values kept from the loaded record. The comparison is made on the text, not on the
    ''' dates.
    ''' </summary>
    Public Sub Altera(ByVal Lotacao As LotacaoHistorico)
        Dim ret As Boolean
        ret = New LotacaoHistoricoBusiness().UPDATE(Lotacao)
        If tipoCadastroComboBox.SelectedIndex + 1 = 1 Then
            If DtExercicioAnt <> dataExercicioTextBox.Text Or DtLotacaoAnt <> dataLotacaoTextBox.Text Then
                ret = New LotacaoHistoricoBusiness().UPDATELotacaoHistórico(Lotacao)
            End If
        End If

    End Sub


    ''' <summary>
    ''' The three handlers keep the flags mutually exclusive. Checking one unchecks the other three,
    ''' while unchecking one changes nothing, so all four may end up unchecked. Unchecking another
    ''' box fires that box's own handler, which does nothing for an unchecked box, so the calls do
    ''' not cascade.
    ''' </summary>
    Private Sub ChkComissaoAtual_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles funcaoComissaoAtualCheckBox.CheckStateChanged
        If funcaoComissaoAtualCheckBox.CheckState = CheckState.Checked Then
            cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Unchecked
            FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Unchecked
            funcaoReadaptadaCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ChkConfiancaAtual_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuncaoConfiancaAtualCheckBox.CheckStateChanged
        If FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Checked Then
            cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Unchecked
            funcaoComissaoAtualCheckBox.CheckState = CheckState.Unchecked
            funcaoReadaptadaCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ChkFuncaoAtual_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cargoFuncaoPrincipalCheckBox.CheckStateChanged
        If cargoFuncaoPrincipalCheckBox.CheckState = CheckState.Checked Then
            funcaoComissaoAtualCheckBox.CheckState = CheckState.Unchecked
            FuncaoConfiancaAtualCheckBox.CheckState = CheckState.Unchecked
            funcaoReadaptadaCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    ' Cleared before each concurso scan and set to "N" when another employee holds the same
    ' classification in the same function (VerificaConcurso).
    Private pode As String = ""
    ' 1 while VerificaPeriodosAquisitivos builds the missing acquisition periods.
    Private CadLotacao As Integer

    ' Left by the VB6 upgrade, as on FPPE96: the screen binds no ADO data.
    Public Sub VB6_AddADODataBinding()
    End Sub
    Public Sub VB6_RemoveADODataBinding()
    End Sub

End Class
