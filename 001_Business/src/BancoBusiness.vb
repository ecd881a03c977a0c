' Reads and writes bank records in AFPAI04 through Dapper on the inherited `banco` connection.
' Every query is limited to the current company in [Shared].Empresa. Reads skip rows whose
' deletado flag is 1, and Delete sets that flag, so a removed bank drops out of lookup, navigation
' and List but still counts for VerificaCodigo. Navigation moves by the numeric CODBANCO: GetFirst
' or GetLast starts, and GetNext and GetPrevious step from a known code. Every method catches its
' errors: single-record lookups show a message box and return Nothing, List returns Nothing
' silently, writes return False and counts return 1.
Imports Dapper

Public Class BancoBusiness
	Inherits Connection

	Public Function GetBanco(codigo As Integer) As Banco
		Try
			' The aliases map columns to Banco properties, and PAGTO_CONTA 'S'/'N' is read back as
			' 'Sim'/'Não', with any other value read as empty; Insert and Update write
			' TransmitirDados unchanged. If several live rows share the code, the ORDER BY decides
			' which one FirstOrDefault keeps, and no match gives Nothing.
			Dim registro As Banco = banco.Query(Of Banco)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @codigo and (deletado is null or deletado = 0) ORDER BY BANCO DESC  ", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
			Return registro
		Catch ex As Exception
			MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function GetFirst() As Banco
		Try
			' Codigo in the ORDER BY is the alias of CODBANCO, so this returns the company's
			' lowest live bank code.
			Dim registro As Banco = banco.Query(Of Banco)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA  and (deletado is null or deletado = 0) ORDER BY Codigo ASC", New With {.EMPRESA = [Shared].Empresa}).FirstOrDefault
			Return registro
		Catch ex As Exception
			MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function GetLast() As Banco
		Try
			Dim registro As Banco = banco.Query(Of Banco)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA and (deletado is null or deletado = 0)  ORDER BY Codigo DESC  ", New With {.EMPRESA = [Shared].Empresa}).FirstOrDefault
			Return registro
		Catch ex As Exception
			MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function GetNext(codigo As String) As Banco
		Try
			' The code arrives as text and is converted to integer in SQL, so a non-numeric value
			' raises an error that lands in the Catch. Example: with live codes 3, 5 and 8,
			' GetNext("5") returns 8 and GetNext("8") returns Nothing, which marks the end.
			Dim registro As Banco = banco.Query(Of Banco)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO > convert(integer, @codigo) and (deletado is null or deletado = 0) ORDER BY Codigo ASC", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
			Return registro
		Catch ex As Exception
			MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function GetPrevious(codigo As String) As Banco
		Try
			' Mirror of GetNext: it returns the highest code below the given one. With codes 3, 5
			' and 8, GetPrevious("5") returns 3, and below the lowest code it returns Nothing.
			Dim registro As Banco = banco.Query(Of Banco)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO < convert(integer, @codigo) and (deletado is null or deletado = 0) ORDER BY Codigo DESC", New With {.empresa = [Shared].Empresa, .codigo = codigo}).FirstOrDefault
			Return registro
		Catch ex As Exception
			MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
			Return Nothing
		End Try
	End Function

	Public Function List() As List(Of Banco)
		Try
			' cod_banco is left-padded to three digits for display: 7 becomes '0007' and RIGHT
			' keeps '007'. Unlike the single-record methods, a failure here returns Nothing
			' without a message.
			Dim registro As List(Of Banco) = banco.Query(Of Banco)("SELECT RIGHT('000' + CAST(cod_banco as varchar(3)),3) AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao,FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ,case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA and (deletado is null or deletado = 0) ORDER BY Codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList
			Return registro
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function Insert(bancoD As Banco) As Boolean
		Try
			' The company code is concatenated into VALUES, and every other value comes from the
			' bancoD property with the matching parameter name. True means only that no exception
			' was raised.
			Dim sql As String = "INSERT INTO AFPAI04(CODEMPRESA,COD_BANCO,Banco,CODBANCO,NOMBCO,FANTASIA,AGENCIA,COD_AGENCIA,CONTA,ESTADO,PAGTO_CONTA)" &
				"VALUES(" & [Shared].Empresa & ",@BANCO,@BancoDescricao,@CODIGO,@DESCRICAO,@NOMEFANTASIA,@NOMEAGENCIA,@AGENCIA,@CONTA,@UF,@TRANSMITIRDADOS)"
			banco.Execute(sql, bancoD)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Update(bancoD As Banco) As Boolean
		Try
			' The row is found by CODBANCO = @Codigo and CODBANCO is set to that same @Codigo, so
			' this cannot change a bank's code. The WHERE has no deletado filter, so soft-deleted
			' rows match too. A run that matches no rows still returns True.
			Dim sql As String = "UPDATE AFPAI04 SET " &
				"COD_BANCO = @Banco," &
				"Banco = @BancoDescricao," &
				"CODBANCO = @CODIGO," &
				"NOMBCO = @DESCRICAO," &
				"FANTASIA = @NOMEFANTASIA," &
				"AGENCIA = @NOMEAGENCIA," &
				"COD_AGENCIA = @AGENCIA," &
				"CONTA = @CONTA," &
				"ESTADO = @UF," &
				"PAGTO_CONTA = @TRANSMITIRDADOS " &
				"WHERE CODEMPRESA = " & [Shared].Empresa & " AND CODBANCO = @Codigo"
			banco.Execute(sql, bancoD)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function UpdateAgencia(bancoD As Banco) As Boolean
		Try
			' Copies the bank's Agencia into the AFPAI07 rows that pay through this bank, limited
			' to the current company, year and month in [Shared]. Rows of other periods keep their
			' old agency.
			Dim sql As String = "UPDATE AFPAI07 SET " &
				"AGENCIA = @AGENCIA WHERE " &
				"CODEMP = " & [Shared].Empresa & " AND " &
				"ANO = " & [Shared].Ano & " AND " &
				"MES = " & [Shared].Mes & " AND " &
				"BCOPAGTO = @codigo"
			banco.Execute(sql, bancoD)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Delete(bancoD As Banco) As Boolean
		Try
			' Soft delete: the row stays, but the deletado filter in the reads hides it.
			banco.Execute("UPDATE AFPAI04 SET deletado = 1 WHERE CODEMPRESA = " & [Shared].Empresa & " AND codbanco = @codigo", bancoD)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function FuncionariosBanco(codigoBanco As String) As Integer
		Try
			' Counts the AFPAI07 rows of the current company and firm that pay through this bank.
			' On failure it returns 1, so an error gives a nonzero count rather than 0.
			Dim resultado As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 where CODEMP = @Empresa AND CODFIRMA = @Firma AND bcopagto = @codigoBanco",
															New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigoBanco = codigoBanco}).SingleOrDefault
			Return resultado
		Catch ex As Exception
			Return 1
		End Try
	End Function

	Public Function VerificaCodigo(codigoBanco As String) As Integer
		Try
			' Counts rows with this code whatever their deletado flag, so the code of a
			' soft-deleted bank still counts as taken. Errors return 1 here as well.
			Dim resultado As Integer = banco.Query(Of Integer)("select count(*) from afpai04 where codempresa = @empresa and codbanco = @codigoBanco",
															New With {.empresa = [Shared].Empresa, .codigoBanco = codigoBanco}).SingleOrDefault
			Return resultado
		Catch ex As Exception
			Return 1
		End Try
	End Function

End Class
