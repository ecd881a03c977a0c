Imports Dapper

''' <summary>
''' Reads and changes rows of the AFTAI10 monthly-entry table through Dapper on the inherited banco
''' connection. Each row is keyed by company, firm, year, month, employee (chapa), item (codvendes),
''' movement (movto) and table code (codtab). Every built-in statement filters or fills CODEMP and
''' CODFIRMA from Empresa and Firma. Year, month and movement come from Ano, Mes and Movimento
''' unless a method takes them as arguments, so those values must be set before these methods are
''' called. Failures are caught inside each method and become Nothing, False or 0, usually after a
''' MsgBox, while InsertCF and DeleteCF fail without any message.
''' </summary>
Public Class LancamentoMensalBusiness
    Inherits Connection

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds one select whose columns are aliased to LancamentoMensal property names so Dapper can
    ''' map them. Both filters are optional: with movimento = 3 and codigoFuncionario = 120, the
    ''' text ends "... and mes = &lt;Mes&gt; and movto = 3 and chapa = 120". Passing neither returns
    ''' every employee and movement in the current period.
    ''' </summary>
    Public Function List(Optional codigoFuncionario As Int32? = Nothing, Optional movimento As Int32? = Nothing) As List(Of LancamentoMensal)
        Try
            ' An empty str adds no movement condition, so entries from all movements are returned.
            Dim str = ""
            If movimento IsNot Nothing Then
                str = " and movto = " & movimento
            End If
            If codigoFuncionario Is Nothing Then
                Return banco.Query(Of LancamentoMensal)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, movto as Movimento from AFTAI10 where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & str).ToList()
            Else
                Return banco.Query(Of LancamentoMensal)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, movto as Movimento from AFTAI10 where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & str & " and chapa = " & codigoFuncionario).ToList()
            End If
        Catch ex As Exception
            ' Callers get Nothing rather than an empty list after an error and must test for it.
            MsgBox("Erro ao listar lançamentos mensais!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    'Modificado.:01/11/2018 
    Public Function LancamentoList(quer As String) As List(Of LancamentoMensal)
        Try
            ' The caller's SQL runs unchanged, with no company, period or movement filter added.
            ' Its columns must be aliased to LancamentoMensal property names to be mapped.
            Return banco.Query(Of LancamentoMensal)(quer).ToList()

        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same select as List with the employee filter fixed and no movto condition, so entries from
    ''' every movement are returned.
    ''' </summary>
    Public Function ListFuncionario(funcionario As Funcionario) As List(Of LancamentoMensal)
        Try
            Return banco.Query(Of LancamentoMensal)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, movto as Movimento from AFTAI10 where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and chapa = " & funcionario.Codigo).ToList()
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos mensais do funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & " !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The parameters ano and mes hide the context Ano and Mes inside this method, because VB names
    ''' are case-insensitive. The movement always comes from context. The method returns True when
    ''' at least one row was deleted.
    ''' </summary>
    Public Function Delete(funcionario As Funcionario, codigoItem As Int32, Optional ano As Int32? = Nothing, Optional mes As Int32? = Nothing) As Boolean
        Try
            If ano Is Nothing Then
                ' With no year given, the context period is reached through [Shared].Ano and
                ' [Shared].Mes, since plain Ano and Mes would resolve to the parameters here.
                Return banco.Execute("delete from aftai10 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                                New With {Empresa, Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, Movimento, .Funcionario = funcionario.Codigo, .Item = codigoItem}, Nothing, Nothing, Nothing) <> 0
            End If
            ' Here the year and month are the caller's arguments. Only ano is tested, so mes is
            ' bound exactly as passed.
            Return banco.Execute("delete from aftai10 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                                New With {Empresa, Firma, .Ano = ano, .Mes = mes, Movimento, .Funcionario = funcionario.Codigo, .Item = codigoItem}, Nothing, Nothing, Nothing) <> 0
        Catch ex As Exception
            MsgBox("Erro ao deletar lançamento mensal do item: " & codigoItem & " do funcionario: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

    ' Funcao Atualizada em 23/06/2021  inclusao do campo MOVTO a pedido do cliente
    Public Function Insert(funcionario As Funcionario, itemAtual As Item, horas As Decimal?, valor As Decimal, Optional anoNovo As Int32? = Nothing, Optional mesNovo As Int32? = Nothing) As Boolean
        Try

            ' Only anoNovo decides the branch: when it is set, both anoNovo and mesNovo are
            ' written as the period. CODTAB comes from the item's CodigoTabela, and HVENDES may be
            ' null because horas is nullable.
            If anoNovo IsNot Nothing Then
                Return banco.Execute("INSERT INTO aftai10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO, CODTAB) values (@Empresa, @Firma, @Ano, @Mes, @Funcionario, @Digito, @Item, @Horas, @Valor, @Movimento, @CodigoTabela)",
                                New With {Empresa, Firma, .Ano = anoNovo, .Mes = mesNovo, .Funcionario = funcionario.Codigo, funcionario.Digito, .Item = itemAtual.Codigo, .Horas = horas, .Valor = valor, Movimento, .CodigoTabela = itemAtual.CodigoTabela}, Nothing, Nothing, Nothing) <> 0
            End If
            ' No parameter shadows Ano and Mes in this method, so these members take the context
            ' period.
            Return banco.Execute("INSERT INTO aftai10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO, CODTAB) values (@Empresa, @Firma, @Ano, @Mes, @Funcionario, @Digito, @Item, @Horas, @Valor, @Movimento, @CodigoTabela)",
                                New With {Empresa, Firma, Ano, Mes, .Funcionario = funcionario.Codigo, funcionario.Digito, .Item = itemAtual.Codigo, .Horas = horas, .Valor = valor, Movimento, .CodigoTabela = itemAtual.CodigoTabela}, Nothing, Nothing, Nothing) <> 0
        Catch ex As Exception
            MsgBox("Erro ao inserir lançamento mensal do item: " & itemAtual.Codigo & " para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function InsertCF(sql As String) As Boolean
        Try
            ' The result is True whenever no exception is thrown, even if the statement affects no
            ' rows. Errors are swallowed without a message.
            banco.Execute(sql, Nothing, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCF(sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            ' Like InsertCF, but it forwards an optional parameter object for Dapper to bind.
            banco.Execute(sql, parametros, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts an entry with CODTAB fixed at 64 and stamps it with user, machine name and time.
    ''' Company, firm, year and month are concatenated as quoted literals. HVENDES receives the
    ''' QtdMes text.
    ''' </summary>
    Public Function InsertPagaRetroativo64(funcionario As FuncionarioEstagioProbatorio, codvendes As String, fvalor As Decimal, QtdMes As String) As Boolean
        Try
            ' Invariant culture keeps the timestamp's separators independent of the machine's
            ' regional settings.
            Dim data_Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            'Alterada em 12/05/2020 incluso a inclusao do movimento 
            banco.Execute("INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora ) VALUES ( '" & Empresa & "', '" & Firma & "', '" & Ano & "', '" & Mes & "', @Codigo, @Digito, @Codvendes, @QtdMes, '" & Replace(fvalor, ",", ".") & "', " & Movimento & ", 64, @Usuario, @Maquina, @Datahora )",
                           New With {.codigo = funcionario.Codigo, funcionario.Digito, .Codvendes = codvendes, .fvalor = fvalor, Movimento, QtdMes, Usuario, .Maquina = Environment.MachineName, .Datahora = data_Hora}, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir lançamento mensal do item: " & codvendes & " para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function InsertPagaRetroativo65(funcionario As Funcionario, codvendes As String, fvalor As Decimal, QtdMes As String) As Boolean
        Try
            Dim data_Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Same insert as InsertPagaRetroativo64 but with CODTAB 65. Replace turns the decimal
            ' into text and swaps a comma for a dot, so 1234,56 under a comma culture is written
            ' as '1234.56'.
            banco.Execute("INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora ) VALUES ( '" & Empresa & "', '" & Firma & "', '" & Ano & "', '" & Mes & "', @Codigo, @Digito, @Codvendes, @QtdMes, '" & Replace(fvalor, ",", ".") & "', " & Movimento & ", 65, @Usuario, @Maquina, @Datahora )",
                           New With {.codigo = funcionario.Codigo, funcionario.Digito, .Codvendes = codvendes, .fvalor = fvalor, Movimento, QtdMes, Usuario, .Maquina = Environment.MachineName, .Datahora = data_Hora}, Nothing, Nothing, Nothing)
            ' True only means the insert did not throw; the affected row count is not checked.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir lançamento mensal do item: " & codvendes & " para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function [Get](codigoFuncionario As Int32, codigoItem As Int32, Optional TodosMovimentos As Boolean = False) As LancamentoMensal
        Try
            If TodosMovimentos = False Then
                Return banco.Query(Of LancamentoMensal)("Select chapa as Funcionario, codvendes as Item from aftai10 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario and codvendes = @Item and movto = @Movimento",
                           New With {Empresa, Firma, Ano, Mes, .Funcionario = codigoFuncionario, .Item = codigoItem, Movimento}, Nothing, True, Nothing, Nothing).FirstOrDefault()
            End If
            Return banco.Query(Of LancamentoMensal)("Select chapa as Funcionario, codvendes as Item from aftai10 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario and codvendes = @Item",
                           New With {Empresa, Firma, Ano, Mes, .Funcionario = codigoFuncionario, .Item = codigoItem}, Nothing, True, Nothing, Nothing).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar lançamentos mensais do item: " & codigoItem & " para o funcionário: " & codigoFuncionario, MsgBoxStyle.Critical, "GetLancamentoMensal")
            Return Nothing
        End Try
    End Function
#Region "PreenchimentoFaltas"

    Public Function VerificaLancamento(codigo As Int32, CODVENDES As String)  'Modificado.: 22/03/2021
        Try
            ' The function has no declared return type, so it returns Object. On success that is a
            ' list of dynamic rows with all columns, from every movement. After an error it is the
            ' integer 0, and callers must handle both shapes.
            Dim verifica = banco.Query("SELECT * FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma  AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @CODVENDES", New With {empresa, firma, ano, mes, codigo, CODVENDES}, Nothing, True, Nothing, Nothing).ToList
            Return verifica
        Catch ex As Exception
            MsgBox("Erro ao verificar Lançamento!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    'Criado.:01/11/2018
    Public Function VerificaLancamentoFaltas(Codigo As Integer, Tipo As Integer, Digito As Integer, Item As Integer) As Integer
        Try
            ' Counts rows for the employee, digit and item in the context period and movement.
            ' Tipo does not take part in the filter. A result of 0 comes both from no match and
            ' from an error that was already shown to the user.
            Dim Count = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND DIGITO = @Digito AND CODVENDES = @Item AND MOVTO = @Movimento", New With {empresa, firma, ano, mes, codigo, digito, item, movimento}, Nothing, True, Nothing, Nothing).SingleOrDefault
            Return Count
        Catch ex As Exception
            MsgBox("Erro ao verificar Lançamento!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    'Metodos 16/10/2019 para gerar o Lote no Motor de Ferias

    Public Function InsertAdiantamento(nome As String, codigo As String, digito As String, CodigoItem As String, valorItem As Integer) As Boolean
        Try
            Dim data_Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Writes no HVENDES or CODTAB, and valorItem is an Integer stored in VALVENDES. The
            ' row count returned into Lote is not used, so True follows any run that does not
            ' throw.
            Dim Lote = banco.Execute("INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, MOVTO, CODVENDES, VALVENDES, Usuario, Maquina, Datahora) values (@Empresa, @Firma, @Ano, @Mes, @Codigo, @Digito, @Movimento, @CodigoItem, @ValorItem, @Usuario, @Maquina, @Datahora)", New With {Empresa, Firma, Ano, Mes, codigo, Digito, Movimento, CodigoItem, valorItem, Usuario, .Maquina = Environment.MachineName, .Datahora = data_Hora}, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir lançamento mensal para o funcionário: " & codigo & " - " & nome, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function DeleteFaltas(Codigo As Integer, Tipo As Integer, Ano1 As Integer, Mes1 As Integer) As Boolean
        Try
            ' Tipo 2 selects table code 27; any other value selects 55.
            Dim movto As Integer = IIf(Tipo = 2, 27, 55)
            ' Year and month come from Ano1 and Mes1, and the movement from context. Rows under
            ' the chosen table code are removed first.
            banco.Execute("DELETE FROM AFTAI10 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano1 & " AND MES = " & Mes1 & " AND CHAPA = " & Codigo & " AND MOVTO = " & Movimento & " AND CODTAB = " & movto & "", Nothing, Nothing, Nothing, Nothing)
            ' A second, separate statement also removes this employee's CODTAB 61 rows. If it
            ' fails, the first deletion still stands and the method returns False.
            banco.Execute("DELETE FROM AFTAI10 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano1 & " AND MES = " & Mes1 & " AND CHAPA = " & Codigo & " AND MOVTO = " & Movimento & " AND CODTAB = 61", Nothing, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar ", MsgBoxStyle.Critical, "DeleteFaltas")
            Return False
        End Try
    End Function
    Public Function DeleteSuspensao(Codigo As Integer, Digito As Integer, Ano As Integer, Mes As Integer, CODTAB As Integer) As Boolean
        Try
            ' The parameters Ano and Mes hide the context period, so the arguments decide the
            ' month. The movement is still the context Movimento, and the filter also includes the
            ' digit and the given table code.
            banco.Execute("DELETE FROM AFTAI10 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & Codigo & "  AND DIGITO = " & Digito & " AND MOVTO = " & Movimento & " AND CODTAB = " & CODTAB & "", Nothing, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar ", MsgBoxStyle.Critical, "DeleteSuspensao")
            Return False
        End Try
    End Function
    Public Function InsertFaltas(codigo As Integer, digito As Integer, Ano As Integer, Mes As Integer, CodigoItem As String, Dia As Decimal, Tipo As Integer) As Boolean

        Try
            Dim movto As Integer
            ' Tipo 2 is stored as CODTAB 27. Any other Tipo is stored as its own value, so Tipo 61
            ' gives CODTAB 61. The IIf inside this branch can only yield 27.
            If Tipo = 2 Then
                movto = IIf(Tipo = 2, 27, 55)
            Else
                movto = Tipo
            End If
            Dim data_Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Dia goes into HVENDES, and the parameters Ano and Mes supply the period. The
            ' computed code is bound as @Tipo through the tipo member.
            Dim fator = banco.Execute("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (@Empresa, @Firma, @Ano, @Mes, @CodigoItem, @Codigo, @Digito, @Dia, @Movimento, @Tipo, @Usuario, @Maquina, @Datahora)", New With {Empresa, Firma, Ano, Mes, codigoItem, Codigo, Digito, dia, Movimento, .tipo = movto, Usuario, .Maquina = Environment.MachineName, .Datahora = data_Hora}, Nothing, Nothing, Nothing)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir lançamento", MsgBoxStyle.Critical, "InsertFaltas")
            Return False
        End Try
    End Function

    Public Function UpdateFaltas(item As String, Codigo As Integer, Digito As Integer, dias As String, Ano As Integer, Mes As Integer, Tipo As Integer) As Boolean
        Try
            ' Uses the same mapping as DeleteFaltas: Tipo 2 gives 27, and anything else gives 55.
            Dim movto As Integer = IIf(Tipo = 2, 27, 55)
            Dim data_Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The column to set is named by item and wrapped in backticks with any embedded
            ' backtick doubled. For item "HVENDES" and Tipo 2 this gives SET `HVENDES` = @Dias ...
            ' AND CODTAB = 27, matched on the given year, month, employee and digit plus the
            ' context movement.
            banco.Execute("UPDATE AFTAI10 SET `" & item.Replace("`", "``") & "` = @Dias, Usuario = @Usuario, Maquina = @Maquina, Datahora = @Datahora WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & Codigo & " AND DIGITO = " & Digito & " AND MOVTO = " & Movimento & " AND CODTAB = " & movto, New With {.Dias = dias, Usuario, .Maquina = Environment.MachineName, .Datahora = data_Hora}, Nothing, Nothing, Nothing)

            Return True
        Catch ex As Exception
            ' Unlike the other handlers, this message includes the exception text.
            MsgBox("Erro ao atualizar lançamento: " & ex.Message, MsgBoxStyle.Critical, "UpdateFaltas")
            Return False
        End Try
    End Function
#End Region

End Class
