' Reads and writes the calculation bases kept per employee (chapa) for a payroll movement, using
' Dapper queries on the banco connection. Item lists come from five source tables, each joined to
' AFPAI03 for its description. Base values live in BasesItem and income-tax bases in BasesItemIR,
' whose row ID links dependant lines in BasesItemIRDependente. Empresa, Firma, Movimento and
' Usuario, and in several methods Ano and Mes, are not parameters but come from the surrounding
' object, so they must hold the right values before these calls. Every method catches its own
' exceptions and returns Nothing, False, 0 or 1 instead, most after showing a message box, so
' callers have to test the result.
Imports Dapper

''' <summary>
''' banco and the scope values Empresa, Firma, Movimento and Usuario are not declared in this class,
''' so they resolve through the Connection base type or an imported module.
''' </summary>
Public Class BasesItemBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the TbSalarioMaternidade rows of one employee (CHAPA = codigo) with item code, value
    ''' and hours, taking DesRes from the AFPAI03 row with the same company, firm, year, month and
    ''' item code. The inner join drops any item that has no AFPAI03 row for that month. The Ano and
    ''' Mes parameters shadow any outer values, while the movement type comes from Movimento. An
    ''' empty list means no rows; Nothing means the query failed.
    ''' </summary>
    Public Function VerificaSalarioMaternidade(codigo As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            ' Dapper binds each @name to the anonymous object's property of the same name, so
            ' renaming a variable inside New With renames the parameter and the SQL must change
            ' with it.
            Dim therapis = banco.Query(Of BasesItem)("SELECT " & _
                                                "S.CODVENDES AS Item, " & _
                                                "S.VALVENDES AS Valor, " & _
                                                "S.HVENDES AS Horas, " & _
                                                "A3.DesRes AS Descricao " & _
                                                "FROM TbSalarioMaternidade S " & _
                                                "INNER JOIN AFPAI03 A3 " & _
                                                "ON A3.CODEMP = S.CODEMP AND A3.CODFIRMA = S.CODFIRMA AND A3.ANO = S.ANO AND A3.MES = S.MES AND A3.CODVENDES = S.CODVENDES " & _
                                                "WHERE S.CODEMP = @Empresa AND S.CODFIRMA = @Firma AND S.ANO = @Ano AND S.MES = @Mes AND S.CHAPA = @Codigo AND S.MOVTO = @Movimento ORDER BY S.CODVENDES", New With {Empresa, Firma, Ano, Mes, Movimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            ' On any failure the error is shown and Nothing is returned, not an empty list, so
            ' callers that loop over the result must test for Nothing first.
            MsgBox("Erro ao listas salário maternidade!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query shape as VerificaSalarioMaternidade, run over TbAuxilioDoenca: item code, value
    ''' and hours per employee for the month and movement, with the AFPAI03 description, and items
    ''' lacking an AFPAI03 row left out by the inner join.
    ''' </summary>
    Public Function VerificaAuxilioDoenca(codigo As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT " & _
                                                "A.CODVENDES AS Item, " & _
                                                "A.VALVENDES AS Valor, " & _
                                                "A.HVENDES AS Horas, " & _
                                                "A3.DesRes AS Descricao " & _
                                                "FROM TbAuxilioDoenca A " & _
                                                "INNER JOIN AFPAI03 A3 " & _
                                                "ON A3.CODEMP = A.CODEMP AND A3.CODFIRMA = A.CODFIRMA AND A3.ANO = A.ANO AND A3.MES = A.MES AND A3.CODVENDES = A.CODVENDES " & _
                                                "WHERE A.CODEMP = @Empresa AND A.CODFIRMA = @Firma AND A.ANO = @Ano AND A.MES = @Mes AND A.CHAPA = @Codigo AND A.MOVTO = @Movimento ORDER BY A.CODVENDES", New With {Empresa, Firma, Ano, Mes, Movimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Auxilio Doença!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query shape as VerificaSalarioMaternidade, run over TbMediaLP, with the same join rule
    ''' and the same Nothing-on-failure result.
    ''' </summary>
    Public Function VerificaMediaLP(codigo As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT " & _
                                                "M.CODVENDES AS Item, " & _
                                                "M.VALVENDES AS Valor, " & _
                                                "M.HVENDES AS Horas, " & _
                                                "A3.DesRes AS Descricao " & _
                                                "FROM TbMediaLP M " & _
                                                "INNER JOIN AFPAI03 A3 " & _
                                                "ON A3.CODEMP = M.CODEMP AND A3.CODFIRMA = M.CODFIRMA AND A3.ANO = M.ANO AND A3.MES = M.MES AND A3.CODVENDES = M.CODVENDES " & _
                                                "WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.CHAPA = @Codigo AND M.MOVTO = @Movimento ORDER BY M.CODVENDES", New With {Empresa, Firma, Ano, Mes, Movimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas MediaLP !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query shape as VerificaSalarioMaternidade, run over TbMediaFerias, sorted by item code.
    ''' </summary>
    Public Function VerificaMediaFerias(codigo As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT " & _
                                                "MF.CODVENDES AS Item, " & _
                                                "MF.VALVENDES AS Valor, " & _
                                                "MF.HVENDES AS Horas, " & _
                                                "A3.DesRes AS Descricao " & _
                                                "FROM TbMediaFerias MF " & _
                                                "INNER JOIN AFPAI03 A3 " & _
                                                "ON A3.CODEMP = MF.CODEMP AND A3.CODFIRMA = MF.CODFIRMA AND A3.ANO = MF.ANO AND A3.MES = MF.MES AND A3.CODVENDES = MF.CODVENDES " & _
                                                "WHERE MF.CODEMP = @Empresa AND MF.CODFIRMA = @Firma AND MF.ANO = @Ano AND MF.MES = @Mes AND MF.CHAPA = @Codigo AND MF.MOVTO = @Movimento ORDER BY MF.CODVENDES", New With {Empresa, Firma, Ano, Mes, Movimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Media Ferias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Same query shape as VerificaSalarioMaternidade, run over TbSalarioProMaternidade, with the
    ''' same join and filter columns.
    ''' </summary>
    Public Function VerificaSalarioProMaternidade(codigo As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT " & _
                                                    "S.CODVENDES AS Item, " & _
                                                    "S.VALVENDES AS Valor, " & _
                                                    "S.HVENDES AS Horas, " & _
                                                    "A3.DesRes AS Descricao " & _
                                                    "FROM TbSalarioProMaternidade S " & _
                                                    "INNER JOIN AFPAI03 A3 " & _
                                                    "ON A3.CODEMP = S.CODEMP AND A3.CODFIRMA = S.CODFIRMA AND A3.ANO = S.ANO AND A3.MES = S.MES AND A3.CODVENDES = S.CODVENDES " & _
                                                    "WHERE S.CODEMP = @Empresa AND S.CODFIRMA = @Firma AND S.ANO = @Ano AND S.MES = @Mes AND S.CHAPA = @Codigo AND S.MOVTO = @Movimento ORDER BY S.CODVENDES", New With {Empresa, Firma, Ano, Mes, Movimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Media Ferias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Reads the stored income-tax figures of one item for one employee and movement. Columns are
    ''' renamed to the BasesItem properties they fill (Desconto65 to Desconto65Anos, DedDep to
    ''' DeducaoDependente), the rest map by name, and unselected properties stay at their defaults.
    ''' These are the columns InserirBasesItemIR writes, read back under their stored names:
    ''' Aliquota holds its FXIRRF argument and ValorIR its Total argument. The item code is a string
    ''' here, matched against Codvendes.
    ''' </summary>
    Public Function VerificaBasesItemCalculoIRRF(codigo As Integer, IdMovimento As Integer, item As String, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT Desconto65 as Desconto65Anos, DedDep as DeducaoDependente, Aliquota, Deducao, ValorIR, QtdDependente, valorPrevidencia, BaseIR, DescontoSimp,DeducaoLei15270 FROM BasesItemIR " & _
                                                     "WHERE Codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND IdMovimento = @IdMovimento AND chapa = @Codigo AND Codvendes = @Item ORDER BY codvendes", New With {Empresa, Firma, Ano, Mes, IdMovimento, codigo, item}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Bases do Item Calculo IRRF!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only Desconto65, as Desconto65Anos, from every BasesItemIR row of the employee and
    ''' movement. CodVendes is not filtered, so there is one entry per item row, in item-code order.
    ''' All other BasesItem fields stay at their defaults.
    ''' </summary>
    Public Function VerificaBasesItemDesconto65(codigo As Integer, IdMovimento As Integer, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT Desconto65 as Desconto65Anos FROM BasesItemIR " & _
                                                     "WHERE Codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND IdMovimento = @IdMovimento AND chapa = @Codigo " & _
                                                     "ORDER BY codvendes", New With {Empresa, Firma, Ano, Mes, IdMovimento, codigo}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Bases do Item Calculo IRRF!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the base rows of one item from BasesItem, ordered by BaseItem; these are the rows
    ''' InserirBasesItem writes from Itembase, Horas and Valor. Unlike GetBasesItem and
    ''' DeleteBasesItem, it also filters by company, firm, year and month.
    ''' </summary>
    Public Function VerificaBasesItem(codigo As Integer, IdMovimento As Integer, item As String, Ano As Integer, Mes As Integer) As List(Of BasesItem)
        Try
            ' Only the three base columns are selected, so every other property of the returned
            ' BasesItem objects keeps its default value.
            Dim therapis = banco.Query(Of BasesItem)("SELECT BaseItem, BaseValor, BaseHoras FROM BasesItem " & _
                                                     "WHERE Codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND IdMovimento = @IdMovimento AND chapa = @Codigo AND Codvendes = @Item ORDER BY BaseItem", New With {Empresa, Firma, Ano, Mes, IdMovimento, codigo, item}).ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao listas Bases do Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the MOVIMENTO row for the current company, firm and Movimento in the given year, month
    ''' and calculation type. With no declared return type and the untyped Query, the result is the
    ''' first matching dynamic row (read its ID member) or Nothing when none matches. With several
    ''' matches and no ORDER BY, which row comes first is not fixed.
    ''' </summary>
    Public Function VerificaMovimentoIdMov(TipoCalculo As Integer, Ano As Integer, Mes As Integer)
        Try
            Dim therapis = banco.Query("SELECT ID FROM MOVIMENTO where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and idtipocalculo = @TipoCalculo", New With {Empresa, Firma, Ano, Mes, Movimento, TipoCalculo}).FirstOrDefault
            Return therapis
        Catch ex As Exception
            ' Here a failure is not reported: it returns Nothing just as when no movement exists,
            ' so the two cases can't be told apart.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the BasesItem rows matching movement, employee, item and base item, the same four
    ''' keys DeleteBasesItem deletes by. Company, firm, year and month are not part of the match.
    ''' </summary>
    Public Function GetBasesItem(idmovimento As Integer, chapa As Integer, ItemCodigo As Integer, Itembase As Integer) As Integer
        Try
            ' Select * brings every matching row to the client and Count is taken over them in
            ' memory, so the number equals a server-side COUNT(*) on the same filter.
            Dim therapis = banco.Query("Select * From BasesItem where IdMovimento = @IdMovimento and Chapa = @Funcionario and CodVendes = @Item and BaseItem = @BaseItem", New With {.IdMovimento = idmovimento, .Funcionario = chapa, .Item = ItemCodigo, .BaseItem = Itembase}).Count
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao contar BasesItem", MsgBoxStyle.Information, "GetBasesItem")
            ' Returns 0 on failure, the same value as "no row", so an error reads as absence.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Removes the BasesItem rows with these four keys. True only means the statement ran; the
    ''' affected-row count from Execute is kept in therapis but not checked, so deleting nothing
    ''' still returns True.
    ''' </summary>
    Public Function DeleteBasesItem(idmovimento As Integer, chapa As Integer, ItemCodigo As Integer, Itembase As Integer) As Boolean
        Try
            ' The values are spliced into the SQL text instead of bound. All four are Integer, so
            ' they render as plain digits, with a minus sign if negative.
            Dim therapis = banco.Execute("Delete FROM BasesItem WHERE idmovimento = " & idmovimento & " and chapa = " & chapa & " and CodVendes =" & ItemCodigo & " and BaseItem = " & Itembase)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar base item!", MsgBoxStyle.Information, "DeleteBasesItem")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds one BasesItem row under the current company, firm, year and month (Ano and Mes are not
    ''' parameters here), recording the machine name, Usuario and the current time. It does not look
    ''' for an existing row with the same keys; GetBasesItem gives that count.
    ''' </summary>
    Public Function InserirBasesItem(idmovimento As Integer, chapa As Integer, ItemCodigo As Integer, Itembase As Integer, Horas As Decimal, Valor As Decimal) As Boolean
        Try
            ' DataHora is built from the local clock as ISO 8601 text, which the server reads the
            ' same under any date format and which does not follow the machine's regional settings.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            ' Two arguments travel under other names: chapa is sent as @Funcionario and
            ' idmovimento as @IdMovimento, so the names in New With must stay in step with the
            ' VALUES list.
            Dim therapis = banco.Execute("INSERT INTO BasesItem ( Codemp, Codfirma, Ano, Mes, Chapa, IdMovimento, CodVendes, BaseItem, BaseHoras, BaseValor, Maquina, Usuario, Datahora ) " & _
                                         "VALUES ( @Empresa, @Firma, @Ano, @Mes, @Funcionario, @IdMovimento, @ItemCodigo, @Itembase, @Horas, @Valor, @Maquina, @Usuario, @DataHora)", New With {Empresa, Firma, Ano, Mes, .Funcionario = chapa, .IdMovimento = idmovimento, ItemCodigo, Itembase, Horas, Valor, .Maquina = Environment.MachineName, Usuario, DataHora})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item!", MsgBoxStyle.Information, "InserirBasesItem")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds one BasesItemIr row with the income-tax figures of an item, using the outer Ano and Mes
    ''' for year and month. MolestiaGrave is optional and defaults to 0. Passing Nothing explicitly
    ''' stores NULL, since Dapper sends a null nullable as DBNull.
    ''' </summary>
    Public Function InserirBasesItemIR(idmovimento As Integer, chapa As Integer, ItemCodigo As Integer, BaseValorIR As Decimal, FXIRRF As Decimal, deducao As Decimal, desconto65 As Decimal, prev As Decimal, qtd As Integer, DedDep As Decimal, Total As Decimal, descontoSimp As Decimal, DeducaoLei15270 As Decimal, Optional MolestiaGrave As Decimal? = 0) As Boolean
        Try
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Several arguments land in columns of other names through the renamed properties in
            ' New With: FXIRRF goes to Aliquota, prev to ValorPrevidencia, qtd to QtdDependente,
            ' Total to ValorIr and BaseValorIR to BaseIR.
            Dim therapis = banco.Execute("INSERT INTO " & _
                                             "BasesItemIr " & _
                                             "( " & _
                                             "Codemp, " & _
                                             "Codfirma, " & _
                                             "Ano, " & _
                                             "Mes, " & _
                                             "chapa, " & _
                                             "IdMovimento, " & _
                                             "CodVendes, " & _
                                             "BaseIR, " & _
                                             "Aliquota, " & _
                                             "Deducao, " & _
                                             "Desconto65, " & _
                                             "ValorPrevidencia, " & _
                                             "QtdDependente, " & _
                                             "DedDep, " & _
                                             "ValorIr, " & _
                                             "Maquina, " & _
                                             "Usuario, " & _
                                             "DataHora, " & _
                                             "DescontoSimp, " & _
                                             "DeducaoLei15270, " & _
                                             "MolestiaGrave" & _
                                             ") " & _
                                             "VALUES " & _
                                             "( " & _
                                             "@Empresa, " & _
                                              "@Firma, " & _
                                              "@Ano, " & _
                                              "@Mes, " & _
                                              "@Chapa, " & _
                                              "@Idmovimento, " & _
                                              "@ItemCodigo, " & _
                                              "@BaseValorIr, " & _
                                              "@Aliquota, " & _
                                              "@Deducao, " & _
                                              "@Desconto65, " & _
                                              "@ValorPrev, " & _
                                              "@Qtd, " & _
                                              "@DedDep, " & _
                                              "@Total, " & _
                                              "@Maquina, " & _
                                              "@Usuario, " & _
                                              "@DataHora, " & _
                                              "@DescontoSimp, " & _
                                              "@DeducaoLei15270, " & _
                                              "@MolestiaGrave" & _
                                              ")", New With {Empresa, Firma, Ano, Mes, .Chapa = chapa, .Idmovimento = idmovimento, ItemCodigo, BaseValorIR, .Aliquota = FXIRRF, .Deducao = deducao, .Desconto65 = desconto65, .ValorPrev = prev, .Qtd = qtd, DedDep, Total, .Maquina = Environment.MachineName, Usuario, DataHora, .DescontoSimp = descontoSimp, DeducaoLei15270, MolestiaGrave})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIR")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same insert as InserirBasesItemIR, with three differences. Year and month are explicit
    ''' arguments that shadow the outer Ano and Mes. MolestiaGrave is required. A failure only
    ''' returns False with no message box, so the caller alone decides how to report it.
    ''' </summary>
    Public Function InserirManutencaoBasesItemIR(idmovimento As Integer, chapa As Integer, ItemCodigo As Integer, BaseValorIR As Decimal, FXIRRF As Decimal, deducao As Decimal, desconto65 As Decimal, prev As Decimal, qtd As Integer, DedDep As Decimal, Total As Decimal, descontoSimp As Decimal, DeducaoLei15270 As Decimal, MolestiaGrave As Decimal, Ano As Integer, Mes As Integer) As Boolean
        Try
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The column list and parameter mapping repeat InserirBasesItemIR, so a column added
            ' to one statement must be added to the other by hand.
            Dim therapis = banco.Execute("INSERT INTO " & _
                                             "BasesItemIr " & _
                                             "( " & _
                                             "Codemp, " & _
                                             "Codfirma, " & _
                                             "Ano, " & _
                                             "Mes, " & _
                                             "chapa, " & _
                                             "IdMovimento, " & _
                                             "CodVendes, " & _
                                             "BaseIR, " & _
                                             "Aliquota, " & _
                                             "Deducao, " & _
                                             "Desconto65, " & _
                                             "ValorPrevidencia, " & _
                                             "QtdDependente, " & _
                                             "DedDep, " & _
                                             "ValorIr, " & _
                                             "Maquina, " & _
                                             "Usuario, " & _
                                             "DataHora, " & _
                                             "DescontoSimp, " & _
                                             "DeducaoLei15270, " & _
                                             "MolestiaGrave" & _
                                             ") " & _
                                             "VALUES " & _
                                             "( " & _
                                             "@Empresa, " & _
                                              "@Firma, " & _
                                              "@Ano, " & _
                                              "@Mes, " & _
                                              "@Chapa, " & _
                                              "@Idmovimento, " & _
                                              "@ItemCodigo, " & _
                                              "@BaseValorIr, " & _
                                              "@Aliquota, " & _
                                              "@Deducao, " & _
                                              "@Desconto65, " & _
                                              "@ValorPrev, " & _
                                              "@Qtd, " & _
                                              "@DedDep, " & _
                                              "@Total, " & _
                                              "@Maquina, " & _
                                              "@Usuario, " & _
                                              "@DataHora, " & _
                                              "@DescontoSimp, " & _
                                              "@DeducaoLei15270, " & _
                                              "@MolestiaGrave" & _
                                              ")", New With {Empresa, Firma, Ano, Mes, .Chapa = chapa, .Idmovimento = idmovimento, ItemCodigo, BaseValorIR, .Aliquota = FXIRRF, .Deducao = deducao, .Desconto65 = desconto65, .ValorPrev = prev, .Qtd = qtd, DedDep, Total, .Maquina = Environment.MachineName, Usuario, DataHora, .DescontoSimp = descontoSimp, DeducaoLei15270, MolestiaGrave})
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets Desconto65 on every BasesItemIR row of the employee and movement for the outer year and
    ''' month. CodVendes is not in the filter, so all of that employee's item rows receive the same
    ''' value. True means the statement ran, even when no row matched.
    ''' </summary>
    Public Function UpDateBasesItemIRDesconto65(chapa As Integer, idmovimento As Integer, Desconto65 As Decimal) As Boolean
        Try
            Dim therapis = banco.Execute("UPDATE BasesItemIR SET Desconto65 = @Desconto65 WHERE CodEmp = @Empresa AND Codfirma = @Firma AND Ano = @Ano AND Mes = @Mes AND Chapa = @Chapa AND IdMovimento = @Idmovimento", New With {Empresa, Firma, Ano, Mes, .Chapa = chapa, .Idmovimento = idmovimento, Desconto65})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "UpDateBasesItemIRDesconto65")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes the new dependant count on every BasesItemIR row of the employee and movement for the
    ''' given month, across all item codes.
    ''' </summary>
    Public Function UpDateBasesItemIRQuantidade(Ano As Integer, Mes As Integer, chapa As Integer, idmovimento As Integer, QtdDependente As Integer) As Boolean
        Try
            ' DedDep is set to the constant written in the SQL, whatever QtdDependente is passed,
            ' so changing that amount means editing this statement.
            Dim therapis = banco.Execute("UPDATE BasesItemIR SET QtdDependente  = @QtdDependente, DedDep = 189.5900 WHERE CodEmp = @Empresa AND Codfirma = @Firma AND Ano = @Ano AND Mes = @Mes AND Chapa = @Chapa AND IdMovimento = @Idmovimento", New With {Empresa, Firma, Ano, Mes, .Chapa = chapa, .Idmovimento = idmovimento, QtdDependente})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "UpDateBasesItemIR")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes MolestiaGrave on all BasesItemIR rows of the employee and movement for the given
    ''' month. Leaving the argument out stores 0; passing Nothing stores NULL.
    ''' </summary>
    Public Function UpDateBasesItemIR(Ano As Integer, Mes As Integer, chapa As Integer, idmovimento As Integer, Optional MolestiaGrave As Decimal? = 0) As Boolean
        Try
            Dim therapis = banco.Execute("UPDATE BasesItemIR SET MolestiaGrave = @MolestiaGrave WHERE CodEmp = @Empresa AND Codfirma = @Firma AND Ano = @Ano AND Mes = @Mes AND Chapa = @Chapa AND IdMovimento = @Idmovimento", New With {Empresa, Firma, Ano, Mes, .Chapa = chapa, .Idmovimento = idmovimento, MolestiaGrave})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "UpDateBasesItemIR")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the BasesItemIR row of one employee, movement and item as a BasesItem with only ID
    ''' filled. It returns Nothing when there is no such row or the query fails. Year and month are
    ''' the outer Ano and Mes.
    ''' </summary>
    Public Function VerificaIdBasesItemIR(codigo As Integer, IdMovimento As Integer, item As String) As BasesItem
        Try
            ' The integer keys are concatenated into the text, while the item code, a string, is
            ' the only value bound as a parameter (@Item).
            Dim therapis = banco.Query(Of BasesItem)("SELECT ID FROM BasesItemIR " & _
                                                     "WHERE CodEmp = " & Empresa & " AND Codfirma = " & Firma & " AND Ano = " & Ano & " AND Mes = " & Mes & " AND IdMovimento = " & IdMovimento & " AND Chapa = " & codigo & " AND CodVendes = @Item", New With {.Item = item}).FirstOrDefault
            ' FirstOrDefault keeps the first match if several rows share these keys. With no ORDER
            ' BY, which one is not fixed.
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao buscar o Id da BasesItemIR !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every BasesItemIR row of the movement for the given month whose QtdDependente is above
    ''' zero, returning ID, the item code as Item and the employee as Codigo. Rows without
    ''' dependants are skipped. The IDs are BasesItemIR row ids, the value
    ''' InserirBasesItemIRDependente and VerificaBasesItemIRDependente take as IdBasesItemIR.
    ''' </summary>
    Public Function VerificaIdBasesItemIRManutencao(IdMovimento As Integer, ano As Integer, mes As Integer) As List(Of BasesItem)
        Try
            Dim therapis = banco.Query(Of BasesItem)("SELECT ID, CodVendes AS Item, Chapa AS Codigo FROM BasesItemIR " & _
                                                     "WHERE CodEmp = " & Empresa & " AND Codfirma = " & Firma & " AND ANO = " & ano & " AND MES = " & mes & " AND IdMovimento = " & IdMovimento & " AND QtdDependente > 0").ToList
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao buscar o Id da BasesItemIR !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds one dependant line under a BasesItemIR row, storing the DedDep argument in the
    ''' VlrDeducao column. It does not check for duplicates; VerificaBasesItemIRDependente returns
    ''' how many lines already exist for the same pair.
    ''' </summary>
    Public Function InserirBasesItemIRDependente(IdBasesItemIR As Integer, IdApai08 As Integer, DedDep As Decimal) As Boolean
        Try
            Dim therapis = banco.Execute("INSERT INTO " & _
                                            "BasesItemIRDependente " & _
                                            "( " & _
                                            "IdBasesItemIR, " & _
                                            "IdApai08, " & _
                                            "VlrDeducao " & _
                                            ") " & _
                                            "VALUES " & _
                                            "( " & _
                                            "@IdBasesItemIR, " & _
                                             "@IdApai08, " & _
                                             "@VlrDeducao " & _
                                             ")", New With {IdBasesItemIR, IdApai08, .VlrDeducao = DedDep})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIRDependente")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the BasesItemIR rows for the employee, month and movement. COUNT(*) always yields
    ''' exactly one row, which is read as a string and turned into Integer on Return by implicit
    ''' conversion.
    ''' </summary>
    Public Function VerificaBasesItemIR(Codigo As Integer, Ano As Integer, Mes As Integer, IdMovimento As Integer) As Integer
        Try
            Dim therapis = banco.Query(Of String)("SELECT COUNT (*) FROM BasesItemIR WHERE CodEmp = @empresa AND Codfirma = @firma AND Ano = @Ano AND Mes = @Mes AND Chapa = @Codigo AND IdMovimento = @IdMovimento", New With {Empresa, Firma, Ano, Mes, Codigo, IdMovimento}).SingleOrDefault
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial Código!", MsgBoxStyle.Critical)
            ' A failure returns 1, not 0, so an error looks like "a row already exists" to any
            ' caller testing for a non-zero count.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts the dependant lines that already link this BasesItemIR id to this IdApai08, with both
    ''' ids concatenated into the text as integers. As in VerificaBasesItemIR, the count is read as
    ''' a string and returned as Integer.
    ''' </summary>
    Public Function VerificaBasesItemIRDependente(IdBasesItemIR As Integer, IdApai08 As Integer) As Integer
        Try
            Dim therapis = banco.Query(Of String)("SELECT COUNT (*) FROM BasesItemIRDependente WHERE IdBasesItemIR = " & IdBasesItemIR & " AND IdApai08 = " & IdApai08 & "").SingleOrDefault
            Return therapis
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial Código!", MsgBoxStyle.Critical)
            ' Failure again returns 1, which a caller testing for zero treats the same as an
            ' existing dependant line.
            Return 1
        End Try
    End Function

End Class
