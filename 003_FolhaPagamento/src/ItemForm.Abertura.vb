' Runs the item form's opening: it centres the form and, when contarItemClonar reports none, adds
' the family-allowance deduction item through ManutencaoItem. It then shows the first item and
' fills both period combo boxes from the periods RelatorioFolhaPagamentoBusiness reports,
' preselecting the current Shared month and year. Finally it puts the toolbar in its start state
' with no operation pending.
Imports Business
Imports System.Data.OleDb
Imports System.EnterpriseServices
Imports System.Data.SqlClient
Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

    Private WithEvents SubElementoToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents novoSubElementoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarSubElementoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarSubElementoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirSubElementoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarSubElementoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents codigoBancoTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaobancoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label52 As System.Windows.Forms.Label
    Private WithEvents Label53 As System.Windows.Forms.Label

    ''' <summary>
    ''' Reports whether any EntidadeForm is among the open forms; the loop returns True on the first
    ''' one it meets, so its body runs at most once.
    ''' </summary>
    Public Function VerificaAbertura()
        For Each fm As EntidadeForm In Application.OpenForms.OfType(Of EntidadeForm)()
            Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Table 97 holds the family allowance paid by deduction (ValoresBusiness reads it as
    ''' VerificaValoresDeducaoSalarioFamilia, CalculaValores sums it with tables 03 and 08). A firm
    ''' without one gets it on opening the items: a copy of its family-allowance item (table 03,
    ''' ItemBusiness.VerificaItemClonar) under the first free earning code after it. A firm without
    ''' a family-allowance item is left as it is.
    ''' </summary>
    Private Sub ManutencaoItem()
        Dim origem As String = New ItemBusiness().VerificaItemClonar()
        ' Stops when the source code is missing or does not read as a number above zero, so no
        ' clone is made from code 0.
        If String.IsNullOrEmpty(origem) OrElse Val(origem) = 0 Then Exit Sub
        Dim codigo As Integer = CInt(Val(origem)) + 1
        ' Walks upward from the code after the source and stops at the first code for which
        ' GeraCodigo returns 0, or at 500; with source 3 and codes 4 and 5 answering nonzero,
        ' codigo ends at 6.
        Do While codigo < 500 AndAlso New ItemBusiness().GeraCodigo(codigo) <> 0
            codigo += 1
        Loop
        ' If every code below 500 answered nonzero, nothing is cloned.
        If codigo >= 500 Then Exit Sub
        Call New ItemBusiness().ClonarAFPAI03Manutencao([Shared].Firma, CInt(Val(origem)), "SAL.FAMILIA DEDUCAO", "SALÁRIO FAMÍLIA - DEDUÇÃO", codigo)
    End Sub


    Private Sub ItemForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area: a 1920-wide area and an 800-wide
        ' form give x = 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()
        Dim contador
        contador = New ItemBusiness().contarItemClonar()
        ' The clone check runs before the first item is loaded, so a newly added item is already
        ' stored when GetFirst reads.
        If contador = 0 Then
            ManutencaoItem()
        End If


        Item = New ItemBusiness().GetFirst()
        Carregar(Item)



        CarregaPeriodo([Shared].Ano, [Shared].Mes)


        Trava(EnumHelper.Botoes.Inicio)
        Operacao = EnumHelper.OperacaoNet.Nenhum
        botoesToolStrip.Focus()
        novoButton.Select()
        subelementoTextBox.Enabled = False
        descricaoSubelementoTextBox.Enabled = False

    End Sub
    ''' <summary>
    ''' The Ano and Mes arguments only pick the preselected entry; the list itself comes from
    ''' VerificaPeriodo.
    ''' </summary>
    Public Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim result = New RelatorioFolhaPagamentoBusiness().VerificaPeriodo()
            Dim empenhoList As New List(Of String)
            Dim empenhoList2 As New List(Of String)
            empenhoList.Clear()
            empenhoList2.Clear()
            For Each x In result
                ' Each entry is the two-digit month, a slash, then the year, so month 3 starts
                ' with "03/".
                empenhoList.Add(Format(x.MES, "00") & "/" & x.ANO)
                empenhoList2.Add(Format(x.MES, "00") & "/" & x.ANO)
            Next
            Dim dt As New DataTable
            dt.Columns.Add("id", System.Type.GetType("System.String"))
            dt.Columns.Add("descricao", System.Type.GetType("System.String"))

            ' Each combo box gets its own table, so choosing in one does not move the selection of
            ' the other through a shared binding.
            Dim dt2 As New DataTable
            dt2.Columns.Add("id", System.Type.GetType("System.String"))
            dt2.Columns.Add("descricao", System.Type.GetType("System.String"))

            For Each s As String In empenhoList
                ' The value is the text's first two characters, the month alone, and the year
                ' shows only in the description.
                dt.Rows.Add(Mid(s, 1, 2), s)                'add data mesactivo
            Next
            For Each s As String In empenhoList2
                dt2.Rows.Add(Mid(s, 1, 2), s)                'add data mesactivo
            Next
            Dim ds As New DataSet
            ds.Tables.Add(dt)
            Dim ds2 As New DataSet
            ds2.Tables.Add(dt2)

            If result IsNot Nothing Then
                periodoInicialComboBox.DataSource = ds.Tables(0).DefaultView
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"

            End If

            If result IsNot Nothing Then
                periodoFinalComboBox.DataSource = ds2.Tables(0).DefaultView
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"

            End If

            ' Setting Text selects the matching entry when the current month and year are in the
            ' list.
            periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
            periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano
        Catch ex As Exception
            ' Any failure while loading periods is shown in a message box titled with the form's
            ' caption.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
