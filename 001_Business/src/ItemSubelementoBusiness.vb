' Maintains the subelements of an item in table ItemSubelemento, each row keyed by company,
' branch, year, month, item, subelement and movement type. Most methods take the company, branch
' and period from [Shared]. InserirSubelemento takes branch and period as arguments, and
' ManutencaoContabil copies a whole origin period into a destination period. Queries return
' Nothing or 1 on failure and writes return False, and some failures also show a message box.
Imports System.Data.SqlClient
Imports Dapper
Public Class ItemSubElementoBusiness : Inherits Connection

    ''' <summary>
    ''' Copies the origin period's subelements into the destination period for the current company
    ''' and branch. Rows are matched by item, subelement and movement type. Rows that already exist
    ''' in the destination are overwritten, and missing ones are added. The two statements run
    ''' separately, so if the insert fails the update stays applied and False is returned.
    ''' </summary>
    Public Function ManutencaoContabil(ByVal anoDestino As String, ByVal mesDestino As String, ByVal anoOrigem As String, ByVal mesOrigem As String) As Boolean
        Try

            ' The join requires equal Subelemento and TipMovto, so only Descricao can actually
            ' change on matched rows. Origin rows with no destination match have a null d and are
            ' not updated.
            banco.Execute("update d set 
                            d.Subelemento = o.Subelemento, d.Descricao = o.Descricao, d.TipMovto = o.TipMovto
                            from ItemSubelemento o left join ItemSubelemento d ON
                             o.codemp = d.codemp and o.codfirma = d.codfirma and 
                             d.ano = @anoDestino and d.mes = @mesDestino and o.item = d.item and o.subelemento = d.subelemento and o.tipmovto = d.tipmovto 
                            where o.codemp = @empresa and o.codfirma = @firma and o.ano = @anoOrigem and o.mes = @mesOrigem",
                          New With {.anoDestino = anoDestino, _
                                    .mesDestino = mesDestino, _
                                    .empresa = [Shared].Empresa, _
                                    .firma = [Shared].Firma, _
                                    .anoOrigem = anoOrigem, _
                                    .mesOrigem = mesOrigem})

            ' Inserts only origin rows that have no match in the destination period. For example,
            ' with origin subelements 1 and 2 of item 10 and destination subelement 1, subelement 1
            ' was updated above and only 2 is inserted.
            banco.Execute("INSERT INTO ItemSubElemento (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto)
                            Select o.codemp, o.codfirma, @anoDestino, @mesDestino, o.Item, o.Subelemento, o.Descricao, o.TipMovto
                            From ItemSubelemento o left Join ItemSubelemento d ON
            		         o.codemp = d.codemp And o.codfirma = d.codfirma And
                             d.ano = @anoDestino And d.mes = @mesDestino And o.item = d.item And o.subelemento = d.subelemento And o.tipmovto = d.tipmovto 
            		        where o.codemp = @empresa And o.codfirma = @firma And o.ano = @anoOrigem And o.mes = @mesOrigem And d.item Is null",
                          New With {.anoDestino = anoDestino, _
                                    .mesDestino = mesDestino, _
                                    .empresa = [Shared].Empresa, _
                                    .firma = [Shared].Firma, _
                                    .anoOrigem = anoOrigem, _
                                    .mesOrigem = mesOrigem})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the company comes from [Shared]. Branch, year and month are the caller's, so unlike
    ''' Insert this can write to any branch and period.
    ''' </summary>
    Public Function InserirSubelemento(Codfirma As Integer, Ano As Integer, Mes As Integer, item As Integer, subelemento As Integer, descricao As String, tipmovto As String) As Boolean
        Try
            banco.Execute("INSERT INTO ItemSubelemento ( CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto ) VALUES ( @Empresa, @Firma, @Ano, @Mes, @Item, @Subelemento, @Descricao, @TipMovto )", New With {.Empresa = [Shared].Empresa, .Firma = Codfirma, .Ano = Ano, .Mes = Mes, .Item = item, .Subelemento = subelemento, .Descricao = descricao, .TipMovto = tipmovto})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Inserir Subelemento", MsgBoxStyle.Critical, "InserirSubelemento")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the item's subelement rows in the current period. On error it returns 1, so a caller
    ''' that tests for a nonzero count treats a failure as if rows existed.
    ''' </summary>
    Public Function VerificaSubelemento(codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM ItemSubelemento WHERE Item = @Codigo AND ANO = @Ano AND MES = @Mes AND CODEMP = @Empresa AND CODFIRMA = @Firma", New With {.codigo = codigo, .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Runs the same count as VerificaSubelemento, with the same error value of 1.
    ''' </summary>
    Public Function VerificaItemSubelemento(codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM ItemSubelemento WHERE Item = @Codigo AND ANO = @Ano AND MES = @Mes AND CODEMP = @Empresa AND CODFIRMA = @Firma", New With {.codigo = codigo, .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty list when the item has no subelements in the period, and Nothing on error
    ''' with no message.
    ''' </summary>
    Public Function ListSubElemento(item As Integer) As List(Of ItemSubElemento)
        Try
            Return banco.Query(Of ItemSubElemento)("SELECT Item, SubElemento, Descricao, TipMovto FROM ItemSubElemento WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND item = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = item}).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The period comes from [Shared], and Item, SubElemento, Descricao and TipMovto are bound from
    ''' the object.
    ''' </summary>
    Public Function Insert(item As ItemSubElemento) As Boolean
        Try
            banco.Execute("INSERT INTO ItemSubElemento ( codemp, codfirma, ano, mes, item, subelemento, descricao, tipmovto ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Item, @SubElemento, @Descricao, @TipMovto )", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' TipMovto is part of the row key, so the row is found by its old value in TipMovtoAnterior
    ''' and then given the new TipMovto. To change subelement 3 of item 10 from type A to B, set
    ''' TipMovtoAnterior to A and TipMovto to B. Returns True even when no row matched.
    ''' </summary>
    Public Function Update(item As ItemSubElemento) As Boolean
        Try
            banco.Execute("UPDATE ItemSubelemento SET TipMovto = @TipMovto WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Item = @Item AND Subelemento = @SubElemento AND TipMovto = @TipMovtoAnterior", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes the rows matching this item, subelement and movement type in the current company,
    ''' branch and period.
    ''' </summary>
    Public Function Delete(item As Integer, SubElemento As Integer, TipMovto As String) As Boolean
        Try
            banco.Execute("DELETE FROM ItemSubelemento WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Item = " & item & " AND Subelemento = " & SubElemento & " AND TipMovto = @TipMovto", New With {.TipMovto = TipMovto})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes all of the item's subelements in the current period, whatever their subelement or
    ''' type, and shows no message on failure.
    ''' </summary>
    Public Function DeleteCancelar(item As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM ItemSubelemento WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Item = " & item & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
