Imports Business
Imports EnumHelper

''' <summary>
''' Maps each item of firm 2 to an item of firm 1 (table RelacaoItem): the new code proposed is the
''' stored mapping, else the firm-1 item of the same code.
''' </summary>
Public Class RelacaoItemForm

    ''' <summary>
    ''' Both lists stay for the form's lifetime; itensFirma2 is bound to the editable grid, so cell
    ''' edits land in its Item objects and Salvar reads them there.
    ''' </summary>
    Dim itensFirma2 As List(Of Item)
    Dim itensFirma1 As List(Of Item)

    Private Sub RelacaoItemForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' The division gives a Double, which is rounded to Integer when the point is built,
        ' centring the form on the primary screen.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        Call (New ItemBusiness).CriaRelacaoItemTable()
        Carregar()
    End Sub

    Private Sub Carregar()
        ' A Nothing result becomes an empty list, so the counts, the grid binding and Salvar's
        ' Where calls never see Nothing.
        itensFirma2 = If((New ItemBusiness).GetItensFirma2, New List(Of Item))
        itensFirma1 = If((New ItemBusiness).GetItensFirma1, New List(Of Item))
        Mostra(itensFirma2DataGridView, itensFirma2, True)
        Mostra(itensFirma1DataGridView, itensFirma1, False)
        situacaoLabel.Text = itensFirma2.Count & " item(ns) da firma 2, " & itensFirma1.Count & " da firma 1"
        Utils.Trava(botoesToolStrip, Botoes.Editar, Nothing)
    End Sub

    ''' <summary>
    ''' Only code, description and (for firm 2) the new code are shown; only the new code is edited.
    ''' </summary>
    Private Sub Mostra(ByVal grade As DataGridView, ByVal itens As List(Of Item), ByVal editavel As Boolean)
        grade.DataSource = itens
        grade.ReadOnly = Not editavel
        For Each coluna As DataGridViewColumn In grade.Columns
            ' Firm 1's grid shows only code and description; NovoCodigo appears only on the
            ' editable firm-2 grid.
            coluna.Visible = {"Codigo", "Descricao"}.Contains(coluna.DataPropertyName) Or (editavel And coluna.DataPropertyName = "NovoCodigo")
            coluna.ReadOnly = coluna.DataPropertyName <> "NovoCodigo"
        Next
    End Sub

    Public Function Salvar() As Boolean
        ' Commits the cell still being edited, so a typed but unconfirmed NovoCodigo reaches the
        ' Item before it is checked.
        itensFirma2DataGridView.EndEdit()
        Dim codigos = itensFirma1.Select(Function(i) i.Codigo).ToList
        ' Every code is checked before anything is written, and 0 means unmapped and is skipped.
        ' With firm-1 codes 1, 2 and 5, an item mapped to 4 stops the save with nothing stored.
        For Each item In itensFirma2.Where(Function(i) i.NovoCodigo <> 0)
            If Not codigos.Contains(item.NovoCodigo) Then
                MsgBox("Novo código " & item.NovoCodigo & " do item " & item.Codigo & " não existe na firma 1!", MsgBoxStyle.Information)
                Return False
            End If
        Next
        Dim negocio As New ItemBusiness
        For Each item In itensFirma2.Where(Function(i) i.NovoCodigo <> 0)
            Dim ok As Boolean
            ' An existing mapping is updated, otherwise one is inserted, so saving twice does not
            ' duplicate rows.
            If negocio.VerificaRelacao(item) > 0 Then
                ok = negocio.UpdateRelacao(item)
            Else
                ok = negocio.InsertRelacao(item)
            End If
            ' Saving stops at the first failure; items written before it stay saved.
            If Not ok Then
                MsgBox("Erro ao salvar o item " & item.Codigo & "!", MsgBoxStyle.Critical)
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If Salvar() Then
            MsgBox("Relação de itens salva!", MsgBoxStyle.Information)
            Carregar()
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Reloading from storage discards unsaved edits.
        Carregar()
    End Sub

    Private Sub itensFirma2DataGridView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles itensFirma2DataGridView.DataError
        ' A code that is not a number is refused in the cell.
        MsgBox("Informe um código numérico!", MsgBoxStyle.Information)
        ' Cancel keeps the bad value from being committed to NovoCodigo.
        e.Cancel = True
    End Sub

    Public Function VerificaAbertura()
        ' This instance counts too, so the result is True while this form is open.
        If Application.OpenForms.OfType(Of RelacaoItemForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
