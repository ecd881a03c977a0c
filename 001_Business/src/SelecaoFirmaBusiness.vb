Imports Dapper
Imports Business.Data.DataBase
Imports Business.Data.Shared
Public Class SelecaoFirmaBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the TbSelecaoFirma rows recorded for the current company, firm, year, month and
    ''' movement on the form named by gbtela. An empty list means no selection is stored, while
    ''' Nothing follows an error already reported by a message box.
    ''' </summary>
    Public Function List(ByVal gbtela As String) As List(Of SelecaoFirma)
        Try
            Dim lista As List(Of SelecaoFirma) = Dapper.SqlMapper.Query(Of SelecaoFirma)(banco, "Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto, Formulario FROM TbSelecaoFirma where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}).ToList

            Return lista
        Catch ex As Exception
            MsgBox("Erro ao listar Firma!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal firma As Firma, ByVal gbtela As String) As Boolean
        Try
            ' The timestamp is formatted with the invariant culture as year-month-day, a literal
            ' T, then 24-hour time, so the stored text does not depend on the machine's regional
            ' settings.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim x = Dapper.SqlMapper.Execute(banco, "Insert Into TbSelecaoFirma (codemp, codfirma, ano, mes, movto, formulario, maquina, usuario, datahora) " &
                                            "values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @Maquina, @Usuario, @DataHora)",
                                             New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela,
                                                       .Maquina = System.Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = DataHora})

            ' Returns False when the insert affected zero rows; IIf returns Object, which converts
            ' to the Boolean result.
            Return IIf(x = 0, False, True)
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção da Firma!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every stored selection for the current period, movement and form, whatever machine
    ''' or user recorded it, since those columns are not in the filter. It returns True even when no
    ''' row matched.
    ''' </summary>
    Public Function Delete(ByVal gbtela As String) As Boolean
        Try
            Dim x = Dapper.SqlMapper.Execute(banco, "Delete FROM TbSelecaoFirma where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção da Firma!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class
