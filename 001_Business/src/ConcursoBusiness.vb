' Stores, loads and navigates CONCURSO rows through Dapper on the inherited banco connection.
' Every statement is limited to the current Empresa and Firma. GetFirst, GetPrevious and GetNext
' step through the rows by ID, while GetLast and List order them by ANO. Read methods that fail
' show a message box and return Nothing. Write methods return False on failure and True otherwise,
' whether or not any row was affected. VerificaTabelaConcurso and AlteraTableConcurso check that
' the table can be queried and add three columns to it.
Imports Dapper
Imports DevExpress.XtraEditors

Public Class ConcursoBusiness
    Inherits Connection

    Public Function VerificaTabelaConcurso() As Boolean
        Try
            ' The count itself is discarded. The result depends only on whether the statement
            ' runs, so a missing table or CODEMP/CODFIRMA column gives False.
            Dim x = banco.Query(Of Integer)("SELECT COUNT(*) FROM CONCURSO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False

        End Try
    End Function

    Public Function AlteraTableConcurso() As Boolean
        Try
            Dim strQuery As String
            ' On MySQL a second run fails because the columns already exist, so a repeat call
            ' returns False without changing the table.
            strQuery = "ALTER TABLE CONCURSO ADD IDAtosNormativoProrrogado INT, IDAtosNormativo INT,LeiProrrogado nvarchar(255)"
            Dim x As Integer
            x = banco.Execute(strQuery)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetConcurso(ID As Integer) As Concurso
        Try
             ' FirstOrDefault yields Nothing when no row matches. Callers therefore get Nothing
             ' both for a missing ID and for a failed query, and only the failure shows the
             ' dialog.
             Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID = @ID ORDER BY ANO DESC", New With {.empresa = Empresa, .firma = Firma, ID}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetDescricaoConcurso(ID As Integer) As Concurso
        Try
            ' Only ANO, NUMERO and DESCRICAO are selected, so every other property of the returned
            ' object keeps its default value.
            Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ANO, NUMERO, DESCRICAO FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID = @ID", New With {.empresa = Empresa, .firma = Firma, ID}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Here "last" means the row with the highest ANO and, within that year, the highest ID. It can
    ''' therefore differ from the end that GetNext reaches.
    ''' </summary>
    Public Function GetLast() As Concurso
        Try
            Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY ANO DESC, ID DESC", New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Concurso)

        Dim lista As List(Of Concurso)

        Try
            ' Rows within the same ANO come back in no order fixed by the query. No rows gives an
            ' empty list, while a failure gives Nothing and shows no message.
            lista = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY ANO DESC", New With {.empresa = Empresa, .firma = Firma}).ToList()
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(concurso As Concurso) As Boolean
        Dim strQuery As String
        Try
            ' Empresa and Firma are placed directly into the SQL text, and every other value is
            ' bound by name from the concurso properties. ID is not in the column list, so the
            ' caller's ID value is not stored.
            strQuery = "INSERT INTO CONCURSO(CODEMP, CODFIRMA, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao) VALUES (" & Empresa & "," & Firma & ", @ANO, @NUMERO, @DESCRICAO, @TIPO, @DATA, @HOMOLOGADO, @VALIDADE, @QTDE_PROVAS, @OBSERVACAO, @PRESIDENTE, @LEI, @LeiProrrogado, @ProrrogadoData, @IDAtosNormativo, @IDAtosNormativoProrrogado, @CodigoResponsavelHomologacao, @VagasEspeciaisAfro, @VagasEspeciaisDef, @CodigoFatorArredondamento, @DataPublicacaoEdital, @MeioPublicacaoEdital, @PermiteAtribPontoTitulo, @DataPublicacaoListaClassificacao, @DataAtoHomologacaoConcurso, @DataValidadeInicial, @DataPublicacaoHomologacao)"
            Dim x As Integer
            x = banco.Execute(strQuery, concurso)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(concurso As Concurso) As Boolean
        Dim strQuery As String

        Try
            ' ANO and ID are used to find the row, not to change it, so ANO cannot be edited here.
            ' If concurso.ANO is 2023 but the stored row has 2024, no row changes and the method
            ' still returns True.
            strQuery = "UPDATE CONCURSO SET NUMERO = @NUMERO, DESCRICAO = @DESCRICAO, TIPO = @TIPO, DATA = @DATA, HOMOLOGADO = @HOMOLOGADO, VALIDADE = @VALIDADE, QTDE_PROVAS = @QTDE_PROVAS, OBSERVACAO = @OBSERVACAO, PRESIDENTE = @PRESIDENTE, LEI = @LEI, LeiProrrogado = @LeiProrrogado, ProrrogadoData = @ProrrogadoData, IDAtosNormativo = @IDAtosNormativo, IDAtosNormativoProrrogado = @IDAtosNormativoProrrogado, CodigoResponsavelHomologacao = @CodigoResponsavelHomologacao, VagasEspeciaisAfro = @VagasEspeciaisAfro, VagasEspeciaisDef = @VagasEspeciaisDef, CodigoFatorArredondamento = @CodigoFatorArredondamento, DataPublicacaoEdital = @DataPublicacaoEdital, MeioPublicacaoEdital = @MeioPublicacaoEdital, PermiteAtribPontoTitulo = @PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao = @DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso = @DataAtoHomologacaoConcurso, DataValidadeInicial = @DataValidadeInicial, DataPublicacaoHomologacao = @DataPublicacaoHomologacao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = @ANO AND ID = @ID"
            Dim x As Integer = banco.Execute(strQuery, concurso)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(concurso As Concurso) As Boolean

        Dim strQuery As String

        Try
            ' A row is deleted only when ANO, NUMERO and ID all match. If any one differs, nothing
            ' is removed and the method still returns True.
            strQuery = "DELETE FROM CONCURSO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = @ANO AND NUMERO = @NUMERO AND ID = @ID"
            Dim x As Integer = banco.Execute(strQuery, concurso)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GetFirst() As Concurso
        Try
            ' "First" means the lowest ID, regardless of ANO.
            Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY ID ASC", New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(ID As Integer) As Concurso
        Try
            ' Takes the largest ID below the given one. With IDs 3, 7 and 12, GetPrevious(7)
            ' returns 3 and GetPrevious(3) returns Nothing, which marks the start.
            Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID < @ID ORDER BY ID DESC", New With {.empresa = Empresa, .firma = Firma, ID}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ID As Integer) As Concurso
        Try
            ' Takes the smallest ID above the given one. With IDs 3, 7 and 12, GetNext(7) returns
            ' 12 and GetNext(12) returns Nothing, so this end follows ID order rather than the ANO
            ' order GetLast uses.
            Dim Concurso As Concurso = banco.Query(Of Concurso)("SELECT ID, ANO, NUMERO, DESCRICAO, TIPO, DATA, HOMOLOGADO, VALIDADE, QTDE_PROVAS, OBSERVACAO, PRESIDENTE, LEI, LeiProrrogado, ProrrogadoData, IDAtosNormativo, IDAtosNormativoProrrogado, CodigoResponsavelHomologacao, VagasEspeciaisAfro, VagasEspeciaisDef, CodigoFatorArredondamento, DataPublicacaoEdital, MeioPublicacaoEdital, PermiteAtribPontoTitulo, DataPublicacaoListaClassificacao, DataAtoHomologacaoConcurso, DataValidadeInicial, DataPublicacaoHomologacao FROM CONCURSO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID > @ID ORDER BY ID ASC", New With {.empresa = Empresa, .firma = Firma, ID}).FirstOrDefault
            Return Concurso
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaNumero(Numero As Integer, tipo As String) As Integer
        Try
            ' Counts rows with the same number and type in the year held in Ano, which is not a
            ' parameter of this method. Only tipo is bound; Numero and Ano go into the SQL text.
            ' On failure Return Nothing in an Integer function yields 0, the same result as
            ' finding no match.
            Dim Concurso As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM CONCURSO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND NUMERO = " & Numero & " AND TIPO = @TIPO", New With {.TIPO = tipo}).SingleOrDefault()
            Return Concurso
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
