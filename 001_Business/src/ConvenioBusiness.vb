' Maintains the CONVENIO table for the company in `[Shared].Empresa`: creating and altering its
' schema, counting rows, inserting, updating, soft-deleting, listing and stepping through records.
' Delete only sets DELETADO = 1, and most reads filter on DELETADO IS NULL, so deleted rows vanish
' from List, GetConvenio and the First/Next/Previous/Last navigation while the count methods and
' GeraCodigo still see them. Navigation moves by ID order among the company's live rows, with
' Nothing marking either end. Every method catches its own exceptions; some show a message box,
' and failures come back as False, Nothing, "" or sentinel numbers (1, -1, 9999999).
Imports Dapper

Public Class ConvenioBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns True only when the company has at least one row, deleted rows included; any query
    ''' error also yields False, the same as an empty table.
    ''' </summary>
    Public Function VerificaTabelaConvenio() As Boolean
        Try
            Dim NumeroRegistros As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM CONVENIO WHERE CODEMP = @Empresa", New With {.Empresa = [Shared].Empresa}).SingleOrDefault
            If NumeroRegistros = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaConvenio()
        Try
            Dim NumeroRegistros As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM CONVENIO WHERE CODEMP = @Empresa", New With {.Empresa = [Shared].Empresa}).SingleOrDefault
            Return NumeroRegistros
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1

        End Try

    End Function

    ''' <summary>
    ''' Counts deleted rows too, so an ID that was soft-deleted still reports 1; an error also
    ''' returns 1.
    ''' </summary>
    Public Function VerificaConvenioManutencao(convenio As String)
        Try
            Dim NumeroRegistros As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM CONVENIO WHERE CODEMP = @Empresa and Id = @convenio", New With {.empresa = [Shared].Empresa, .convenio = convenio}).SingleOrDefault
            Return NumeroRegistros
        Catch ex As Exception
            MsgBox("Erro ao verificar Convênio!", MsgBoxStyle.Critical)
            Return 1

        End Try

    End Function
    ''' <summary>
    ''' Fails with False when the table already exists; the GeraCreditosBancarios column is added
    ''' afterwards by AlteraTableCONVENIO.
    ''' </summary>
    Public Function CreateTableConvenio() As Boolean
        Try
            banco.Execute("CREATE TABLE CONVENIO ( CODEMP INT, CODFIRMA INT, IDContasEntidade INT, ID INT NOT NULL IDENTITY (1, 1), CodigoConvenio nvarchar (7), NomeConvenio VARCHAR (100), CNPJConvenio NVARCHAR (14), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY ( CODEMP, CODFIRMA, IDContasEntidade, ID ))")
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False once the column exists because the ALTER errors, so repeated calls do no harm
    ''' beyond the failure.
    ''' </summary>
    Public Function AlteraTableCONVENIO() As Boolean
        Try
            banco.Execute("ALTER TABLE CONVENIO ADD GeraCreditosBancarios bit")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' No WHERE clause: the flag is set to 1 on every row of every company.
    ''' </summary>
    Public Function UpdateCreditosBancarios() As Boolean
        Try
            banco.Execute("UPDATE CONVENIO SET GeraCreditosBancarios = 1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest ID the company has ever used, deleted rows included; with IDs 3 and 7 it
    ''' returns 7. Integer? lets a company with no rows come back as Nothing, and -1 marks an error.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Return banco.Query(Of Integer?)("SELECT MAX(ID) FROM CONVENIO WHERE CODEMP = " & [Shared].Empresa & "").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function Insert(convenio As Convenio) As Boolean
        Try
            ' Sent as ISO 8601 text, which the server reads the same under any date format.
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from the object exposes its properties as the @-named values
            ' in the statement.
            Dim parametros As New DynamicParameters(convenio)
            ' An unset user becomes an empty string rather than NULL.
            parametros.Add("UsuarioLogado", If([Shared].Usuario, ""))
            ' ID is left to the IDENTITY column, and CODFIRMA and DELETADO are not set, so
            ' DELETADO stays NULL and the new row is visible to the live-row filters.
            banco.Execute("INSERT INTO CONVENIO ( CODEMP, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios, Usuario, Maquina, DataHora ) VALUES ( " & [Shared].Empresa & ", @IDContasEntidade, @CodigoConvenio, @NomeConvenio, @CNPJConvenio, @RazaoSocialConvenio, @Leiaute, @GeraCreditosBancarios, @UsuarioLogado, '" & Environment.MachineName & "', '" & data & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(convenio As Convenio) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(convenio)
            parametros.Add("UsuarioLogado", If([Shared].Usuario, ""))
            ' The row is chosen by convenio.ID within the company; Usuario, Maquina and DataHora
            ' are overwritten with the current values, and DELETADO is left as it was.
            banco.Execute("UPDATE CONVENIO SET IDContasEntidade = @IDContasEntidade, CodigoConvenio = @CodigoConvenio, NomeConvenio = @NomeConvenio, CNPJConvenio = @CNPJConvenio, RazaoSocialConvenio = @RazaoSocialConvenio, Leiaute = @Leiaute, GeraCreditosBancarios = @GeraCreditosBancarios, Usuario = @UsuarioLogado, Maquina = '" & Environment.MachineName & "', Datahora = '" & data & "' WHERE CODEMP = " & [Shared].Empresa & " AND ID = @ID ", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(convenio As Convenio) As Boolean
        Try
            ' Soft delete: only the ID property of the object is used, and the row remains for the
            ' count methods and GeraCodigo.
            banco.Execute("UPDATE CONVENIO SET DELETADO = 1 WHERE CODEMP = " & [Shared].Empresa & " AND ID = @ID", convenio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Function List() As List(Of Convenio)
        Try
            ' The INNER JOIN drops any record whose ContasEntidade row is missing, while the LEFT
            ' JOINs leave bank and agency fields Nothing when AFPAI04 or the Bancos table in
            ' FolhaAuxiliar has no match. An error returns Nothing, not an empty list.
            Return banco.Query(Of Convenio)("SELECT C.ID, C.IDContasEntidade, B.ID AS Banco, B.Nome AS NomeBanco, A4.COD_AGENCIA AS AGENCIA, A4.Agencia AS NomeAgencia, CE.OPERACAO, CE.CONTA, CE.ContaDV, C.CodigoConvenio, C.NomeConvenio, C.CNPJConvenio, C.RazaoSocialConvenio, C.Leiaute, C.GeraCreditosBancarios FROM CONVENIO C INNER JOIN ContasEntidade CE ON CE.CODEMP = C.CODEMP AND CE.ID = C.IDContasEntidade LEFT JOIN AFPAI04 A4 ON CE.CODEMP = A4.CODEMPRESA AND CE.CODBANCO = A4.CODBANCO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE C.CODEMP = @EMPRESA AND C.DELETADO IS NULL", New With {.Empresa = [Shared].Empresa}).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetConvenio(codigo As String) As Convenio
        Try
            ' ORDER BY ID DESC with FirstOrDefault returns the highest-ID row should several
            ' match; no match gives Nothing.
            Return banco.Query(Of Convenio)("SELECT ID, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios FROM CONVENIO WHERE CODEMP = @EMPRESA AND ID = @CODIGO AND DELETADO IS NULL ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetNomeConvenio(codigo As String) As String
        Try
            ' SingleOrDefault gives Nothing when no live row matches; a query error, including
            ' more than one match, shows the message and returns "".
            Return banco.Query(Of String)("Select NomeConvenio from Convenio where codemp = @Empresa and ID = @codigo and deletado is null", New With {.empresa = [Shared].Empresa, .codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do Convênio!", MsgBoxStyle.Critical, "GetNomeConvenio")
            Return ""
        End Try
    End Function

    Public Function GetConvenioLiquido(Id As String) As Convenio
        Try
            ' Only NomeConvenio is loaded, so every other property keeps its default. Rows with
            ' Deletado = 0 count as live here, unlike the other reads.
            Return banco.Query(Of Convenio)("SELECT NomeConvenio FROM CONVENIO WHERE CODEMP = @EMPRESA AND ID = @Id AND (Deletado is null or Deletado = 0)", New With {.empresa = [Shared].Empresa, .Id = Id}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GetFirst() As Convenio
        Try
            Return banco.Query(Of Convenio)("SELECT ID, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios FROM CONVENIO WHERE CODEMP = @EMPRESA AND DELETADO IS NULL ORDER BY ID ASC", New With {.Empresa = [Shared].Empresa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Picks the smallest live ID above codigo: with IDs 2, 5 and 9 and codigo 5 it returns 9, and
    ''' from 9 it returns Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As Convenio
        Try
            Return banco.Query(Of Convenio)("SELECT ID, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios FROM CONVENIO WHERE CODEMP = @EMPRESA AND DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetNext: from 5 it returns 2, and from 2 it returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As Convenio
        Try
            Return banco.Query(Of Convenio)("SELECT ID, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios FROM CONVENIO WHERE CODEMP = @EMPRESA AND DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As Convenio
        Try
            Return banco.Query(Of Convenio)("SELECT ID, IDContasEntidade, CodigoConvenio, NomeConvenio, CNPJConvenio, RazaoSocialConvenio, Leiaute, GeraCreditosBancarios FROM CONVENIO WHERE CODEMP = @EMPRESA AND DELETADO IS NULL ORDER BY ID DESC", New With {.Empresa = [Shared].Empresa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The parameter named banco hides the inherited connection inside this method. Codes must
    ''' match exactly as three-digit text, so "33" matches nothing and yields an empty list. Codigo
    ''' numbers restart at 1 for each bank, so the same number names different layouts for different
    ''' banks.
    ''' </summary>
    Public Function AlimentaLeiaute(banco As String) As List(Of ComboBox)
        Try
            Dim Lista As List(Of ComboBox) = New List(Of ComboBox)
            If banco = "001" Or banco = "104" Or banco = "748" Then
                Lista.Add(New ComboBox With {.Codigo = 1, .Descricao = "01 - FEBRABAN 240 SIACC"})
            ElseIf banco = "033" Then
                Lista.Add(New ComboBox With {.Codigo = 1, .Descricao = "01 - SISCRED"})
                Lista.Add(New ComboBox With {.Codigo = 2, .Descricao = "02 - Home Banking"})
                Lista.Add(New ComboBox With {.Codigo = 3, .Descricao = "03 - Internet Banking 240 Posições"})
                Lista.Add(New ComboBox With {.Codigo = 4, .Descricao = "04 - CNAB 200 Posições"})
            ElseIf banco = "151" Then
                Lista.Add(New ComboBox With {.Codigo = 1, .Descricao = "01 - FEBRABAN 240 Posições"})
            ElseIf banco = "237" Then
                Lista.Add(New ComboBox With {.Codigo = 1, .Descricao = "01 - DCPS"})
                Lista.Add(New ComboBox With {.Codigo = 2, .Descricao = "02 - Padrão 240 FEBRABAN"})
            End If
            Return Lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Counts rows whose IDContasEntidade equals the argument, deleted rows included; an error
    ''' returns 9999999, a large nonzero count.
    ''' </summary>
    Public Function VerificaVinculoConvenio(convenio As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM CONVENIO WHERE CODEMP = @Empresa AND IDContasEntidade = @convenio", New With {.empresa = [Shared].Empresa, .convenio = convenio}).SingleOrDefault

        Catch ex As Exception
            MsgBox("Erro ao verificar Cadastro de Convênios selecionado!", MsgBoxStyle.Critical)
            Return 9999999

        End Try
    End Function

    Public Function AlimentaConvenio(codigo As String) As Convenio
        Try
            ' All joins are INNER, so a record missing its account, its AFPAI04 agency row or its
            ' Bancos row returns Nothing, whereas List would still show it.
            Return banco.Query(Of Convenio)("SELECT C.Id, A4.COD_BANCO AS Banco, B.Nome AS NomeBanco, A4.COD_AGENCIA AS Agencia, A4.AGENCIA AS NomeAgencia, A4.NOMBCO, CE.CODBANCO, CE.OPERACAO, CE.CONTA, CE.ContaDV, C.NomeConvenio FROM Convenio C INNER JOIN ContasEntidade CE ON CE.Id = C.IDContasEntidade AND CE.Codemp = C.Codemp INNER JOIN AFPAI04 A4 ON A4.CODEMPRESA = C.Codemp AND A4.CODBANCO = CE.CODBANCO INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.cod_banco WHERE C.Codemp = @Empresa AND C.ID = @Codigo AND C.deletado IS NULL", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Executes the caller's SQL with no parameters; the affected-row count is discarded and only
    ''' success or failure comes back.
    ''' </summary>
    Public Function UpdateIdConvenios(Sql As String) As Boolean
        Try
            Dim Resultado As Integer = banco.Execute(Sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class
