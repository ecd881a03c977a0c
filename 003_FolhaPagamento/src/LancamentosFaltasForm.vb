' Declares the state fields of a partial Windows Forms class; no logic runs here.
Imports Business
Imports Class_equipamento
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LancamentosFaltasForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '
    ' Membros privados.
    '

    Private operacao As EnumHelper.OperacaoNet
    Private RANDLE, Digito, codigoAnt As Integer
    Private MesInicioAnt, AnoInicioAnt, MesRetornoAnt, AnoRetornoAnt As Integer
    Private tipoFaltaAnt As Integer
    ''' <summary>
    ''' Unlike the Integer fields, which start at 0, this field can hold no date at all.
    ''' </summary>
    Private inicioAnt As Nullable(Of DateTime)


    ''' <summary>
    ''' This is the only Public field, so code outside the form can read or set it.
    ''' </summary>
    Public chapa As Integer
    Private funcionariosNaoSelecionadosList, secoesNaoSelecionadosList, fucaoNaoSelecionadosList As Object
    ''' <summary>
    ''' At class level, Dim makes this field Private.
    ''' </summary>
    Dim secoesSelecionadas As IEnumerable(Of Integer)


End Class
