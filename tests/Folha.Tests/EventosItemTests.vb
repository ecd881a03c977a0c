Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The items register, opened as its launcher button opens it and driven through the handlers
''' joined for it; what it saved is read back through its Business classes.
''' </summary>
<Collection("Banco")>
Public Class EventosItemTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one and resets the
    ''' shared context to the same company and period, whatever an earlier test in the "Banco"
    ''' collection left in it.
    ''' </summary>
    Public Sub New()
        Dim u As New Utils
        u.AlimentaShared(22, 1, 2025, 12, "BW", False, 99)
    End Sub

    ''' <summary>
    ''' Clicks the new-item menu entry and returns the messages that click raised; the tests ignore
    ''' them and read the code it put in the code box.
    ''' </summary>
    Private Shared Function NovoVencimento(f As ItemForm) As List(Of String)
        Return Dialogos.Capturar(Sub() f.NovoVencimentoToolStripMenuItem.PerformClick())
    End Function

    <Fact>
    Public Sub ItemIncluiAlteraEExcluiPelaTela()
        Using f As New ItemForm
            f.Show()
            NovoVencimento(f)
            ' CInt throws if the new-item click left the box empty, so a missing code fails here
            ' and not later at the save.
            Dim codigo As Integer = CInt(f.codigoTextBox.Text)
            ' The proposed code must fall between 1 and 499; And evaluates both sides, which is
            ' harmless for two comparisons.
            Assert.True(codigo > 0 And codigo < 500)
            f.descricaoTextBox.Text = "ADICIONAL DE TESTE"
            ' Controls that are not exposed as fields of the form are reached by name through C.
            C(Of TextBox)(f, "resumoHolerithTextBox").Text = "ADIC TESTE"
            f.inssComboBox.Text = "Sim"
            f.lancamentoComboBox.Text = "Valores"
            C(Of TextBox)(f, "percentualTextBox").Text = "10,00"
            f.parametroBaseCalculoTextBox.Text = "Salario"
            ' The whole message list must be exactly the success notice, so any extra warning
            ' fails the test.
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))

            Dim salvo = New ItemBusiness().GetItem(codigo)
            Assert.Equal("ADICIONAL DE TESTE", salvo.DESDET)
            Assert.Equal("S", salvo.INCINSS)
            Assert.Equal("V", salvo.LANC)
            ' Val reads only the leading digits, so a stored "10,00" and a stored "10.00" both
            ' give 10.
            Assert.Equal(10.0, Val(New ItemFormulaBusiness().VerificaFormula(codigo).Porcentagem))
            Assert.Equal("10,00", C(Of TextBox)(f, "percentualTextBox").Text)
            ' The base parameter typed as "Salario" is read back in lower case.
            Assert.Equal("salario", New ItemBaseCalculoBusiness().GetItemBaseCalculo(codigo).Parametro)

            ' The item enters its own calculation base and gets a sub-element.
            Clicar(f, "novoBaseButton", "baseCalculoToolStrip")
            ' The Integer converts to text implicitly; setting the item code fills its
            ' description, which the next assert checks.
            C(Of TextBox)(f, "itemTextBox").Text = codigo
            Assert.Equal("ADICIONAL DE TESTE", C(Of TextBox)(f, "descricaoItemTextBox").Text)
            ' Buttons on a strip are found through the strip's name; an empty message list means
            ' the base row saved without a warning.
            Assert.Empty(Clicar(f, "salvarBaseButton", "baseCalculoToolStrip"))
            Assert.Equal(1, New BaseCalculoreciBusiness().ListBaseCalculo(codigo).Count)
            Clicar(f, "novoSubElementoButton", "SubElementoToolStrip")
            C(Of TextBox)(f, "subelementoTextBox").Text = "1"
            f.tipoMovimentoComboBox.Text = "D"
            Assert.Empty(Clicar(f, "salvarSubElementoButton", "SubElementoToolStrip"))
            ' Single also fails if the sub-element had been saved twice.
            Assert.Equal("D", New ItemSubElementoBusiness().ListSubElemento(codigo).Single().TipMovto)

            Clicar(f, "alterarButton")
            f.descricaoTextBox.Text = "ADICIONAL ALTERADO"
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            Assert.Equal("ADICIONAL ALTERADO", New ItemBusiness().GetItem(codigo).DESDET)

            ' Arquivos > Clonar Item copies it, with its base, under the next free code.
            Dim avisos = Dialogos.Capturar(Sub() f.clonarItemStripMenuItem.PerformClick())
            ' Last is used because the clone may raise other messages before its success notice.
            Assert.Equal("Item clonado com sucesso!", avisos.Last())
            ' After cloning, the code box shows the clone's code, so the delete below removes the
            ' clone and not the original.
            Dim clone As Integer = CInt(f.codigoTextBox.Text)
            Assert.NotEqual(codigo, clone)
            Assert.Equal("ADICIONAL ALTERADO", New ItemBusiness().GetItem(clone).DESDET)
            Assert.Equal(1, New BaseCalculoreciBusiness().ListBaseCalculo(clone).Count)
            Clicar(f, "excluirButton")
            Assert.Null(New ItemBusiness().GetItem(clone))

            f.codigoTextBox.Text = codigo
            Dim mensagens = Clicar(f, "excluirButton")
            ' The first captured message is the confirmation prompt, and the next assert shows
            ' that the deletion went through.
            Assert.StartsWith("Tem certeza que deseja excluir o item " & codigo, mensagens(0))
            Assert.Null(New ItemBusiness().GetItem(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub ItemRecusaCodigoRepetidoESemDescricao()
        Using f As New ItemForm
            f.Show()
            NovoVencimento(f)
            Dim codigo As Integer = CInt(f.codigoTextBox.Text)
            Assert.Equal({"Campo Descrição Obrigatório!"}, Clicar(f, "salvarButton"))
            f.descricaoTextBox.Text = "PRIMEIRO"
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            NovoVencimento(f)
            ' The first code is now saved, so a second new item is offered a different code.
            Assert.NotEqual(CStr(codigo), f.codigoTextBox.Text)
            f.codigoTextBox.Text = codigo
            f.descricaoTextBox.Text = "REPETIDO"
            ' Typing the saved code back in is refused, and the stored description stays as it
            ' was.
            Assert.Equal({"Código já cadastrado!"}, Clicar(f, "salvarButton"))
            Assert.Equal("PRIMEIRO", New ItemBusiness().GetItem(codigo).DESDET)
            Clicar(f, "cancelarButton")
            ' The report of the period lists it.
            Clicar(f, "imprimirButton")
            ' The report's print button is reached through the ToolStrip that owns the cancel
            ' button, and printing raises no message.
            Assert.Empty(Dialogos.Capturar(Sub() f.cancelarRelatorioButton.Owner.Items("imprimirRelatorioButton").PerformClick()))
            ' The form is enabled again once printing ends.
            Assert.True(f.Enabled)
            ' The report text is written under the folder named by the FOLHA_REPORT_DIR variable.
            Dim listagem = IO.File.ReadAllText(IO.Path.Combine(Environment.GetEnvironmentVariable("FOLHA_REPORT_DIR"), "relatorio_Item.txt"))
            Assert.Contains("PRIMEIRO", listagem)
            ' Call is needed because a statement cannot start with New; this removes the item that
            ' this test saved, since it is never deleted through the screen.
            Call New ItemBusiness().Delete(codigo)
        End Using
    End Sub

End Class
