' Lets the user pick a destination movement for the shared year and month and generate its
' variable entries. On load the form centres itself and fills the combo from
' MovimentoCadastroBusiness, with each code as the value. On click, the selected code is stored in
' the Movimento field. Then the existing entries are counted: with none, they are inserted
' directly; with some, the user is asked whether to delete them and generate again.
Imports System.Data.SqlClient
Imports System.Data
Imports Business


Public Class ManutencaoLancamentosVariaveisForm

    Dim Movimento As Integer

    ''' <summary>
    ''' Returns True when any instance of this form type is in Application.OpenForms, including this
    ''' one once shown. With no As clause the Boolean comes back as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim Form = Application.OpenForms.OfType(Of ManutencaoLancamentosVariaveisForm)()

        If Form.Any Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub ManutencaoLancamentosVariaveisForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary working area: a width of 1920 and a form of 800 gives x
        ' = 560. The Double from "/" is narrowed to Integer.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        AlimentaMovimento()
    End Sub
    Private Sub AlimentaMovimento()

        ' Any exception is shown, and the combo then keeps its designer items "2025" and "2026",
        ' none of them selected.
        Try
            ' The lookup is filtered by the shared year, month and movement; each result supplies
            ' MOVIMENTO and DESCRICAO.
            Dim verificaMovimento = New MovimentoCadastroBusiness().VerificaMovimentoID([Shared].Ano, [Shared].Mes, [Shared].Movimento)

            Dim lista As New List(Of String)
            lista.Clear()
            For Each item In verificaMovimento
                lista.Add(item.MOVIMENTO & " - " & item.DESCRICAO)
            Next

            Dim dt As DataTable

            dt = New DataTable()
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            Dim itemLista As String

            For Each itemLista In lista
                ' The id is the code before " - " in the display text, so "105 - X" gives "105".
                dt.Rows.Add(Split(itemLista, " - ")(0), itemLista)
            Next

            Dim ds As New DataSet()
            ds.Tables.Add(dt)

            If verificaMovimento IsNot Nothing Then
                ' An empty result still binds an empty table, which leaves SelectedValue as
                ' Nothing.
                Me.movimentoComboBox.DataSource = ds.Tables(0).DefaultView
                Me.movimentoComboBox.DisplayMember = "descricao"
                Me.movimentoComboBox.ValueMember = "id"
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar os movimentos." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub manutencaoButton_Click(sender As Object, e As EventArgs) Handles manutencaoButton.Click

        ' SelectedValue is that code, converted to Integer on assignment. With no movement listed
        ' it is Nothing, which would copy into movement 0.
        If Me.movimentoComboBox.SelectedValue Is Nothing Then
            MsgBox("Nenhum movimento de destino selecionado.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The field keeps this code for the count, delete and insert calls below.
        Movimento = Me.movimentoComboBox.SelectedValue

        Dim objBusiness As LancamentosVariaveisBusiness = New LancamentosVariaveisBusiness()

        ' A count above zero means entries already exist for this year, month and movement.
        Dim verificaLancamentos = New LancamentosVariaveisBusiness().VerificaLancamento([Shared].Ano, [Shared].Mes, Movimento)

        If verificaLancamentos > 0 Then

            Dim result As MsgBoxResult = MsgBox("Já existem lançamentos gerados para este movimento." & vbNewLine & vbNewLine & "Deseja excluir os lançamentos existentes e gerar novamente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação")

            ' Answering No leaves the existing entries untouched and shows no message.
            If result = vbYes Then

                ' Insertion runs only after a successful delete, so a failed delete regenerates
                ' nothing.
                If Not objBusiness.ExcluirLancamentos([Shared].Ano, [Shared].Mes, Movimento) Then
                    MsgBox("Erro ao excluir os lançamentos existentes.", MsgBoxStyle.Critical)

                Else
                    If Not objBusiness.InsertLancamentos([Shared].Ano, [Shared].Mes, Movimento) Then
                        MsgBox("Erro ao gerar os novos lançamentos.", MsgBoxStyle.Critical)

                    Else
                        MsgBox("A manutenção dos lançamentos variáveis foi concluída com sucesso.", MsgBoxStyle.Information, "Processo Finalizado")
                    End If
                End If
            End If

        Else

            ' With no existing entries the insert runs without asking for confirmation.
            If Not objBusiness.InsertLancamentos([Shared].Ano, [Shared].Mes, Movimento) Then
                MsgBox("Erro ao gerar os lançamentos.", MsgBoxStyle.Critical)

            Else
                MsgBox("A manutenção dos lançamentos variáveis foi concluída com sucesso.", MsgBoxStyle.Information, "Processo Finalizado")

            End If
        End If

    End Sub

End Class
