Imports System.Data.SqlClient
Imports Dapper
Imports MySql.Data.MySqlClient
''' <summary>
''' Data access for the salary bands stored in AFPAI19. Nearly every query is scoped by the current
''' Empresa and Firma values, and most also by Ano and Mes, so one band code is unique only within a
''' company, firm and period. All calls go through Dapper's Query and Execute on banco. Failures
''' never reach the caller as exceptions. Depending on the method, they come back as False, Nothing
''' or 1, sometimes after a message box.
''' </summary>
Public Class FaixaSalarialBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns True whenever the COUNT query runs without raising an error, whatever the count is.
    ''' The result therefore shows whether AFPAI19 and its CODEMP and CODFIRMA columns can be
    ''' queried, not whether any rows exist.
    ''' </summary>
    Public Function VerificaTabelaAFPAI19() As Boolean
        Try
            Dim verificar = (From A In banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI19 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "")).FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the SalarioMinimo bit column that every full SELECT in this class reads. Until it
    ''' exists, those SELECTs fail and return Nothing. SQL Server rejects a second ALTER for a
    ''' column that already exists, so False covers both that case and a missing table.
    ''' </summary>
    Public Function AlteraTableAFPAI19() As Boolean
        Try
            banco.Execute("ALTER TABLE AFPAI19 ADD SalarioMinimo Bit")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "CRUD"
    ''' <summary>
    ''' Looks up one band of the current period, either by exact code or by code prefix when
    ''' usarLike is True. The aliases FAIXA AS CODIGO and PORC AS Porcentagem let Dapper fill the
    ''' FaixaSalarial properties by name. The columns of the result must match those properties.
    ''' </summary>
    Public Function GetFaixaSalarial(codigo As String, Optional usarLike As Boolean = False) As FaixaSalarial
        Try
            Dim ln As FaixaSalarial

            ' Exact match: returns the single band whose FAIXA equals codigo, or Nothing when none
            ' exists.
            If usarLike = False Then
                ln = (From A In banco.Query(Of FaixaSalarial)(
                       "SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FAIXAATIVA, Referencia, SalarioMinimo " &
                       "FROM AFPAI19 " &
                       "WHERE CODEMP = @EMPRESA " &
                       "AND CODFIRMA = @FIRMA " &
                       "AND ANO = @ANO " &
                       "AND MES = @MES " &
                       "AND FAIXA = @CODIGO", New With {
                            Key .EMPRESA = Empresa,
                             Key .FIRMA = Firma,
                              Key .ANO = Ano,
                              Key .MES = Mes,
                              Key .CODIGO = codigo
                       })).FirstOrDefault()
            Else
                ' Turns the LIKE into a prefix match. For example, "10" becomes "10%", which
                ' matches "10", "10A" and "100". With no ORDER BY, FirstOrDefault keeps whichever
                ' match the server returns first. codigo is passed ByVal, so the caller's string
                ' is not changed.
                codigo &= "%"
                ln = (From A In banco.Query(Of FaixaSalarial)(
                          "SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FAIXAATIVA, Referencia, SalarioMinimo " &
                          "FROM AFPAI19 " &
                          "WHERE CODEMP = @EMPRESA " &
                          "AND CODFIRMA = @FIRMA " &
                          "AND ANO = @ANO " &
                          "AND MES = @MES " &
                          "AND FAIXA like @CODIGO", New With {
                               Key .EMPRESA = Empresa,
                                Key .FIRMA = Firma,
                                 Key .ANO = Ano,
                                 Key .MES = Mes,
                                 Key .CODIGO = codigo
                          })).FirstOrDefault()
            End If


            ' Nothing here means no band matched.
            Return ln
        Catch ex As Exception
            ' A query failure also yields Nothing, so the caller sees the same result as "not
            ' found". The message box is the only difference.
            MsgBox("Erro ao carregar Faixa Salarial!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only Codigo and Valor, and only for an active band (faixaativa = 1). Every other
    ''' property keeps its default value. An inactive or missing code gives Nothing.
    ''' </summary>
    Public Function GetFaixaSalarialValor(faixa As String) As FaixaSalarial
        Try
            Dim faixaSalarial = (From A In banco.Query(Of FaixaSalarial)("Select FAIXA AS CODIGO, VALOR from AFPAI19 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and FAIXA = @faixa and faixaativa = 1", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .faixa = faixa})).FirstOrDefault
            Return faixaSalarial
        Catch ex As Exception

            MsgBox("Erro ao carregar Faixa Salarial!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every band of the current period in no set order. The nested REPLACE strips CR and LF
    ''' from OBSERVACAO, so a multi-line note shows as one line. The CASE turns FaixaAtiva 0/1 into
    ''' 'Não'/'Sim' in DescricaoFaixaAtiva, and any other value gives NULL.
    ''' </summary>
    Public Function List() As List(Of FaixaSalarial)
        Try
            Dim faixaSalarial = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, REPLACE(REPLACE(OBSERVACAO, CHAR(13), ''), CHAR(10), '') AS OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE , ANO1, ANO2, MESES, FaixaAtiva, CASE FaixaAtiva WHEN 0 THEN 'Não' WHEN 1 THEN 'Sim' END AS DescricaoFaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes
                                                                                })).ToList
            Return faixaSalarial
        Catch ex As Exception
            ' Failure returns Nothing rather than an empty list, and shows no message. Callers
            ' must test for Nothing before iterating.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same projection and cleanup as List, limited to active bands (FaixaAtiva = 1). It returns
    ''' Nothing, without a message, on error.
    ''' </summary>
    Public Function FaixaAtivaList() As List(Of FaixaSalarial)
        Try
            Dim faixaSalarial = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, REPLACE(REPLACE(OBSERVACAO, CHAR(13), ''), CHAR(10), '') AS OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE , ANO1, ANO2, MESES, FaixaAtiva, CASE FaixaAtiva WHEN 0 THEN 'Não' WHEN 1 THEN 'Sim' END AS DescricaoFaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES and FaixaAtiva = 1", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes
                                                                                })).ToList
            Return faixaSalarial
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Report listing. The sql argument is pasted as-is after the period filter and before ORDER
    ''' BY. It must therefore be empty or a valid condition that begins with a connector such as
    ''' AND.
    ''' </summary>
    Public Function ListRelatorio(sql As String) As List(Of FaixaSalarial)
        Try
            ' The ORDER BY gives a natural sort: first the leading digit run cast to BIGINT, then
            ' the text from the first letter on. For '10B', PATINDEX of a non-digit in '10BX' is
            ' 3, so the number is '10' and the suffix is 'B'. As a result, '2A' sorts before
            ' '10B', the reverse of string order. A code that starts with a letter, such as 'A5',
            ' gives an empty prefix, which casts to 0. A digit run too large for BIGINT makes the
            ' cast fail, and the method returns Nothing.
            Dim faixaSalarial = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, REPLACE( REPLACE(OBSERVACAO, CHAR(13), ''), CHAR (10), '' ) AS OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FaixaAtiva, CASE FaixaAtiva WHEN 0 THEN 'Não' WHEN 1 THEN 'Sim' END AS DescricaoFaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES " & sql & " ORDER BY CAST ( CASE WHEN PATINDEX('%[0-9]%', FAIXA) > 0 THEN SUBSTRING ( FAIXA, 1, PATINDEX('%[^0-9]%', FAIXA + 'X') - 1 ) ELSE '' END AS BIGINT ), CASE WHEN PATINDEX('%[A-Za-z]%', FAIXA) > 0 THEN SUBSTRING ( FAIXA, PATINDEX('%[A-Za-z]%', FAIXA), LEN(FAIXA)) ELSE '' END", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes
                                                                                })).ToList
            Return faixaSalarial
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Ano and Mes parameters hide the class-level values, so the lookup uses the payslip's own
    ''' period. Only Observacao, Nivel, Classe and Padrao are filled. The result is Nothing when the
    ''' band is missing in that period or when the query fails.
    ''' </summary>
    Public Function ListReciboPagamento(Faixa As String, Ano As Integer, Mes As Integer) As FaixaSalarial
        Try
            Dim ln = (From A In banco.Query(Of FaixaSalarial)("SELECT Observacao, Nivel, Classe, Padrao FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND faixa = @faixa", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .Mes = Mes,
                                                                                Key .faixa = Faixa
                                                                                })).FirstOrDefault
            Return ln
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Inserts a band into the current period. The key columns CODEMP, CODFIRMA, ANO and MES come
    ''' from the current context, not from the object. Returns True once Execute completes and False
    ''' on any error. VerificaCodigo gives the count for the same key, so it can be checked before
    ''' inserting.
    ''' </summary>
    Public Function Insert(faixaSalarial As FaixaSalarial) As Boolean
        Try
            Dim DataHora As String
            ' Invariant culture with this ISO 8601 pattern keeps DATAHORA in one fixed text form,
            ' whatever the regional settings of the workstation.
            DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Builds the parameters from the properties of faixaSalarial, so @CODIGO, @VALOR,
            ' @Porcentagem and the others bind to its Codigo, Valor and Porcentagem. MAQUINA and
            ' USUARIO are added as audit values.
            Dim parametros As New DynamicParameters(faixaSalarial)
            parametros.Add("MAQUINA", Environment.MachineName)
            parametros.Add("USUARIO", Usuario)

            banco.Execute("INSERT INTO AFPAI19(CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, ANOS, PORC, OBSERVACAO, ANO1, ANO2, MESES, " &
                            "REFERENCIALEI, NIVEL, CLASSE, PADRAO, FaixaAtiva, Referencia, SalarioMinimo, MAQUINA, USUARIO, DATAHORA ) VALUES ( " &
                            "" & Empresa & ", " &
                            "" & Firma & ", " &
                            "" & Ano & ", " &
                            "" & Mes & ", " &
                            "@CODIGO, @VALOR, @ANOS, @Porcentagem, @OBSERVACAO, @ANO1, @ANO2, @MESES, @REFERENCIALEI, @NIVEL, @CLASSE, @Padrao, @FaixaAtiva, @Referencia, @SalarioMinimo, @MAQUINA, @USUARIO, '" & DataHora & "')", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Function Update(faixaSalarial As FaixaSalarial) As Boolean
        Try
            Dim DataHora As String
            DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Same parameter source as Insert. Any @name in the statement that is neither a
            ' property of faixaSalarial nor an added value fails at execution and returns False.
            Dim parametros As New DynamicParameters(faixaSalarial)
            parametros.Add("MAQUINA", Environment.MachineName)
            parametros.Add("USUARIO", Usuario)

            banco.Execute("UPDATE AFPAI19 SET " &
                          "FAIXA = @Codigo, " &
                          "VALOR = @VALOR, " &
                          "ANOS = @ANOS, " &
                          "PORC = @Porcentagem, " &
                          "OBSERVACAO = @OBSERVACAO, " &
                          "ANO1 = @ANO1, " &
                          "ANO2 = @ANO2, " &
                          "MESES = @MESES, " &
                          "REFERENCIALEI = @REFERENCIALEI, " &
                          "NIVEL = @NIVEL, " &
                          "CLASSE = @CLASSE, " &
                          "PADRAO = @PADRAO, " &
                          "FaixaAtiva = @FaixaAtiva,  " &
                          "Referencia = @Referencia, " &
                          "SalarioMinimo = @SalarioMinimo, " &
                          "MAQUINA = @MAQUINA, " &
                          "USUARIO = @USUARIO, " &
                          "DATAHORA = '" & DataHora & "' " &
                          "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND FAIXA = @CodigoAnterior ", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes only VALOR and the audit columns of one band in the current period. valor travels as
    ''' a string parameter, so converting it to the column type is left to the database. True means
    ''' no error was raised, not that a row changed.
    ''' </summary>
    Public Function UpdateFaixa(FAIXA As String, valor As String) As Boolean
        Try
            Dim DataHora As String
            DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            banco.Execute("UPDATE AFPAI19 SET " &
                          "VALOR = @VALOR, " &
                          "MAQUINA = @MAQUINA, " &
                          "USUARIO = @USUARIO, " &
                          "DATAHORA = '" & DataHora & "' " &
                          "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND FAIXA = @FAIXA", New With {
                                Key .VALOR = valor,
                                Key .MAQUINA = Environment.MachineName,
                                Key .USUARIO = Usuario,
                                Key .FAIXA = FAIXA
                          })


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(faixaSalarial As FaixaSalarial) As Boolean
        Try
            banco.Query("DELETE FROM AFPAI19 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "AND ANO = " & Ano & " AND MES = " & Mes & " AND FAIXA = @CODIGO", faixaSalarial)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Returns how many bands of the current period use codigo, so 0 means the code is free. On
    ''' error it returns 1, and a caller comparing with 0 treats the code as already taken, which
    ''' blocks a save it could not check.
    ''' </summary>
    Public Function VerificaCodigo(codigo As String) As Integer
        Try
            Dim query = (From A In banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND FAIXA = @CODIGO", New With {
                                                           Key .Empresa = Empresa,
                                                           Key .Firma = Firma,
                                                           Key .Ano = Ano,
                                                           Key .mes = Mes,
                                                           Key .codigo = codigo
                                                           })).SingleOrDefault
            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Navigation start and end. CODIGO is the select alias of FAIXA, so the ordering is by string.
    ''' With codes '2' and '10', DESC returns '2' as the last one. GetFirst, GetPrevious and GetNext
    ''' use the same string order, so stepping through them stays consistent, although it differs
    ''' from the numeric order of ListRelatorio.
    ''' </summary>
    Public Function GetLast() As FaixaSalarial
        Try
            Dim lastRegister = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO DESC", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes
                                                                                   })).FirstOrDefault
            Return lastRegister
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the band with the smallest code in string order for the current period, or Nothing
    ''' when the period has no bands.
    ''' </summary>
    Public Function GetFirst() As FaixaSalarial
        Try
            Dim firstRegister = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO ASC", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes
                                                                                   })).FirstOrDefault
            Return firstRegister
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the band right before faixa: among the codes strictly smaller, the largest one. At
    ''' the first band it finds no row and returns Nothing, which the caller can use as "already at
    ''' the start". The given code does not need to exist.
    ''' </summary>
    Public Function GetPrevious(faixa As String) As FaixaSalarial
        Try
            Dim previousRegister = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND faixa < @faixa ORDER BY CODIGO DESC", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes,
                                                                                Key .faixa = faixa
                                                                                   })).FirstOrDefault
            Return previousRegister
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the band right after faixa: among the codes strictly larger, the smallest one. Past
    ''' the last band it returns Nothing.
    ''' </summary>
    Public Function GetNext(faixa As String) As FaixaSalarial
        Try
            Dim nextRegister = (From A In banco.Query(Of FaixaSalarial)("SELECT FAIXA AS CODIGO, VALOR, ANOS, PORC AS Porcentagem, OBSERVACAO, REFERENCIALEI, NIVEL, PADRAO, CLASSE, ANO1, ANO2, MESES, FaixaAtiva, Referencia, SalarioMinimo FROM AFPAI19 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND faixa > @faixa ORDER BY CODIGO ASC", New With {
                                                                                Key .EMPRESA = Empresa,
                                                                                Key .FIRMA = Firma,
                                                                                Key .ANO = Ano,
                                                                                Key .MES = Mes,
                                                                                Key .faixa = faixa
                                                                                   })).FirstOrDefault
            Return nextRegister
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads VALOR as text for the period given by AnoRef and MesRef, not the current one. The
    ''' result is Nothing when no row matches. SingleOrDefault throws if more than one row matches,
    ''' and that path, like any query error, shows a message and returns 1, which becomes the string
    ''' "1".
    ''' </summary>
    Public Function VerificaValorEstagioProbatorio(AnoRef As String, MesRef As String, faixaSalarial As String) As String
        Try
            Dim valorRef = (From A In banco.Query(Of String)("Select valor from afpai19 where codemp = @Empresa and codfirma = @Firma and Ano = @Ano and Mes = @Mes and Faixa = @Faixa", New With {
                                                                Key .Empresa = Empresa,
                                                                Key .Firma = Firma,
                                                                Key .Ano = AnoRef,
                                                                Key .Mes = MesRef,
                                                                Key .Faixa = faixaSalarial
                                                                    })).SingleOrDefault()
            Return valorRef
        Catch ex As Exception
            MsgBox("Erro ao verificar valor da Faixa Salarial!", vbCritical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The return type is Object, and the untyped Query returns dynamic rows. The result is
    ''' therefore a row object whose VALOR member holds the amount, not the number itself. The Ano
    ''' and Mes parameters replace the current period.
    ''' </summary>
    Public Function VerificaValorFaixaSalarial(faixaSalarial As String, Ano As String, Mes As String)
        Try
            Dim valor = (From A In banco.Query("SELECT VALOR FROM AFPAI19 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @Faixa ",
                                               New With {
                                                        Key .Empresa = Empresa,
                                                        Key .Firma = Firma,
                                                        Key .Ano = Ano,
                                                        Key .Mes = Mes,
                                                        Key .Faixa = faixaSalarial
                                               })).FirstOrDefault()
            Return valor
        Catch ex As Exception
            MsgBox("Erro ao verificar valor da Faixa Salarial!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the Referencia text of the band in the current period as Object. The result is
    ''' Nothing when the band is missing and Nothing after the error message.
    ''' </summary>
    Public Function VerificaReferencia(faixaSalarial As String)
        Try
            Dim valor = (From A In banco.Query(Of String)("SELECT Referencia FROM AFPAI19 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @Faixa ",
                                               New With {
                                                        Key .Empresa = Empresa,
                                                        Key .Firma = Firma,
                                                        Key .Ano = Ano,
                                                        Key .Mes = Mes,
                                                        Key .Faixa = faixaSalarial
                                               })).FirstOrDefault()
            Return valor
        Catch ex As Exception
            MsgBox("Erro ao verificar Referência da Faixa Salarial!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Pushes a band's code and Valor into the data that uses it. First come the financial records
    ''' of the current period in AFPAI07, then the LOTACAOAGP rows flagged as current function,
    ''' commission or trust function. Each table is counted first and updated only when the count is
    ''' above 0. It returns True or False as Object.
    ''' </summary>
    Public Function ATUALIZA(faixaSalarial As FaixaSalarial)
        Try
            'Fichas Financeiras
            Dim cont = (From A In banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma  AND ANO = @Ano AND MES = @Mes  AND FXSAL = @Codigo",
                                                        New With {
                                                                Key .Empresa = Empresa,
                                                                Key .Firma = Firma,
                                                                Key .Ano = Ano,
                                                                Key .Mes = Mes,
                                                                Key .Codigo = faixaSalarial.Codigo
                                                        })).SingleOrDefault()

            If cont > 0 Then
                ' Both the new FXSAL and the filter come from the same Codigo, so matching rows
                ' keep their code and only SALARIO takes the object's Valor. It is the value in
                ' the object that is written, not what AFPAI19 holds.
                banco.Query("UPDATE AFPAI07 SET FXSAL = @CODIGO, SALARIO = @VALOR WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND FXSAL = @Codigo", faixaSalarial)
            End If

            'Lotação
            cont = (From A In banco.Query(Of Integer)("Select COUNT(*) FROM LOTACAOAGP where CODEMP = @Empresa AND CODFIRMA = @Firma AND FAIXASALARIAL = @Codigo AND (FUNCAOATUAL = 1 OR FUNCAOCOMISSAOATUAL = 1 OR FUNCAOCONFIANCAATUAL = 1)",
                                    New With {
                                            Key .Empresa = Empresa,
                                            Key .Firma = Firma,
                                            Key .Ano = Ano,
                                            Key .Mes = Mes,
                                            Key .Codigo = faixaSalarial.Codigo
                                    })).SingleOrDefault

            If cont > 0 Then
                ' Uses the same criteria as the count above, so exactly the rows that were counted
                ' get the new SALARIO.
                banco.Query("UPDATE LOTACAOAGP SET FAIXASALARIAL = @CODIGO, SALARIO = @VALOR WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND FAIXASALARIAL = @Codigo AND (FUNCAOATUAL = 1 OR FUNCAOCOMISSAOATUAL = 1 OR FUNCAOCONFIANCAATUAL = 1)", faixaSalarial)
            End If


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the OBSERVACAO of a band for the given period, or Nothing when the band is missing
    ''' there. Like the other Verifica methods, an error or more than one matching row shows a
    ''' message and returns "1".
    ''' </summary>
    Public Function VerificaFichaFinanceira(Ano As String, Mes As String, faixaSalarial As String) As String
        Try
            Dim OBSERVACAO = (From A In banco.Query(Of String)("Select OBSERVACAO  FROM AFPAI19 where codemp = @Empresa and codfirma = @Firma and Ano = @Ano and Mes = @Mes and Faixa = @Faixa", New With {
                                                                Key .Empresa = Empresa,
                                                                Key .Firma = Firma,
                                                                Key .Ano = Ano,
                                                                Key .Mes = Mes,
                                                                Key .Faixa = faixaSalarial
                                                                    })).SingleOrDefault()
            Return OBSERVACAO
        Catch ex As Exception
            MsgBox("Erro ao verificar Ficha Financeira!", vbCritical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Untyped lookup of VALOR in the current period. The result is a dynamic row with a VALOR
    ''' member, or Nothing when the code is missing. More than one matching row makes
    ''' SingleOrDefault throw, which leads to the message and Nothing.
    ''' </summary>
    Public Function GetValor(codigo As String)
        Try
            Dim valor = (From A In banco.Query("SELECT VALOR FROM AFPAI19 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @Codigo", New With {
                                               Key .Empresa = Empresa,
                                               Key .Firma = Firma,
                                               Key .Ano = Ano,
                                               Key .Mes = Mes,
                                               Key .Codigo = codigo
                                               })).SingleOrDefault
            Return valor
        Catch ex As Exception
            MsgBox("Erro ao alimentar o Valor!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the code itself when the band exists in the current period and Nothing otherwise. An
    ''' error returns "1", which a caller testing for Nothing reads as an existing band.
    ''' </summary>
    Public Function VerificaFaixaSalarial(faixaSalarial As String) As String
        Try
            Dim valor = (From A In banco.Query(Of String)("SELECT Faixa FROM AFPAI19 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @faixaSalarial",
                                               New With {
                                                        Key .Empresa = Empresa,
                                                        Key .Firma = Firma,
                                                        Key .Ano = Ano,
                                                        Key .Mes = Mes,
                                                        Key .faixaSalarial = faixaSalarial
                                               })).SingleOrDefault()
            Return valor
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial!", vbCritical)
            Return 1
        End Try
    End Function

End Class
