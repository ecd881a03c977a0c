' Loads each SIAFI row's code, state, municipality and sphere from bancoAuxiliar in code order,
' and returns Nothing on error.
Imports Dapper

Public Class SiafiBusiness
    Inherits Connection
    'FUNÇÃO DE SELEÇÃO
    Public Function List() As List(Of Siafi)
        Try
            Return bancoAuxiliar.Query(Of Siafi)("SELECT CODIGO,UF,MUNICIPIO,ESFERA FROM SIAFI ORDER BY Codigo").ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


End Class
