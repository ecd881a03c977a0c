' Works out and stores payroll calculation rows for the company, firm, year, month and movement
' held in [Shared]. DescontaAdiantamento nets one employee's advance amounts that carry INSS or
' RPPS incidence. It reads them from the annual calculations, the 13th-salary advances and, for
' complementary movements, the complementary advances. The write methods put single item rows into
' AFPAI12, AFPAI16 or AFPAI20 through Dapper, matched on the [Shared] period plus employee and
' item code, and BuscaSB lists the distinct item codes of table '01' for that same period. Each
' database method catches its own exceptions, shows a message box and returns False or Nothing
' instead of throwing.
Imports Dapper
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.Types

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' The result starts at zero and only moves by whole Calculo.Valor amounts, so an employee with
    ''' no matching rows gets 0, and the total can go negative when the subtractions outweigh the
    ''' additions.
    ''' </summary>
    Public Function DescontaAdiantamento(funcionarioAtual As Funcionario, itemList As List(Of Item)) As Decimal
        Dim result As Decimal = 0
        Dim listItemAdiantamentoSalario As List(Of Item) = New List(Of Item)
        Dim calculoAdiantamentoSalarioList As List(Of Calculo) = New List(Of Calculo)
        Dim itemAdiantamento As New Item

        ' Keeps the caller's items with table codes 04 (also stored as 4), 20, 21 or 23 and item
        ' code below 500; only these drive the first pass.
        listItemAdiantamentoSalario = itemList.Where(Function(x) (x.CodigoTabela = "04" Or x.CodigoTabela = "4" Or x.CodigoTabela = "20" Or x.CodigoTabela = "21" Or x.CodigoTabela = "23") And x.Codigo < 500).ToList
        calculoAdiantamentoSalarioList = New CalculoBusiness().GetCalculoAnual(funcionarioAtual.Codigo, Nothing)

        For Each i As Item In listItemAdiantamentoSalario
            ' A calculation counts only when both its item code and its table code match the
            ' filtered item, so the same item code under another table is ignored.
            For Each c As Calculo In calculoAdiantamentoSalarioList.Where(Function(x) x.Item = i.Codigo And x.CodigoTabela = i.CodigoTabela).ToList
                ' Incidence follows the employee's scheme: IncideINSS is checked for INSS
                ' employees and IncideRPPS for RPPS employees, case-insensitively against "S"; the
                ' c.Item < 500 test repeats the filter above.
                If ((UCase(i.IncideINSS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS) OrElse (UCase(i.IncideRPPS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS)) AndAlso (c.Item < 500) Then
                    result += c.Valor
                End If
            Next c
        Next i

        ' The second pass reuses the list variable for the 13th-salary advances, and each row's
        ' item is fetched from ItemBusiness by its code and month rather than taken from itemList.
        calculoAdiantamentoSalarioList = New CalculoBusiness().GetAdiantamentos13(funcionarioAtual.Codigo)

        For Each c As Calculo In calculoAdiantamentoSalarioList
            itemAdiantamento = New ItemBusiness().Get(c.Item, c.Mes)
            If ((UCase(itemAdiantamento.IncideINSS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS) OrElse (UCase(itemAdiantamento.IncideRPPS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS)) AndAlso (c.Item < 500) Then
                result += c.Valor
            Else
                ' An incident item numbered 500 or more is subtracted unless its table code is 13
                ' or 14, and non-incident items are skipped. Example: incident rows for item 120
                ' worth 300 and item 610 worth 50, outside tables 13/14, change the result by 300
                ' − 50 = 250.
                If ((UCase(itemAdiantamento.IncideINSS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS) OrElse (UCase(itemAdiantamento.IncideRPPS) = "S" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS)) AndAlso itemAdiantamento.CodigoTabela <> "13" AndAlso itemAdiantamento.CodigoTabela <> "14" Then
                    result -= c.Valor
                End If
            End If
        Next

        Dim movimentoComplementar As Business.MovimentoCadastro = New MovimentoCadastroBusiness().GetMovimento([Shared].Movimento)

        ' The complementary pass runs only when the current movement has a non-empty type whose
        ' first two characters are "06".
        If movimentoComplementar.Tipo IsNot Nothing AndAlso movimentoComplementar.Tipo <> "" Then
            If movimentoComplementar.Tipo.Substring(0, 2) = "06" Then

                Dim adiantamentoSalarioComplementarList As List(Of Calculo) = New CalculoBusiness().GetAdiantamentos13Complementar(funcionarioAtual.Codigo)
                For Each c As Calculo In adiantamentoSalarioComplementarList
                    ' Unlike the pass above, here the item is looked up in itemList by code alone,
                    ' only INSS incidence is tested (never RPPS), and zero-valued rows neither add
                    ' nor subtract.
                    itemAdiantamento = (From x As Item In itemList Where x.Codigo = c.Item).FirstOrDefault
                    If (c.Item < 500 And UCase(itemAdiantamento.IncideINSS) = "S") And c.Valor <> 0 Then
                        result += c.Valor
                    Else
                        If (c.Valor <> 0 And UCase(itemAdiantamento.IncideINSS) = "S" And itemAdiantamento.CodigoTabela <> "13" And itemAdiantamento.CodigoTabela <> "14") Then
                            result -= c.Valor
                        End If
                    End If

                Next

            End If
        End If

        Return result

    End Function

    ''' <summary>
    ''' Inserts one AFPAI12 row for the [Shared] period and movement. It stores the employee's code
    ''' and digit, the item's code and table code, and the given hours, value and IRRF bracket; a
    ''' Nothing hours or bracket goes in as NULL.
    ''' </summary>
    Function Insert(funcionario As Funcionario, item As Item, horas As Decimal?, valor As Decimal, fxirrf As Decimal?) As Boolean
        Try
            Dim sql As String = "insert into AFPAI12 (codemp, codfirma, ano, mes, movto, chapa, digito, codvendes, hvendes, valvendes, fxirrf, codtab) " +
                                "VALUES ( @Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor, @FaixaIRRF, @CodigoTabela)"

            Dim result As Integer = Me.banco.Execute(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, funcionario.Digito, .Item = item.Codigo, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf, item.CodigoTabela})

            ' Execute returns the affected row count, and using the Integer in If turns any
            ' nonzero count into True.
            If result Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' The exception itself is dropped; the user sees only the employee and item
            ' identification, and the caller gets False.
            MsgBox("Erro ao inserir calculo mensal para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & ", item: " & item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes to AFPAI16 like Insert13, but the item arrives as a bare code and the stored table
    ''' code is always 41 instead of an item's own code.
    ''' </summary>
    Function Insert13_Moncoes(funcionario As Funcionario, item As Integer, horas As Decimal?, valor As Decimal, fxirrf As Decimal?) As Boolean
        Try
            Dim sql As String = "insert into AFPAI16 (codemp,codfirma,ano,mes,movto,chapa,digito,codvendes,hvendes,valvendes,fxirrf,codtab) " +
                                "VALUES (@Empresa,@Firma,@Ano,@Mes,@Movimento,@Funcionario,@Digito,@Item,@Horas,@Valor,@FaixaIRRF,@CodigoTabela)"

            Dim result As Integer = Me.banco.Execute(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, funcionario.Digito, .Item = item, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf, .CodigoTabela = 41})

            If result Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir calculo 13º para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & ", item: " & item & " ", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same column layout as Insert, but the row goes to AFPAI16, and the table code comes from the
    ''' item.
    ''' </summary>
    Function Insert13(funcionario As Funcionario, item As Item, horas As Decimal?, valor As Decimal, fxirrf As Decimal?) As Boolean
        Try
            Dim sql As String = "INSERT INTO AFPAI16 ( codemp, codfirma, ano, mes, movto, chapa, digito, codvendes, hvendes, valvendes, fxirrf, codtab ) " +
                                "VALUES (@Empresa,@Firma,@Ano,@Mes,@Movimento,@Funcionario,@Digito,@Item,@Horas,@Valor,@FaixaIRRF,@CodigoTabela)"

            Dim result As Integer = Me.banco.Execute(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, funcionario.Digito, .Item = item.Codigo, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf, item.CodigoTabela})

            If result Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir calculo 13º para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & ", item: " & item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The row is matched by period, movement, employee and item code only, so digito and codtab
    ''' are values to write, never part of the match.
    ''' </summary>
    Function Update(funcionario As Funcionario, item As Item, horas As Decimal?, valor As Decimal, fxirrf As Decimal?) As Boolean
        Try
            Dim result As Boolean

            ' When both horas and fxirrf are Nothing, only valvendes changes and hours, digit,
            ' bracket and table code keep their stored values. If either one has a value, the full
            ' statement runs, and the one left as Nothing overwrites its column with NULL.
            If Not horas.HasValue And Not fxirrf.HasValue Then
                Dim sql As String = "update AFPAI12 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item"

                ' The Boolean is True only when Execute reports a nonzero count, so a call that
                ' matches no row returns False without raising an error.
                result = Me.banco.Execute(sql, New With {funcionario.Digito, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf, item.CodigoTabela, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, .Item = item.Codigo}) <> 0
            Else
                Dim sqlH As String = "update AFPAI12 set digito = @Digito,hvendes = @Horas, valvendes = @Valor, fxirrf = @FaixaIRRF, codtab = @CodigoTabela where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item"
                result = Me.banco.Execute(sqlH, New With {funcionario.Digito, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf, item.CodigoTabela, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, .Item = item.Codigo}) <> 0
            End If

            Return result
        Catch ex As Exception
            MsgBox("Erro ao alterar calculo mensal para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & ", item: " & item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' tabela picks the target table, 12, 16 or 20; any other number runs no statement and returns
    ''' the default False. Only valvendes is rewritten.
    ''' </summary>
    Function UpdateValorTotal(funcionario As Funcionario, item As Integer, valor As Decimal, tabela As Integer) As Boolean
        Try
            Dim result As Boolean
            Dim sqlH As String

            If tabela = 12 Then
                sqlH = "update AFPAI12 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item"
                result = Me.banco.Execute(sqlH, New With {.Valor = valor, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, .Item = item}) <> 0
            ElseIf tabela = 16 Then
                sqlH = "update AFPAI16 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item"
                result = Me.banco.Execute(sqlH, New With {.Valor = valor, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, .Item = item}) <> 0
            ElseIf tabela = 20 Then
                sqlH = "update AFPAI20 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item"
                result = Me.banco.Execute(sqlH, New With {.Valor = valor, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = funcionario.Codigo, .Item = item}) <> 0
            End If

            Return result
        Catch ex As Exception
            MsgBox("Erro ao alterar Valor Total do Salário Base + Adicional Tempo Serviço para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & ", item: " & item, MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the distinct item codes of table '01' calculated for the [Shared] period, read from
    ''' the table chosen by tabela or, when auxilio names a benefit, from that benefit's table.
    ''' </summary>
    Public Function BuscaSB(tabela As Integer, Optional auxilio As String = "") As List(Of ItemSB)
        Try
            ' auxilio is compared exactly, so only the lowercase strings "maternidade" and
            ' "doenca" select the benefit queries; any other text falls through to the tabela
            ' branch.
            If auxilio = "maternidade" Then
                ' The WHERE test on a3.CODTAB discards rows with no AFPAI03 match, so this LEFT
                ' JOIN keeps only items whose AFPAI03 table code is '01', as an inner join would.
                ' The period values are concatenated straight into the SQL text.
                Return Me.banco.Query(Of ItemSB)("SELECT DISTINCT tba.CODVENDES As Item FROM tbsalarioMaternidade tba LEFT JOIN AFPAI03 a3 ON a3.CODEMP = tba.CODEMP AND a3.CODFIRMA = tba.CODFIRMA AND a3.ANO = tba.ANO AND a3.mes = tba.MES AND a3.CODVENDES = tba.CODVENDES WHERE tba.CODEMP = " & [Shared].Empresa & " AND tba.CODFIRMA = " & [Shared].Firma & " AND tba.ANO = " & [Shared].Ano & " AND tba.MES = " & [Shared].Mes & " AND a3.CODTAB = '01'").ToList
            ElseIf auxilio = "doenca" Then
                Return Me.banco.Query(Of ItemSB)("SELECT DISTINCT tba.CODVENDES As Item FROM TbAuxilioDoenca tba LEFT JOIN AFPAI03 a3 ON a3.CODEMP = tba.CODEMP AND a3.CODFIRMA = tba.CODFIRMA AND a3.ANO = tba.ANO AND a3.mes = tba.MES AND a3.CODVENDES = tba.CODVENDES WHERE tba.CODEMP = " & [Shared].Empresa & " AND tba.CODFIRMA = " & [Shared].Firma & " AND tba.ANO = " & [Shared].Ano & " AND tba.MES = " & [Shared].Mes & " AND a3.CODTAB = '01'").ToList
            Else
                If tabela = 12 Then
                    ' The result is restricted to the current company, firm, year and month but
                    ' not to a movement or employee, so it lists every item of table '01'
                    ' calculated in that period.
                    Return Me.banco.Query(Of ItemSB)("SELECT DISTINCT CODVENDES As Item FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CodTab = '01'").ToList
                ElseIf tabela = 16 Then
                    Return Me.banco.Query(Of ItemSB)("SELECT DISTINCT CODVENDES As Item FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CodTab = '01'").ToList
                ElseIf tabela = 20 Then
                    Return Me.banco.Query(Of ItemSB)("SELECT DISTINCT CODVENDES As Item FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CodTab = '01'").ToList
                Else
                    ' An unknown tabela returns Nothing, the same as the error path, so callers
                    ' must test for Nothing before using the list.
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("Erro ao verificar se existe item de salário base calculado", MsgBoxStyle.Critical, "BuscaSB")
            Return Nothing
        End Try
    End Function

End Class
