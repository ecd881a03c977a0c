' Reads and writes admission data in the TrabalhadorAdmissao table through Dapper on the inherited
' banco connection, and every query is limited to the company and firm in [Shared].Empresa and
' [Shared].Firma, with CHAPA identifying the worker. The lookups return one row, a count or a
' list. Several of them return Nothing without any message on error, while others show a message
' box first. Insert and Update take their values from a TrabalhadorAdmissao object's properties by
' parameter name, and add machine name, user and current time as audit columns. Neither of them
' checks whether a row already exists; VerificaTrabalhador's count is how that is found.
Imports Dapper
Imports System.Data.SqlClient
Public Class TrabalhadorAdmissaoBusiness
	Inherits Connection

	''' <summary>
	''' Has no declared return type, so it returns Object: a dynamic Dapper row with IdConcurso and
	''' ClassificacaoConcurso, or Nothing when the worker has no row or the query throws.
	''' </summary>
	Public Function VerificaConcurso(ByVal funcionario As Funcionario)
		Try
			Dim convert = banco.Query("SELECT IdConcurso,ClassificacaoConcurso FROM TrabalhadorAdmissao WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CHAPA = @CODIGO", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .CODIGO = funcionario.Codigo}).FirstOrDefault
			Return convert
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Works the same way as VerificaConcurso, but the row carries IdConcurso and
	''' DataPrazoDeterminado.
	''' </summary>
	Public Function VerificaDataTermino(ByVal funcionario As Funcionario)
		Try
			Dim convert = banco.Query("SELECT IdConcurso, DataPrazoDeterminado FROM TrabalhadorAdmissao WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CHAPA = @CODIGO", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .CODIGO = funcionario.Codigo}).FirstOrDefault
			Return convert
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Returns a dynamic row holding only IdConcurso, or Nothing when no row matches or on any
	''' error.
	''' </summary>
	Public Function VerificaIDConcurso(ByVal funcionario As Funcionario)
		Try
			Dim convert = banco.Query("SELECT IdConcurso FROM TrabalhadorAdmissao WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CHAPA = @CODIGO", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .CODIGO = funcionario.Codigo}).FirstOrDefault
			Return convert
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Runs exactly the same query as VerificaIDConcurso, so both give the same result for the same
	''' worker.
	''' </summary>
	Public Function VerificaBaixaIDConcurso(ByVal funcionario As Funcionario)
		Try
			Dim convert = banco.Query("SELECT IdConcurso FROM TrabalhadorAdmissao WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CHAPA = @CODIGO", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .CODIGO = funcionario.Codigo}).FirstOrDefault
			Return convert
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Maps to a TrabalhadorAdmissao object, but only the IdAtosNormativo and DataExercicio columns
	''' are selected. Every other property of the result keeps its default value.
	''' </summary>
	Public Function VerificaAtoNormativo(ByVal codigo As Integer)
		Try
			Dim convert = Me.banco.Query(Of TrabalhadorAdmissao)("SELECT IdAtosNormativo,DataExercicio FROM TrabalhadorAdmissao WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).FirstOrDefault
			Return convert
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function GetTrabalhadorAdmissao(ByVal codigo As Integer) As TrabalhadorAdmissao
		Try
			' CHAPA is aliased to Codigo so Dapper fills the object's Codigo property.
			' FirstOrDefault gives Nothing when the worker has no admission row.
			Dim trabalhador = Me.banco.Query(Of TrabalhadorAdmissao)("SELECT CHAPA AS Codigo, IndicativoAdmissao, IdProcesso, IdAtosNormativo, IdConcurso, ClassificacaoConcurso, DataNomeacao, DataPosse, DataExercicio, DataPrazoDeterminado, HipoteseLegal, DescricaoFato, TipoInclusao, TpRegJorn, NatAtividade, TpAdmissao, TpPlanRP, TipoContrato, TrabalhoParcial, Teletrabalho, TrabalhoIntermitente, TempoParcial, ClausulaAssecuratoria, houveEntregaDeclaracaoBens, admissaoTemporariaSemProcessoSeletivo, CodigoTipoGrupoEspecial, codigoTipoConvocacao FROM TrabalhadorAdmissao WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).FirstOrDefault

			Return trabalhador
		Catch ex As Exception
			' A failed load and a missing row both end as Nothing, but only the failure shows this
			' message.
			MsgBox("Erro Ao Carregar", MsgBoxStyle.Critical)

			Return Nothing
		End Try
	End Function

	Public Function VerificaTrabalhador(ByVal codigo As Integer) As Integer
		Try
			' count(*) always yields exactly one row, so the result is 0 when the worker has no
			' admission row and positive when one exists. An error also returns 0, which reads the
			' same as "no row".
			Dim check = Me.banco.Query(Of Integer)("Select count(*) from TrabalhadorAdmissao where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & "").SingleOrDefault

			Return check
		Catch ex As Exception
			MsgBox("Erro ao verificar Trabalhador!", MsgBoxStyle.Critical)
			Return 0
		End Try
	End Function

	''' <summary>
	''' Counts other workers with the same competition and classification. Example: for codigo 10,
	''' idconcurso "5" and classificacaoConcurso "3", each row for a different CHAPA in the same
	''' company and firm with those two values adds 1.
	''' </summary>
	Public Function VerificaTrabalhadorConcurso(ByVal codigo As Integer, ByVal idconcurso As String, ByVal classificacaoConcurso As String) As Integer
		Try
			Dim check = Me.banco.Query(Of Integer)("Select count(*) from TrabalhadorAdmissao where chapa <> '" & codigo & "' and CODEMP = " & [Shared].Empresa & " and CODFIRMA = " & [Shared].Firma & " AND IDconcurso = @IdConcurso AND CLASSIFICACAOCONCURSO = @ClassificacaoConcurso", New With {.IdConcurso = idconcurso, .ClassificacaoConcurso = classificacaoConcurso}).SingleOrDefault

			Return check
		Catch ex As Exception
			MsgBox("Erro ao verificar Trabalhador!", MsgBoxStyle.Critical)
			Return 0
		End Try
	End Function


	''' <summary>
	''' Returns the rows that VerificaTrabalhadorConcurso counts, using the same filter. On error it
	''' gives Nothing, not an empty list.
	''' </summary>
	Public Function ListTrabalhador(ByVal codigo As Integer, ByVal idconcurso As String, ByVal classificacaoConcurso As String) As List(Of TrabalhadorAdmissao)
		Try
			Dim list = Me.banco.Query(Of TrabalhadorAdmissao)("SELECT CHAPA AS Codigo, IndicativoAdmissao, IdProcesso, IdAtosNormativo, IdConcurso, ClassificacaoConcurso, DataNomeacao, DataPosse, DataExercicio, DataPrazoDeterminado, HipoteseLegal, DescricaoFato, TipoInclusao, TpRegJorn, NatAtividade, TpAdmissao, TpPlanRP, TipoContrato, TrabalhoParcial, Teletrabalho, TrabalhoIntermitente, TempoParcial, ClausulaAssecuratoria, houveEntregaDeclaracaoBens, admissaoTemporariaSemProcessoSeletivo, CodigoTipoGrupoEspecial, codigoTipoConvocacao FROM TrabalhadorAdmissao WHERE chapa <> '" & codigo & "' and CODEMP = " & [Shared].Empresa & " and CODFIRMA = " & [Shared].Firma & " AND IDconcurso = @IdConcurso AND CLASSIFICACAOCONCURSO = @ClassificacaoConcurso", New With {.IdConcurso = idconcurso, .ClassificacaoConcurso = classificacaoConcurso}).ToList
			Return list
		Catch ex As Exception
			MsgBox("Erro ao listar o trabalhador!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function VerificaFuncao(ByVal codigo As Integer)
		Try
			' Reads CgFuncao from AfpaI07 for the period in [Shared].Ano and [Shared].Mes. The
			' caller may get back a dynamic row, Nothing when there is no row, or the Integer 0
			' after an error.
			Dim list = Me.banco.Query("Select CgFuncao from AfpaI07 where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano =  " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & codigo & "").FirstOrDefault
			Return list
		Catch ex As Exception
			MsgBox("Erro ao verificar Trabalhador!", MsgBoxStyle.Critical)
			Return 0
		End Try
	End Function

	Public Function Insert(ByVal trabalhador As TrabalhadorAdmissao) As Boolean
		Try
			' ISO 8601 text, which the server reads the same under any date format.
			Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
			' CODEMP, CODFIRMA, Maquina, Usuario and DataHora are written into the SQL text.
			' Doubling apostrophes in the user name keeps it inside its quoted literal. The
			' remaining @ names must match properties of trabalhador, and Codigo fills CHAPA.
			banco.Execute("INSERT INTO TrabalhadorAdmissao (CODEMP, CODFIRMA, CHAPA, IndicativoAdmissao, IdProcesso, IdAtosNormativo, IdConcurso, ClassificacaoConcurso, DataNomeacao, DataPosse, DataExercicio, DataPrazoDeterminado, HipoteseLegal, DescricaoFato, TipoInclusao, Maquina, Usuario, DataHora, TpAdmissao, NatAtividade, TpRegJorn, TpPlanRP, TipoContrato, TrabalhoParcial, Teletrabalho, TrabalhoIntermitente, TempoParcial, ClausulaAssecuratoria, houveEntregaDeclaracaoBens, admissaoTemporariaSemProcessoSeletivo, CodigoTipoGrupoEspecial, codigoTipoConvocacao) values (" & [Shared].Empresa & ", " & [Shared].Firma & ", @Codigo, @IndicativoAdmissao, @IdProcesso, @IdAtosNormativo, @IdConcurso, @ClassificacaoConcurso, @DataNomeacao, @DataPosse, @DataExercicio, @DataPrazoDeterminado, @HipoteseLegal, @DescricaoFato, @TipoInclusao, '" & System.Environment.MachineName & "', '" & Replace([Shared].Usuario, "'", "''") & "', '" & dataAtual & "', @TpAdmissao, @NatAtividade, @TpRegJorn, @TpPlanRP, @TipoContrato, @TrabalhoParcial, @Teletrabalho, @TrabalhoIntermitente, @TempoParcial, @ClausulaAssecuratoria, @houveEntregaDeclaracaoBens, @admissaoTemporariaSemProcessoSeletivo, @CodigoTipoGrupoEspecial, @codigoTipoConvocacao)", trabalhador)
			Return True
		Catch ex As Exception
			' Any failure, such as a duplicate key or a missing column, only shows up as False.
			Return False
		End Try
	End Function

	Public Function Update(ByVal trabalhador As TrabalhadorAdmissao) As Boolean
		Try
			Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
			' Finds the row by company, firm and CHAPA = @Codigo, and rewrites every data column
			' plus the audit columns. The affected-row count is not read, so True is also returned
			' when no row matched.
			banco.Execute("UPDATE TrabalhadorAdmissao SET IndicativoAdmissao = @IndicativoAdmissao, IdProcesso = @IdProcesso, IdAtosNormativo = @IdAtosNormativo, IdConcurso = @IdConcurso, ClassificacaoConcurso = @ClassificacaoConcurso, DataNomeacao = @DataNomeacao, DataPosse = @DataPosse, DataExercicio = @DataExercicio, DataPrazoDeterminado = @DataPrazoDeterminado, HipoteseLegal = @HipoteseLegal, DescricaoFato = @DescricaoFato, TipoInclusao = @TipoInclusao, Maquina = '" & System.Environment.MachineName & "', Usuario = '" & Replace([Shared].Usuario, "'", "''") & "', DataHora = '" & dataAtual & "', TpAdmissao = @TpAdmissao, NatAtividade = @NatAtividade, TpRegJorn = @TpRegJorn, TpPlanRP = @TpPlanRP, TipoContrato = @TipoContrato, TrabalhoParcial = @TrabalhoParcial, Teletrabalho = @Teletrabalho, TrabalhoIntermitente = @TrabalhoIntermitente, TempoParcial = @TempoParcial, ClausulaAssecuratoria = @ClausulaAssecuratoria, houveEntregaDeclaracaoBens = @houveEntregaDeclaracaoBens, admissaoTemporariaSemProcessoSeletivo = @admissaoTemporariaSemProcessoSeletivo, CodigoTipoGrupoEspecial = @CodigoTipoGrupoEspecial, codigoTipoConvocacao = @codigoTipoConvocacao where CODEMP = " & [Shared].Empresa & " and CODFIRMA = " & [Shared].Firma & " and CHAPA = @Codigo", trabalhador)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function
End Class
