' Keeps hour-bank entries in tbBancoHoras, each holding hours and minutes on a date for one
' employee (chapa) of the current company and firm. Navigation works on distinct chapa values:
' GetFirst and GetLast give the two ends, GetNext and GetPrevious step between them, and 0 means
' there is no further employee. List shows one employee's entries and GetInfoAtual their totals,
' while ListPesquisar and ListImprimir cover all employees, taking the name from AFPAI09. Insert
' stamps the current company and firm, but Update and Delete find an entry by ID alone.
Imports Dapper

Public Class BancoHorasBusiness
	Inherits Connection

	Public Function GetInfoAtual(codigo As Integer) As BancoHoras
		Try
			' Hours and minutes are summed separately and not normalised, so entries of 1h40 and
			' 0h30 give Horas 1 and Minutos 70. An employee with no entries yields Nothing, and so
			' does any error.
			Dim registro As BancoHoras = banco.Query(Of BancoHoras)("Select chapa, " & _
																	"sum(horas) as Horas, " & _
																	"sum(minutos) as Minutos " & _
																	"from tbBancoHoras where " & _
																	"codemp = " & [Shared].Empresa & " and " & _
																	"codfirma = " & [Shared].Firma & " and " & _
																	"chapa = " & codigo & " group by chapa").FirstOrDefault
			Return registro
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function List(chapa As Integer) As List(Of BancoHoras)
		Try
			' Entries come newest first by ID. The left join keeps entries whose chapa has no
			' AFPAI09 row, leaving them without a name.
			Dim registros As List(Of BancoHoras) = banco.Query(Of BancoHoras)("SELECT bh.ID, bh.Chapa, bh.Horas, bh.Minutos, bh.DataLancamento, a9.NOME FROM tbBancoHoras bh LEFT JOIN AFPAI09 a9 ON a9.CODEMP = bh.CodEmp AND a9.CODFIRMA = bh.CodFirma AND a9.CHAPA = bh.Chapa" &
																			  " WHERE bh.codemp = @empresa AND bh.codfirma = @firma AND bh.chapa = @funcionario ORDER BY bh.ID DESC",
																			  New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = chapa}).ToList
			Return registros
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function GetFirst() As Integer
		Try
			' Returns the lowest chapa that has entries for the current company and firm, or 0 on
			' failure.
			Dim funcionario As Integer = banco.Query(Of Integer)("SELECT MIN(Chapa) FROM tbBancoHoras where codemp = @empresa and codfirma = @firma",
																															  New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
			Return funcionario
		Catch ex As Exception
			Return 0
		End Try
	End Function

	Public Function GetLast() As Integer
		Try
			Dim funcionario As Integer = banco.Query(Of Integer)("SELECT MAX(Chapa) FROM tbBancoHoras where codemp = @empresa and codfirma = @firma",
																															   New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
			Return funcionario
		Catch ex As Exception
			Return 0
		End Try
	End Function


	Public Function GetNext(chapa As Integer) As Integer
		Try
			' Example: with entries for chapas 10, 12 and 15, GetNext(12) returns 15 and
			' GetNext(15) returns 0, because FirstOrDefault of an empty result is the Integer
			' default.
			Dim funcionario As Integer = banco.Query(Of Integer)("SELECT DISTINCT Chapa FROM tbBancoHoras WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa > " & chapa & " ORDER BY Chapa ASC").FirstOrDefault
			Return funcionario
		Catch ex As Exception
			Return 0
		End Try
	End Function

	Public Function GetPrevious(chapa As Integer) As Integer
		Try
			' Works like GetNext but downward: GetPrevious(12) gives 10 and GetPrevious(10) gives
			' 0.
			Dim funcionario As Integer = banco.Query(Of Integer)("SELECT DISTINCT Chapa FROM tbBancoHoras WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa < " & chapa & " ORDER BY Chapa DESC").FirstOrDefault
			Return funcionario
		Catch ex As Exception
			Return 0
		End Try
	End Function

	Public Function Insert(valores As BancoHoras) As Boolean
		Try
			banco.Execute("INSERT INTO tbBancoHoras (Codemp, Codfirma, Chapa, Horas, Minutos, DataLancamento) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", @Chapa, @Horas, @Minutos, @DataLancamento)", valores)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Update(valores As BancoHoras) As Boolean
		Try
			' The entry is matched by ID only, and its Chapa, company and firm are not rewritten.
			banco.Execute("UPDATE tbBancoHoras SET Horas = @Horas, Minutos = @Minutos, DataLancamento = @DataLancamento WHERE ID = @ID", valores)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function Delete(valores As BancoHoras) As Boolean
		Try
			banco.Execute("DELETE FROM tbBancoHoras WHERE ID = @ID", valores)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Function ListPesquisar() As List(Of BancoHoras)
		Try
			' DISTINCT yields one row per chapa and name pair, which serves as the list of
			' employees.
			Dim registros As List(Of BancoHoras) = banco.Query(Of BancoHoras)("SELECT DISTINCT bh.Chapa, a9.NOME FROM tbBancoHoras bh LEFT JOIN AFPAI09 a9 ON a9.CODEMP = bh.CodEmp AND a9.CODFIRMA = bh.CodFirma AND a9.CHAPA = bh.Chapa WHERE bh.CODEMP = " & [Shared].Empresa & " AND bh.CodFirma = " & [Shared].Firma & " ORDER BY bh.Chapa ASC").ToList
			Return registros
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function ListImprimir() As List(Of BancoHoras)
		Try
			' Returns every entry of the company and firm sorted by chapa alone, so one employee's
			' entries come in no fixed order.
			Dim registros As List(Of BancoHoras) = banco.Query(Of BancoHoras)("SELECT bh.ID, bh.Chapa, bh.Horas, bh.Minutos, bh.DataLancamento, a9.NOME FROM tbBancoHoras bh LEFT JOIN AFPAI09 a9 ON a9.CODEMP = bh.CodEmp AND a9.CODFIRMA = bh.CodFirma AND a9.CHAPA = bh.Chapa WHERE bh.CODEMP = " & [Shared].Empresa & " AND bh.CodFirma = " & [Shared].Firma & " ORDER BY bh.Chapa ASC").ToList
			Return registros
		Catch ex As Exception
			Return Nothing
		End Try
	End Function


End Class
