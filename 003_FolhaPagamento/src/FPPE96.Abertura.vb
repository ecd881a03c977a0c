' Sets up the form: on load it centres itself on the primary screen, calls Limpar, fills the
' calculation-type checklist and starts with the section and link filters disabled. The checklist
' is filled from ValoresBusiness. An extra 13th entry is added only when the current period's
' Valores rows have a positive BasePrev13. The selection button opens SelecaoForm modally and
' copies its four not-selected lists into this form's fields.
Imports Business

Partial Public Class FPPE96
    Inherits System.Windows.Forms.Form

    Private WithEvents descricaoSecaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoFinalTextBox As System.Windows.Forms.TextBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Returns True when at least one FPPE96 instance is in Application.OpenForms, and False
    ''' otherwise.
    ''' </summary>
    Function VerificaAbertura()
        If (From f As FPPE96 In Application.OpenForms.OfType(Of FPPE96)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FPPE96_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary working area. For example, a 1920x1040 area and an
        ' 800x600 form give the location (560, 220).
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))

        Me.Activate()

        Me.Limpar()
        Me.AlimentaTipocalculo()

        secaoGroupBox.Enabled = False
        Vinculo1TextBox.Enabled = False
        Vinculo2TextBox.Enabled = False
        Vinculo3TextBox.Enabled = False
        Vinculo4TextBox.Enabled = False
        Vinculo5TextBox.Enabled = False
        Vinculo6TextBox.Enabled = False

        SecaoCheckBox.CheckState = CheckState.Unchecked
        SecaoTodosRadioButton.Enabled = False
        SecaoSelecionarRadioButton.Enabled = False

    End Sub

    Private Sub AlimentaTipocalculo()
        Try
            Dim Dcta As String

            Dim tipoCalculo = New ValoresBusiness().VerificaTipoCalculo
            If (tipoCalculo IsNot Nothing) Then

                For Each item In tipoCalculo
                    ' Types 10, 30 and 31 start checked, and every other type starts unchecked.
                    If item.IDTipoCalculo = 10 Or item.IDTipoCalculo = 30 Or item.IDTipoCalculo = 31 Then
                        Me.tipoCalculoCheckedListBoxControl.Items.Add(item.IDTipoCalculo & " - " & item.Descricao, CheckState.Checked)
                    Else
                        Me.tipoCalculoCheckedListBoxControl.Items.Add(item.IDTipoCalculo & " - " & item.Descricao)
                    End If
                    ' Dcta stays unset until the extra entry is added. So the count query runs for
                    ' each type ID whose first digit is 1 until one query finds rows, and the 13th
                    ' entry is added at most once.
                    If Mid(item.IDTipoCalculo, 1, 1) = 1 And Dcta = "" Then
                        ' Counts the Valores rows with a positive BasePrev13 for the company,
                        ' firm, year, month and movement held in Business.Shared.
                        Dim Cta_13 = New ValoresBusiness().ContarItem("Select count(*) from Valores where codemp = " & Business.Shared.Empresa & " and codfirma = " & Business.Shared.Firma & _
                                                         " and ano = " & Business.Shared.Ano & _
                                                         " and mes = " & Business.Shared.Mes & _
                                                         " and  movto = " & Business.Shared.Movimento & " and BasePrev13 > 0 ")
                        If Cta_13 > 0 Then
                            Dcta = "S" : tipoCalculoCheckedListBoxControl.Items.Add("99 - 13º Folha Mensal")
                        End If
                    End If
                    ' Lets the UI process pending messages between items while the list fills.
                    Application.DoEvents()
                Next
            End If

        Catch ex As Exception
            ' Any failure, including one in the count query, is shown in a message box and leaves
            ' the list holding only the items added so far.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub AlimentaTodosTipocalculo()
        Try
            ' Unlike AlimentaTipocalculo, this adds every type from FichaFinanceiraBusiness
            ' pre-checked and labelled by ID, with no 13th entry.
            Dim tipoCalculo = New FichaFinanceiraBusiness().VerificaTipoCalculo
            For Each item In tipoCalculo
                Me.tipoCalculoCheckedListBoxControl.Items.Add(item.ID & " - " & item.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click
        Dim SelecaoForm = New SelecaoForm
        SelecaoForm.gbtela = Me.Name
        ' ShowDialog blocks until SelecaoForm closes, and gbtela receives this form's name.
        SelecaoForm.ShowDialog()
        ' The lists are read after the dialog closes and before Dispose is called.
        Me.secoesNaoSelecionadosList = SelecaoForm.secoesNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = SelecaoForm.fucaoNaoSelecionadosList
        Me.localTrabalhoNaoSelecionadosList = SelecaoForm.localTrabalhoNaoSelecionadosList
        Me.especialidadeNaoSelecionadosList = SelecaoForm.especialidadeNaoSelecionadosList
        SelecaoForm.Dispose()
    End Sub


End Class
