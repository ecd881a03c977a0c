''' <summary>
''' Holds one history row for an employee record, with lotação and exercise dates, current and past
''' functions, unit, situation, secondment fields and leave-period counters. Three write-only
''' setters at the end run an incoming value through CDate and store the result in the matching
''' nullable date. This lets a mapper feed them raw column values.
''' </summary>
Public Class LotacaoHistorico
    Public Property DataLotacao As Date?
    Public Property ExercicioAtividade As String
    Public Property CHAPA As Integer
    Public Property NOME As String
    Public Property funcao As String
    Public Property DataExercicio As Date?
    Public Property DataHistorico As Date?
    Public Property funcaogoverno As String
    Public Property formaprovimento As String
    Public Property cargoRemunerado As String
    Public Property unidadeLotacao As String
    Public Property Situacao As String
    Public Property TipoAposentadoria As String
    Public Property CodigoEntidade As String
    Public Property CodigoMunicipio As String
    Public Property MunicipioCedido As String
    Public Property EntidadeCedido As String
    Public Property faixasalarial As String
    Public Property salario As Decimal?
    Public Property ID As Integer
    Public Property TipoRegistro As String
    Public Property DataAudesp As String
    Public Property DIGITO As Integer
    Public Property DTAADMISSAO As Date?
    Public Property DTDEMISSAO As Date?
    Public Property ATIVID As Integer
    Public Property CGFUNCAO As Integer
    Public Property TEMPO_LP As String
    Public Property DIAS_LP As String
    Public Property FALTAS_LP As Integer
    Public Property DataInicioLP As Date?
    Public Property LPAlteraPeriodo As Boolean
    Public Property DTINCLUSAO As Date?
    Public Property TPREGISTRO As Integer
    ''' <summary>
    ''' CodEnt, CodMun, MunCedido and EntCedido are separate from CodigoEntidade, CodigoMunicipio,
    ''' MunicipioCedido and EntidadeCedido. Setting one leaves the other as it was.
    ''' </summary>
    Public Property CodEnt As String
    Public Property CodMun As String
    Public Property MunCedido As String
    Public Property EntCedido As String
    Public Property FuncaoAtual As String
    Public Property FuncaoComissaoAtual As String
    Public Property FuncaoConfiancaAtual As String
    Public Property FUNCAOReadaptadaAtual As String
    Public Property cnpjCess As String
    Public Property respRemun As Boolean
    Public Property matricCed As String
    Public Property dtAdmCed As Date?
    Public Property indRemunCargo As Boolean
    Public Property DtExercicioAnt As Date?
    Public Property DtLotacaoAnt As Date?
    Public Property Codigo As Integer
    ''' <summary>
    ''' The text setters below write DataExercicio and DataLotacao only, so DTEXERCICIO and
    ''' DTLOTACAO are not touched by them.
    ''' </summary>
    Public Property DTEXERCICIO As Date?
    Public Property DTLOTACAO As Date?
    Public Property Valor As Decimal?
    ' Dates read through the type map of LotacaoHistoricoBusiness: text is read in the program's culture.
    Public WriteOnly Property DataExercicioTexto As Object
        Set(valor As Object)
            ' CDate turns Nothing into the default Date, 1/1/0001, so the nullable ends up with a
            ' value and not Nothing. A DBNull or unparsable value throws InvalidCastException.
            DataExercicio = CDate(valor)
        End Set
    End Property
    Public WriteOnly Property DataLotacaoTexto As Object
        Set(valor As Object)
            DataLotacao = CDate(valor)
        End Set
    End Property
    Public WriteOnly Property DataHistoricoTexto As Object
        Set(valor As Object)
            DataHistorico = CDate(valor)
        End Set
    End Property
End Class
