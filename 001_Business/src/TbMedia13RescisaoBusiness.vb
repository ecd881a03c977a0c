''' <summary>
''' Stores and sums average lines per employee and item for the session company, firm, year and
''' month. Insert puts the item code in CODVENDES, HM rounded to two places in HVENDES and
''' ValorParaMedia in VALVENDES, replacing commas with dots so that comma-decimal text is written
''' with a dot: for example, HM 7.456 rounds to 7.46, which is written as '7.46'. Insert and Delete
''' turn Execute's affected-row count into a Boolean, so any nonzero count gives True. Delete clears
''' every row for the chapa in that period. VerificaMedia13Rescisao sums VALVENDES into Valor for
''' rows with Previdencia 'S', and returns Nothing on error.
''' </summary>
Public Class TbMedia13RescisaoBusiness
    Inherits Connection

    Public Function Insert(funcionarioAtual As Funcionario, itemAtual As Item, HM As Decimal, ValorParaMedia As Decimal, Previdencia As String) As Boolean
        Try
            Dim i = banco.Execute("INSERT INTO TbMedia13Rescisao ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, Parametro, Previdencia ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", " & funcionarioAtual.Codigo & ", @Digito, " & itemAtual.Codigo & ", '" & Replace(Math.Round(HM, 2), ",", ".") & "', '" & Replace(ValorParaMedia, ",", ".") & "', @CodTab, @Parametro, @Previdencia )", New With {.Digito = funcionarioAtual.Digito, .CodTab = itemAtual.CodigoTabela, .Parametro = itemAtual.Variavel, .Previdencia = Previdencia})
            Return i
        Catch x As Exception
            MsgBox("Erro ao inserir Média 13 Rescisão!", vbExclamation, "Insert")
            Return False
        End Try
    End Function
    Public Function Delete(codigo As Integer) As Boolean
        Try
            Dim d = banco.Execute("DELETE FROM TbMedia13Rescisao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = " & codigo & "")
            Return d
        Catch ex As Exception
            MsgBox("Erro ao deletar TbMedia13Rescisao do funcionário: " & codigo & "!", vbExclamation, "Delete")
            Return False
        End Try
    End Function
    Public Function VerificaMedia13Rescisao(codigo As Integer) As TbMedia13Rescisao
        Try
            Dim Afa = banco.Query(Of TbMedia13Rescisao)("SELECT SUM (VALVENDES) AS Valor FROM TbMedia13Rescisao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Previdencia = 'S'").FirstOrDefault
            Return Afa
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
