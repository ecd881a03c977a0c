' Reads the bank-name catalogue from the Bancos table through the auxiliary connection. List
' returns every ID with its name, and GetSingle returns one name by ID.
Imports Dapper

Public Class BancosBusiness
	Inherits Connection

	Public Function List() As List(Of Bancos)
		Try
			Dim registro As List(Of Bancos) = bancoAuxiliar.Query(Of Bancos)("SELECT ID,NOME FROM Bancos").ToList
			Return registro
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	Public Function GetSingle(codigo As String) As String
		Try
			' An unknown ID gives Nothing, while a failure gives "".
			Dim registro As String = bancoAuxiliar.Query(Of String)("SELECT Nome FROM Bancos where ID = @codigo", New With {.codigo = codigo}).FirstOrDefault
			Return registro
		Catch ex As Exception
			Return ""
		End Try
	End Function

End Class
