' Keeps the social-security benefit records for workers in TrabalhadorBeneficioPrevidenciario
' through Dapper on the inherited banco connection. Rows are never physically removed: Delete sets
' DELETADO to -1, and the readers keep only rows whose DELETADO is 0 or NULL. Insert writes NULL
' there, and Update resets it to NULL, so updating a deleted record by its ID makes it visible
' again. The list and report readers show the exception text and return an empty list on failure.
Imports Dapper
Imports System.Data.SqlClient
Public Class TrabalhadorBeneficioPrevBusiness
	Inherits Connection

	''' <summary>
	''' Filters by company, firm, CHAPA and the record ID, so at most the rows sharing that ID come
	''' back. Soft-deleted rows are left out.
	''' </summary>
	Public Function List(ByVal codigo As String, ByVal ID As Integer) As List(Of TrabalhadorBeneficioPrevidenciario)
		Try
			Dim lista = Me.banco.Query(Of TrabalhadorBeneficioPrevidenciario)("SELECT ID, CHAPA AS Codigo, TipoBeneficio, NumeroBeneficio, NomePensionista, DataNascimento, QualificacaoPensionista, TipoDocumentoPessoal, NumeroDocumentoPessoal, IDAFPAI99, CessacaoBeneficio, TipoPensaoMorte, DataObitoInstituidor, MatriculaOrigem, CnpjOrigem, Paridade,PensaoJudicial FROM TrabalhadorBeneficioPrevidenciario WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = @Codigo AND ID = " & ID & " AND (DELETADO = 0 OR DELETADO IS NULL)", New With {.Codigo = codigo}).ToList()
			Return lista
		Catch ex As Exception
			MsgBox("Erro Ao Carregar" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return New List(Of TrabalhadorBeneficioPrevidenciario)
		End Try
	End Function

	Public Function RelatorioList() As List(Of TrabalhadorBeneficioPrevidenciario)
		Try
			' String.Format fills {0} and {1} with company and firm. The inner join to Tabela25
			' drops benefits whose TipoBeneficio has no entry there. The left join to Tabela26
			' keeps them, but CessacaoBeneficioDescricao becomes NULL when there is no match,
			' because the concatenation includes NULL. ParidadeDescricao is 'Sim' for 1, 'Não' for
			' 0 and NULL otherwise. Name comes from AFPAI09.
			Dim list = Me.banco.Query(Of TrabalhadorBeneficioPrevidenciario)(String.Format("SELECT T.ID, T.CHAPA AS Codigo, A9.NOME, T.TipoBeneficio, T.TipoBeneficio + ' - ' + T25.Descricao AS TipoBeneficioDescricao, T.NumeroBeneficio, T.NomePensionista, T.DataNascimento, T.QualificacaoPensionista, T.TipoDocumentoPessoal, T.NumeroDocumentoPessoal, T.IDAFPAI99, CONVERT ( VARCHAR (10), T.CessacaoBeneficio ) + ' - ' + T26.Descricao AS CessacaoBeneficioDescricao, T.TipoPensaoMorte, T.DataObitoInstituidor, T.MatriculaOrigem, T.CnpjOrigem, T.Paridade, CASE T.Paridade WHEN 1 THEN 'Sim' WHEN 0 THEN 'Não' END AS ParidadeDescricao " & "FROM TrabalhadorBeneficioPrevidenciario T " & "INNER JOIN AFPAI09 A9 ON A9.CODEMP = T.CODEMP AND A9.CODFIRMA = T.CODFIRMA AND A9.CHAPA = T.CHAPA " & "INNER JOIN [FolhaAuxiliar].[dbo].Tabela25 T25 ON T25.Codigo = T.TipoBeneficio " & "LEFT JOIN [FolhaAuxiliar].[dbo].Tabela26 T26 ON T26.Codigo = T.CessacaoBeneficio " & "WHERE T.CODEMP = {0} AND T.CODFIRMA = {1} AND ( T.DELETADO = 0 OR T.DELETADO IS NULL ) " & "ORDER BY T.CHAPA", [Shared].Empresa, [Shared].Firma)).ToList()
			Return list
		Catch ex As Exception
			MsgBox("Erro Ao Carregar" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return New List(Of TrabalhadorBeneficioPrevidenciario)
		End Try
	End Function

	Public Function GetTrabalhadorBeneficio(ByVal codigo As String) As TrabalhadorBeneficioPrevidenciario
		Try
			' Takes the first non-deleted record for the worker. There is no ORDER BY, so when a
			' worker has several records the query does not fix which one is returned.
			Dim trabalhador = Me.banco.Query(Of TrabalhadorBeneficioPrevidenciario)("SELECT ID, CHAPA AS Codigo, TipoBeneficio, NumeroBeneficio, NomePensionista, DataNascimento, QualificacaoPensionista, TipoDocumentoPessoal, NumeroDocumentoPessoal, IDAFPAI99, CessacaoBeneficio, TipoPensaoMorte, DataObitoInstituidor, MatriculaOrigem, CnpjOrigem, Paridade,PensaoJudicial FROM TrabalhadorBeneficioPrevidenciario WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = @Codigo  AND (DELETADO = 0 OR DELETADO IS NULL)", New With {.Codigo = codigo}).FirstOrDefault()

			Return trabalhador
		Catch ex As Exception
			MsgBox("Erro Ao Carregar", MsgBoxStyle.Critical)

			Return Nothing
		End Try
	End Function

	Public Function Insert(ByVal trabalhador As TrabalhadorBeneficioPrevidenciario) As Boolean
		Try
			Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
			' The audit values and the company and firm are written into the SQL text, and
			' DELETADO starts as NULL so the readers see the new row. The ID is not inserted, so
			' it is expected to be set by the database.
			banco.Execute("Insert Into TrabalhadorBeneficioPrevidenciario (CODEMP, CODFIRMA, CHAPA, TIPOBENEFICIO, NUMEROBENEFICIO, NomePensionista, DataNascimento, QualificacaoPensionista, TipoDocumentoPessoal, NumeroDocumentoPessoal, MAQUINA, USUARIO, DATAHORA, IDAFPAI99, DELETADO, CESSACAOBENEFICIO, TipoPensaoMorte, DataObitoInstituidor, MatriculaOrigem, CnpjOrigem, Paridade,PensaoJudicial) values (" & [Shared].Empresa & ", " & [Shared].Firma & ", @Codigo, @TIPOBENEFICIO, @NUMEROBENEFICIO, @NomePensionista, @DataNascimento, @QualificacaoPensionista, @TipoDocumentoPessoal, @NumeroDocumentoPessoal, '" & System.Environment.MachineName & "', '" & Replace([Shared].Usuario, "'", "''") & "', '" & dataAtual & "', @IDAFPAI99, Null, @CESSACAOBENEFICIO, @TipoPensaoMorte, @DataObitoInstituidor, @MatriculaOrigem, @CnpjOrigem, @Paridade, @PensaoJudicial)", trabalhador)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Update(ByVal trabalhador As TrabalhadorBeneficioPrevidenciario) As Boolean
		Try
			Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
			' Finds the record by ID alone, without company or firm. Setting DELETADO to NULL
			' undoes an earlier Delete.
			banco.Execute("UPDATE TrabalhadorBeneficioPrevidenciario SET TipoBeneficio = @TipoBeneficio, NumeroBeneficio = @NumeroBeneficio, NomePensionista = @NomePensionista, DataNascimento = @DataNascimento, QualificacaoPensionista = @QualificacaoPensionista, TipoDocumentoPessoal = @TipoDocumentoPessoal, NumeroDocumentoPessoal = @NumeroDocumentoPessoal, Maquina = '" & System.Environment.MachineName & "', usuario = '" & Replace([Shared].Usuario, "'", "''") & "', DataHora = '" & dataAtual & "', IDAFPAI99 = @IDAFPAI99, DELETADO = Null, CessacaoBeneficio = @CessacaoBeneficio, TipoPensaoMorte = @TipoPensaoMorte, DataObitoInstituidor = @DataObitoInstituidor, MatriculaOrigem = @MatriculaOrigem, CnpjOrigem = @CnpjOrigem, Paridade = @Paridade, PensaoJudicial = @PensaoJudicial WHERE ID = @ID", trabalhador)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Delete(ByVal ID As Integer) As Boolean
		Try
			' -1 is neither 0 nor NULL, so the readers stop returning the row while it stays in
			' the table.
			banco.Execute("update TrabalhadorBeneficioPrevidenciario set Deletado = -1 where id = " & ID & "")
			Return True
		Catch x As Exception
			Return False
		End Try
	End Function

	Public Function VerificaTrabalhador(ByVal codigo As Integer, ByVal ID As Integer) As Integer
		Try
			' Counts rows for the worker and ID with no company, firm or DELETADO filter, so a
			' soft-deleted record still counts as 1.
			Dim check = Me.banco.Query(Of Integer)("Select count(*) from TrabalhadorBeneficioprevidenciario where chapa = " & codigo & " and id = " & ID & "").SingleOrDefault

			Return check
		Catch ex As Exception
			MsgBox("Erro ao verificar Trabalhador!", MsgBoxStyle.Critical)
			Return 0
		End Try
	End Function
End Class
