''' <summary>
''' Holds one job-role record as auto-implemented properties with no methods, validation or logic of
''' its own, so every value is simply whatever a caller last assigned. Value-type members declared
''' with a question mark are nullable and start at Nothing in a new instance, and code that reads
''' them has to tell Nothing apart from zero or False. The numbered series are separate properties
''' rather than arrays, so any code that walks them by position must either name each one or reach
''' them through reflection.
''' </summary>
Public Class CargosFuncoes
    ''' <summary>
    ''' CODFUN is a plain Integer, so a freshly created instance reads 0 here, and an unassigned
    ''' code looks the same as an explicit 0.
    ''' </summary>
    Public Property CODFUN As Integer
    Public Property DESCRICAO As String
    ''' <summary>
    ''' This Boolean? has three states, and a VB If test on a Nothing value takes the Else branch
    ''' just as False would, so callers that must treat "not set" differently should check HasValue
    ''' first.
    ''' </summary>
    Public Property FuncaoAtiva As Boolean?
    Public Property PROVIMENTO As String
    ''' <summary>
    ''' Stored as free text with no format check, so any parsing of its content is left to the code
    ''' that reads it.
    ''' </summary>
    Public Property FXINI As String
    ''' <summary>
    ''' In VB, arithmetic on a Decimal? that holds Nothing gives Nothing rather than zero, so totals
    ''' built from Valor or FMSS can end up empty unless callers use GetValueOrDefault.
    ''' </summary>
    Public Property Valor As Decimal?
    Public Property FMSS As Decimal?
    ''' <summary>
    ''' Unlike most of the numeric members, Periodicidade is not nullable and defaults to 0.
    ''' </summary>
    Public Property Periodicidade As Integer
    Public Property CBO As String
    Public Property PisoSalarial As Decimal?
    Public Property Anuenio As String
    Public Property Quinquenio As String
    Public Property CALC14 As String
    Public Property DecimoTerceiro As String
    Public Property EvolucaoFuncional As String
    Public Property ProgressaoFaixaSalarial As Boolean?
    Public Property SextaParte As String
    Public Property SPAnos As Integer?
    ''' <summary>
    ''' SPPorcentagem is an Integer?, so only whole numbers fit here, and a value such as 2.5 cannot
    ''' be stored without rounding by the caller.
    ''' </summary>
    Public Property SPPorcentagem As Integer?
    Public Property ADICIONAL As String
    Public Property Ats_s As String
    Public Property Professor As Boolean?
    Public Property CodFunFirma1 As Integer?
    Public Property IDCarreira As Integer?
    ''' <summary>
    ''' ANO1 through ANO40 are forty independent Integer? properties, and nothing here enforces any
    ''' order or relation between neighbouring entries.
    ''' </summary>
    Public Property ANO1 As Integer?
    Public Property ANO2 As Integer?
    Public Property ANO3 As Integer?
    Public Property ANO4 As Integer?
    Public Property ANO5 As Integer?
    Public Property ANO6 As Integer?
    Public Property ANO7 As Integer?
    Public Property ANO8 As Integer?
    Public Property ANO9 As Integer?
    Public Property ANO10 As Integer?
    Public Property ANO11 As Integer?
    Public Property ANO12 As Integer?
    Public Property ANO13 As Integer?
    Public Property ANO14 As Integer?
    Public Property ANO15 As Integer?
    Public Property ANO16 As Integer?
    Public Property ANO17 As Integer?
    Public Property ANO18 As Integer?
    Public Property ANO19 As Integer?
    Public Property ANO20 As Integer?
    Public Property ANO21 As Integer?
    Public Property ANO22 As Integer?
    Public Property ANO23 As Integer?
    Public Property ANO24 As Integer?
    Public Property ANO25 As Integer?
    Public Property ANO26 As Integer?
    Public Property ANO27 As Integer?
    Public Property ANO28 As Integer?
    Public Property ANO29 As Integer?
    Public Property ANO30 As Integer?
    Public Property ANO31 As Integer?
    Public Property ANO32 As Integer?
    Public Property ANO33 As Integer?
    Public Property ANO34 As Integer?
    Public Property ANO35 As Integer?
    Public Property ANO36 As Integer?
    Public Property ANO37 As Integer?
    Public Property ANO38 As Integer?
    Public Property ANO39 As Integer?
    Public Property ANO40 As Integer?
    ''' <summary>
    ''' Faixa1 through Faixa40 are forty separate string properties, one for each number from 1 to
    ''' 40.
    ''' </summary>
    Public Property Faixa1 As String
    Public Property Faixa2 As String
    Public Property Faixa3 As String
    Public Property Faixa4 As String
    Public Property Faixa5 As String
    Public Property Faixa6 As String
    Public Property Faixa7 As String
    Public Property Faixa8 As String
    Public Property Faixa9 As String
    Public Property Faixa10 As String
    Public Property Faixa11 As String
    Public Property Faixa12 As String
    Public Property Faixa13 As String
    Public Property Faixa14 As String
    Public Property Faixa15 As String
    Public Property Faixa16 As String
    Public Property Faixa17 As String
    Public Property Faixa18 As String
    Public Property Faixa19 As String
    Public Property Faixa20 As String
    Public Property Faixa21 As String
    Public Property Faixa22 As String
    Public Property Faixa23 As String
    Public Property Faixa24 As String
    Public Property Faixa25 As String
    Public Property Faixa26 As String
    Public Property Faixa27 As String
    Public Property Faixa28 As String
    Public Property Faixa29 As String
    Public Property Faixa30 As String
    Public Property Faixa31 As String
    Public Property Faixa32 As String
    Public Property Faixa33 As String
    Public Property Faixa34 As String
    Public Property Faixa35 As String
    Public Property Faixa36 As String
    Public Property Faixa37 As String
    Public Property Faixa38 As String
    Public Property Faixa39 As String
    Public Property Faixa40 As String
    Public Property PORC As Integer?
    ''' <summary>
    ''' The PHAno series stops at 35, five short of the ANO series, so a loop that covers both
    ''' series needs a separate upper bound for each.
    ''' </summary>
    Public Property PHAno1 As Integer?
    Public Property PHAno2 As Integer?
    Public Property PHAno3 As Integer?
    Public Property PHAno4 As Integer?
    Public Property PHAno5 As Integer?
    Public Property PHAno6 As Integer?
    Public Property PHAno7 As Integer?
    Public Property PHAno8 As Integer?
    Public Property PHAno9 As Integer?
    Public Property PHAno10 As Integer?
    Public Property PHAno11 As Integer?
    Public Property PHAno12 As Integer?
    Public Property PHAno13 As Integer?
    Public Property PHAno14 As Integer?
    Public Property PHAno15 As Integer?
    Public Property PHAno16 As Integer?
    Public Property PHAno17 As Integer?
    Public Property PHAno18 As Integer?
    Public Property PHAno19 As Integer?
    Public Property PHAno20 As Integer?
    Public Property PHAno21 As Integer?
    Public Property PHAno22 As Integer?
    Public Property PHAno23 As Integer?
    Public Property PHAno24 As Integer?
    Public Property PHAno25 As Integer?
    Public Property PHAno26 As Integer?
    Public Property PHAno27 As Integer?
    Public Property PHAno28 As Integer?
    Public Property PHAno29 As Integer?
    Public Property PHAno30 As Integer?
    Public Property PHAno31 As Integer?
    Public Property PHAno32 As Integer?
    Public Property PHAno33 As Integer?
    Public Property PHAno34 As Integer?
    Public Property PHAno35 As Integer?
    ''' <summary>
    ''' PHFX1 through PHFX35 are strings and follow the same 35-entry count as PHAno.
    ''' </summary>
    Public Property PHFX1 As String
    Public Property PHFX2 As String
    Public Property PHFX3 As String
    Public Property PHFX4 As String
    Public Property PHFX5 As String
    Public Property PHFX6 As String
    Public Property PHFX7 As String
    Public Property PHFX8 As String
    Public Property PHFX9 As String
    Public Property PHFX10 As String
    Public Property PHFX11 As String
    Public Property PHFX12 As String
    Public Property PHFX13 As String
    Public Property PHFX14 As String
    Public Property PHFX15 As String
    Public Property PHFX16 As String
    Public Property PHFX17 As String
    Public Property PHFX18 As String
    Public Property PHFX19 As String
    Public Property PHFX20 As String
    Public Property PHFX21 As String
    Public Property PHFX22 As String
    Public Property PHFX23 As String
    Public Property PHFX24 As String
    Public Property PHFX25 As String
    Public Property PHFX26 As String
    Public Property PHFX27 As String
    Public Property PHFX28 As String
    Public Property PHFX29 As String
    Public Property PHFX30 As String
    Public Property PHFX31 As String
    Public Property PHFX32 As String
    Public Property PHFX33 As String
    Public Property PHFX34 As String
    Public Property PHFX35 As String
    ''' <summary>
    ''' GeraAudesp is an Integer? rather than a Boolean, so any value it holds is read as a number
    ''' and no set of allowed values is enforced here.
    ''' </summary>
    Public Property GeraAudesp As Integer?
    Public Property CodigoTCE As String
    Public Property CargoPolitico As String
    Public Property HORAS_MEN As Integer?
    Public Property HORAS_SEM As Integer?
    Public Property Vagas As Integer?
    Public Property Regime As Integer?
    Public Property TipoCargo As Integer?
    Public Property Escolaridade As Integer?
    Public Property ExercicioAtividade As Integer?
    Public Property TipoCadastro As Integer?
    ''' <summary>
    ''' A DtVigencia that has not been set is Nothing, which is distinct from DateTime.MinValue.
    ''' </summary>
    Public Property DtVigencia As DateTime?
    Public Property Responsavel As Integer?
    ''' <summary>
    ''' VB name lookup ignores case, so Observacao compiles to this member, but case-sensitive
    ''' reflection by name or a case-sensitive serializer will see only the lower-case spelling.
    ''' </summary>
    Public Property observacao As String
    Public Property Confianca As Integer?
    Public Property AcumCargo As Integer?
    Public Property DedicExcl As String
    Public Property ContagemEsp As Integer?
    ''' <summary>
    ''' Patronal is nullable like the other Decimal? members, so arithmetic on it in VB propagates
    ''' Nothing when no value is set.
    ''' </summary>
    Public Property Patronal As Decimal?
End Class
