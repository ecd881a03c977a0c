' Loads and saves the health-plan parameters for one company, year and month in TbPlanoSaude,
' using Empresa, Ano and Mes from the inherited Connection as the key. A row holds four numbered
' sets of FxP, Aliq, DeduInd, DeduFami, Idade and DeduIdade columns plus PlanoIndividual and
' PlanoFamiliar, copied by name between the table and PlanoSaude through Dapper.
' VerificaPlanoSaude counts the rows for the period, Get reads the first of them, and Insert and
' Update write one.
Imports Dapper

Public Class PlanoSaudeBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns Nothing both when the period has no row and, after a message box, when the query
    ''' fails.
    ''' </summary>
    Public Function [Get]() As PlanoSaude
        Try
            Dim plano As PlanoSaude
            Dim sql = "SELECT FXP1, FXP2, FXP3, FXP4, Aliq1, Aliq2, Aliq3, Aliq4, " & _
                "DeduInd1, DeduInd2, DeduInd3, DeduInd4, DeduFami1, DeduFami2, DeduFami3, DeduFami4, " & _
                "PlanoIndividual, PlanoFamiliar, Idade1, Idade2, Idade3, Idade4, Deduidade1, Deduidade2, " & _
                "Deduidade3, Deduidade4 " & _
                "FROM TbPlanoSaude " & _
                "WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes"

            plano = banco.Query(Of PlanoSaude)(sql, New With {Empresa, Ano, Mes}).FirstOrDefault

            Return plano
        Catch ex As Exception
            MsgBox("Erro ao listar planos de saúde!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of rows for the current company, year and month, so 0 means the period is
    ''' not yet stored; -1 marks an error, apart from any real count.
    ''' </summary>
    Public Function VerificaPlanoSaude() As Integer
        Try
            Dim Lista As Integer
            Dim sql = "SELECT COUNT (*) FROM TBPlanoSaude WHERE codemp = @Empresa AND ano = @Ano AND mes = @Mes"

            Lista = banco.Query(Of Integer)(sql, New With {Empresa, Ano, Mes}).SingleOrDefault
            Return Lista
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The key columns come from the inherited Empresa, Ano and Mes, while every other value is
    ''' bound by name from the properties of the PlanoSaude object.
    ''' </summary>
    Public Function Insert(plano As PlanoSaude) As Boolean
        Try
            Dim sql = "INSERT INTO TBPlanoSaude ( " & _
            "CODEMP, " & _
            "ANO, " & _
            "MES, " & _
            "FxP1, " & _
            "FxP2, " & _
            "FxP3, " & _
            "FxP4, " & _
            "Aliq1, " & _
            "Aliq2, " & _
            "Aliq3, " & _
            "Aliq4, " & _
            "DeduInd1, " & _
            "DeduInd2, " & _
            "DeduInd3, " & _
            "DeduInd4, " & _
            "DeduFami1, " & _
            "DeduFami2, " & _
            "DeduFami3, " & _
            "DeduFami4, " & _
            "PlanoIndividual, " & _
            "PlanoFamiliar, " & _
            "Idade1, " & _
            "Idade2, " & _
            "Idade3, " & _
            "Idade4, " & _
            "DeduIdade1, " & _
            "DeduIdade2, " & _
            "DeduIdade3, " & _
            "DeduIdade4 " & _
            ") " & _
            "VALUES " & _
            "( " & _
            "" & Empresa & ", " & _
            "" & Ano & ", " & _
            "" & Mes & ", " & _
            "@FxP1, @FxP2, @FxP3, @FxP4, @Aliq1, @Aliq2, @Aliq3, @Aliq4, @DeduInd1, @DeduInd2, @DeduInd3, " & _
            "@DeduInd4, @DeduFami1, @DeduFami2, @DeduFami3, @DeduFami4, @PlanoIndividual, @PlanoFamiliar, " & _
            "@Idade1, @Idade2, @Idade3, @Idade4, @DeduIdade1, @DeduIdade2, @DeduIdade3, @DeduIdade4 " & _
            ")"

            banco.Execute(sql, plano)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites all parameter columns of every row matching the current company, year and month;
    ''' the key columns are left as they are, and a period with no row changes nothing but still
    ''' returns True.
    ''' </summary>
    Public Function Update(plano As PlanoSaude) As Boolean
        Try
            Dim sql = "UPDATE TbPlanoSaude SET " & _
            "FXP1 = @FxP1, " & _
            "FXP2 = @FxP2, " & _
            "FXP3 = @FxP3, " & _
            "FXP4 = @FxP4, " & _
            "Aliq1 = @Aliq1, " & _
            "Aliq2 = @Aliq2, " & _
            "Aliq3 = @Aliq3, " & _
            "Aliq4 = @Aliq4, " & _
            "DeduInd1 = @DeduInd1, " & _
            "DeduInd2 = @DeduInd2, " & _
            "DeduInd3 = @DeduInd3, " & _
            "DeduInd4 = @DeduInd4, " & _
            "DeDuFami1 = @DeDuFami1, " & _
            "DeDuFami2 = @DeDuFami2, " & _
            "DeDuFami3 = @DeDuFami3, " & _
            "DeDuFami4 = @DeDuFami4 ," & _
            "PlanoFamiliar = @PlanoFamiliar, " & _
            "PlanoIndividual = @PlanoIndividual, " & _
            "Idade1 = @Idade1, " & _
            "Idade2 = @Idade2, " & _
            "Idade3 = @Idade3, " & _
            "Idade4 = @Idade4, " & _
            "DeduIdade1 = @DeduIdade1, " & _
            "DeduIdade2 = @DeduIdade2, " & _
            "DeduIdade3 = @DeduIdade3, " & _
            "DeduIdade4 = @DeduIdade4 " & _
            "WHERE CODEMP = " & Empresa & " AND ANO = " & Ano & " AND mes = " & Mes & ""

            ' Dapper fills each @ name from the property of the same name on the object, so the
            ' object needs one for every column listed.
            banco.Execute(sql, plano)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
