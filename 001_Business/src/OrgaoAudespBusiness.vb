' Looks up municipalities and their entities in the OrgaoAudesp table, where each row pairs a
' CodigoMunicipio with a CodigoEntidade and their names. MunicipioList and EntidadeList support a
' two-step choice: first the distinct municipalities, then the entities of the chosen one. The
' GetSingle methods turn codes back into names. The list and name lookups go through
' bancoAuxiliar, while the two GetOrgaoAudesp methods query banco instead.
Imports Business.Connection
Imports Dapper

Public Class OrgaoAudespBusiness
    Inherits Connection

    Public Function MunicipioList() As List(Of OrgaoAudesp)
        Try

            ' DISTINCT collapses the one-row-per-entity layout to one row per municipality; for
            ' example, three entities of the same city give a single entry.
            Dim listMunicipios As List(Of OrgaoAudesp) = bancoAuxiliar.Query(Of OrgaoAudesp)("Select DISTINCT CodigoMunicipio, Municipio from OrgaoAudesp ORDER BY Municipio ASC").ToList
            Return listMunicipios
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function EntidadeList(ByVal CodigoMunicipio As String) As List(Of OrgaoAudesp)
        Try

            Dim OrgaoAudesp As List(Of OrgaoAudesp) = bancoAuxiliar.Query(Of OrgaoAudesp)("Select CodigoMunicipio, Municipio, CodigoEntidade, NomeEntidade from OrgaoAudesp WHERE	CodigoMunicipio = @CodigoMunicipio", New With {.CodigoMunicipio = CodigoMunicipio}).ToList

            Return OrgaoAudesp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetSingleMunicipio(ByVal CodigoMunicipio As String) As String
        'OrgaoAudesp
        Try
            ' An unknown code yields Nothing from FirstOrDefault, while a query error yields an
            ' empty string.
            Dim OrgaoAudesp As String = bancoAuxiliar.Query(Of String)("SELECT DISTINCT Municipio FROM OrgaoAudesp WHERE CodigoMunicipio = @CodigoMunicipio", New With {.CodigoMunicipio = CodigoMunicipio}).FirstOrDefault

            Return OrgaoAudesp
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetSingleEntidade(ByVal CodigoMunicipio As String, ByVal CodigoEntidade As String) As String
        'OrgaoAudesp
        Try
            Dim OrgaoAudesp As String = bancoAuxiliar.Query(Of String)("SELECT NomeEntidade FROM OrgaoAudesp WHERE CodigoMunicipio = @CodigoMunicipio AND CodigoEntidade = @CodigoEntidade", New With {.CodigoMunicipio = CodigoMunicipio, .CodigoEntidade = CodigoEntidade}).FirstOrDefault

            Return OrgaoAudesp
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Public Function GetOrgaoAudespMunicipio(ByVal CodigoMunicipio As String) As OrgaoAudesp
        'OrgaoAudesp
        Try
            ' Only the municipality fields are selected, so the entity properties of the returned
            ' object stay at their defaults.
            Dim OrgaoAudesp As OrgaoAudesp = banco.Query(Of OrgaoAudesp)("Select DISTINCT CodigoMunicipio, Municipio from OrgaoAudesp WHERE CodigoMunicipio = @CodigoMunicipio", New With {.CodigoMunicipio = CodigoMunicipio}).FirstOrDefault

            Return OrgaoAudesp
        Catch ex As Exception
            MsgBox("Erro ao carregar Orgão Audesp!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetOrgaoAudespEntidade(ByVal CodigoMunicipio As String, ByVal CodigoEntidade As String) As OrgaoAudesp
        'OrgaoAudesp
        Try
            ' Only the entity fields are filled here. The municipality code and name stay at their
            ' defaults even though they are part of the filter.
            Dim OrgaoAudesp As OrgaoAudesp = banco.Query(Of OrgaoAudesp)("Select DISTINCT CodigoEntidade, NomeEntidade from OrgaoAudesp WHERE CodigoMunicipio = @CodigoMunicipio AND CodigoEntidade = @CodigoEntidade", New With {.CodigoMunicipio = CodigoMunicipio, .CodigoEntidade = CodigoEntidade}).FirstOrDefault

            Return OrgaoAudesp
        Catch ex As Exception
            MsgBox("Erro ao carregar Orgão Audesp!", vbInformation)
            Return Nothing
        End Try
    End Function

End Class
