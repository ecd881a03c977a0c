' Stores, reads and soft-deletes bank-account rows in the ContasEntidade table for the current
' Empresa, running SQL through Dapper on banco. GetFirst, GetNext, GetPrevious and GetLast step
' through live rows by ID, so a caller can page one record at a time by passing back the ID it
' holds. GetContasEntidade and List also fetch the bank name from Bancos in FolhaAuxiliar. Delete
' only sets DELETADO to 1, and the record reads keep rows whose DELETADO is NULL. Errors are
' caught and turned into False, Nothing, an empty string or -1, and some methods also show a
' message box.
Imports Dapper
Public Class ContasEntidadeBusiness : Inherits Connection

    ''' <summary>
    ''' Counts soft-deleted rows as well. Any error gives False, including a missing table, so False
    ''' does not separate an empty table from an absent one.
    ''' </summary>
    Public Function VerificaTabelaContasEntidade() As Boolean
        Try
            Dim Resultado As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ContasEntidade WHERE CODEMP = " & Empresa).FirstOrDefault
            Return Not Resultado = 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DELETADO has no default, so rows added by Insert start as NULL, which the reads treat as
    ''' live. Returns False on any error, such as the table already existing.
    ''' </summary>
    Public Function CreateTableContasEntidade() As Boolean
        Try
            banco.Execute("CREATE TABLE ContasEntidade ( CODEMP INT, CODFIRMA INT, CODBANCO INT, ID INT NOT NULL IDENTITY (1, 1), OPERACAO nvarchar (3), CONTA NVARCHAR (8), ContaDV NVARCHAR (1), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY ( CODEMP, CODFIRMA, CODBANCO, ID ))")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' CODBANCO and AGENCIA come from AFPAI04 through a LEFT JOIN. A row with no match there is
    ''' still returned, but those two fields are null. Returns Nothing both when no live row exists
    ''' and on error.
    ''' </summary>
    Public Function GetLast() As ContasEntidade
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, A4.COD_AGENCIA  AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV FROM ContasEntidade CE LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO WHERE CODEMP = @EMPRESA AND CE.DELETADO IS NULL ORDER BY ID DESC", New With {.EMPRESA = Empresa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The INNER JOIN to Bancos drops a row whose AFPAI04 match is missing or whose COD_BANCO is
    ''' not in Bancos. In that case a live ID still yields Nothing.
    ''' </summary>
    Public Function GetContasEntidade(codigo As String) As ContasEntidade
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, B.ID AS Banco, B.Nome AS NomeBanco, A4.COD_AGENCIA AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV " & _
                                                  "FROM ContasEntidade CE " & _
                                                  "LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO " & _
                                                  "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO " & _
                                                  "WHERE CODEMP = @EMPRESA AND CE.DELETADO IS NULL AND CE.ID = @CODIGO ORDER BY ID DESC", New With {.EMPRESA = Empresa, .CODIGO = codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' An empty result returns Nothing with no message. Only an exception shows the message box.
    ''' </summary>
    Public Function GetFirst() As ContasEntidade
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, A4.COD_AGENCIA AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV FROM ContasEntidade CE LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO WHERE CODEMP = @EMPRESA AND CE.DELETADO IS NULL ORDER BY ID ASC", New With {.EMPRESA = Empresa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Picks the smallest live ID above codigo, so gaps left by deletions are skipped. For example,
    ''' with live IDs 3, 7 and 9, codigo 5 gives 7 and codigo 9 gives Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As ContasEntidade
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, A4.COD_AGENCIA AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV FROM ContasEntidade CE LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO WHERE CODEMP = @EMPRESA AND CE.DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC", New With {.EMPRESA = Empresa, .CODIGO = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Mirror of GetNext: the largest live ID below codigo. With IDs 3, 7 and 9, codigo 7 gives 3.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As ContasEntidade
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, A4.COD_AGENCIA AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV FROM ContasEntidade CE LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO WHERE CODEMP = @EMPRESA AND CE.DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC", New With {.EMPRESA = Empresa, .CODIGO = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' MAX covers soft-deleted rows too. With no rows for Empresa it returns Nothing, because MAX
    ''' over nothing yields one NULL row. An error gives -1.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Return banco.Query(Of Integer?)("SELECT MAX(ID) FROM ContasEntidade WHERE CODEMP = " & Empresa).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function Insert(entidade As ContasEntidade) As Boolean
        Try
            ' The timestamp comes from this machine's clock, formatted as yyyyMMdd HH:mm:ss, and
            ' is written as a literal rather than a server time.
            Dim Data As String = Now.ToString("yyyyMMdd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            ' The entity's properties supply @CODBANCO, @OPERACAO, @CONTA and @ContaDV. The added
            ' names fill the user and machine audit columns.
            Dim parametros As New DynamicParameters(entidade)
            parametros.Add("USUARIOREGISTRO", Usuario)
            parametros.Add("MAQUINAREGISTRO", System.Environment.MachineName)
            parametros.Add("FIRMA", Firma)
            ' ID is not listed because the IDENTITY column assigns it. CODEMP and CODFIRMA come
            ' from the current company and firm, not from the entity.
            banco.Execute("INSERT INTO ContasEntidade ( " &
                "CODEMP, " & _
                "CODFIRMA, " & _
                "CODBANCO, " & _
                "OPERACAO, " & _
                "CONTA, " & _
                "ContaDV, " & _
                "Usuario, " & _
                "Maquina, " & _
                "DataHora ) VALUES ( " & Empresa & ", @FIRMA, @CODBANCO, @OPERACAO, @CONTA, @ContaDV, @USUARIOREGISTRO, @MAQUINAREGISTRO, '" & Data & "')", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(entidade As ContasEntidade) As Boolean
        Try
            ' Uses the same local-clock timestamp format as Insert.
            Dim Data As String = Now.ToString("yyyyMMdd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(entidade)
            parametros.Add("USUARIOREGISTRO", Usuario)
            parametros.Add("MAQUINAREGISTRO", System.Environment.MachineName)
            ' Matches on CODEMP and ID only. DELETADO is not checked and CODFIRMA is left
            ' unchanged. The affected-row count is ignored, so an ID that matches nothing still
            ' returns True.
            banco.Execute("UPDATE ContasEntidade SET CODBANCO = @CODBANCO, OPERACAO = @OPERACAO, CONTA = @CONTA, ContaDV = @ContaDV, Usuario = @USUARIOREGISTRO, Maquina = @MAQUINAREGISTRO, Datahora = '" & Data & "' WHERE CODEMP = " & Empresa & " AND ID = @ID", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(entidade As ContasEntidade) As Boolean
        Try
            ' A soft delete that leaves Usuario, Maquina and DataHora unchanged. It returns True
            ' even when no row matched.
            banco.Execute("UPDATE ContasEntidade SET DELETADO = 1 WHERE CODEMP = " & Empresa & " AND ID = @ID", entidade)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same INNER JOIN filtering as GetContasEntidade. Returns an empty list when there
    ''' are no rows and Nothing on error.
    ''' </summary>
    Public Function List() As List(Of ContasEntidade)
        Try
            Return banco.Query(Of ContasEntidade)("SELECT CE.ID, A4.CODBANCO, B.ID AS Banco, B.Nome AS NomeBanco, A4.COD_AGENCIA AS AGENCIA, CE.OPERACAO, CE.CONTA, CE.ContaDV " & _
                                                  "FROM ContasEntidade CE " & _
                                                  "LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO " & _
                                                  "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO " & _
                                                  "WHERE CODEMP = @Empresa AND CE.DELETADO IS NULL ORDER BY ID", New With {.Empresa = Empresa}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads through bancoAuxiliar, not banco. An ID with no match gives Nothing from
    ''' FirstOrDefault, and an error gives an empty string.
    ''' </summary>
    Public Function GetSingle(codigo As String) As String
        Try
            Return bancoAuxiliar.Query(Of String)("SELECT Nome FROM Bancos where ID = @codigo", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
