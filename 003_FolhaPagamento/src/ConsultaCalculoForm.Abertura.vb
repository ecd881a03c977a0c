' This code drives the payroll calculation query screen. When the form loads, it centres itself
' and takes the year and month from [Shared] if none were set. It then fills the year list, the
' month list and the calculation-type list in that order. After that it selects the entries that
' match the preset period and type, and it loads the employee when a code was passed in. The year
' list is bound before its value is set, so that the string value can match a bound row.
Imports Business
Imports MetodosExtensao.MetodosExtencao
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MetodosExtensao

Partial Public Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that handlers anywhere in the partial class can
    ''' attach to them with Handles clauses.
    ''' </summary>
    Private WithEvents basePatronalTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents comparaMesesButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents consularButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents tempoServicoLabel As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents baseIRRFTextBox As System.Windows.Forms.TextBox
    Private WithEvents valorFGTSTextBox As System.Windows.Forms.TextBox
    Private WithEvents baseFGTSTextBox As System.Windows.Forms.TextBox
    Private WithEvents baseFuncionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents tempoServicoCovidLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns a boxed Boolean that is True when any ConsultaCalculoForm, including this one, is
    ''' listed in Application.OpenForms.
    ''' </summary>
    Public Function VerificaAbertura() As Object
        Return If((From form In Application.OpenForms.OfType(Of ConsultaCalculoForm)()).Any(), True, False)
    End Function

    Private Sub ConsultaCalculoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area. For example, a width of 1920 and
        ' a form width of 800 give (1920 - 800) / 2 = 560.
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Activate()
        codigoTextBox.Focus()
        ' The launcher sets no period on this screen: it is the competence AlimentaShared gave.
        If Ano = 0 Then Ano = [Shared].Ano
        If Mes = 0 Then Mes = [Shared].Mes

        alimentacompetencia()
        AlimentaExercicio()
        ' This must run after AlimentaExercicio, because the value is matched against the string
        ' "id" column.
        exercicioComboBox.SelectedValue = Ano.ToString

        ' When verifica is 12 or less, the month list is searched for the item whose first two
        ' characters equal Mes. For example, text starting with "03" matches Mes 3. If nothing
        ' matches, the last item stays selected.
        If verifica <= 12 Then
            Dim i As Integer = mesComboBox.Items.Count
            Dim x As Integer
            For x = 0 To i - 1
                mesComboBox.SelectedIndex = x
                If Mes = Mid(mesComboBox.Text, 1, 2) Then Exit For
            Next x
        Else
            ' Otherwise the month is chosen by position, so Mes 3 selects the third item.
            mesComboBox.SelectedIndex = Mes - 1
        End If

        AlimentaTipocalculo()
        If IDTipoCal <> Nothing Then
            ' An empty calculation-type list stops the load here, so the employee code is never
            ' filled in.
            If Me.tipoCalculoComboBox.SelectedIndex = -1 Then
                MsgBox("Calculo não encontrado!", vbInformation)
                Exit Sub
            End If

            Try
                Dim i As Integer = Me.tipoCalculoComboBox.Items.Count
                Dim x As Integer
                ' The loop runs to Count, not Count - 1. If no item matches, the last pass sets an
                ' index one past the end, which throws, and the Catch reports that the calculation
                ' was not found.
                For x = 0 To i

                    Me.tipoCalculoComboBox.SelectedIndex = x

                    If IDTipoCal = Mid(Me.tipoCalculoComboBox.Text, 1, 2) Then
                        Exit For
                    End If
                Next x
            Catch ex As Exception
                MsgBox("Calculo não encontrado!", vbInformation)
                Me.tipoCalculoComboBox.Text = ""
                Exit Sub
            End Try

        Else
            ' When no calculation type is preset, an empty list gets blank text and any other list
            ' starts on its first item.
            If Me.tipoCalculoComboBox.SelectedIndex = -1 Then
                Me.tipoCalculoComboBox.Text = ""
            Else
                Me.tipoCalculoComboBox.SelectedIndex = 0
            End If

        End If

        ' A preset employee code is written into the box before BuscaNome is called.
        If CodigoFuncionario > 0 Then
            codigoTextBox.Text = CodigoFuncionario
            BuscaNome()
        End If

    End Sub


    Private Sub AlimentaExercicio()

        ' Any failure is reported to the user and leaves the year list unbound.
        Try
            Dim dtExecicio As DataTable = New DataTable
            ' Both columns are strings, so the Load handler's Ano.ToString can match the
            ' ValueMember.
            dtExecicio.Columns.Add("id", Type.GetType("System.String"))
            dtExecicio.Columns.Add("descricao", Type.GetType("System.String"))

            Dim mb As MovimentoBusiness = New MovimentoBusiness
            Dim dados As List(Of String) = mb.ExercicoList()

            For Each d As String In dados
                ' Each year is stored both as the value and as the displayed text.
                dtExecicio.Rows.Add(d, d)
            Next

            Dim executableDataSet As New DataSet
            executableDataSet.Tables.Add(dtExecicio)

            If Not dados Is Nothing Then
                ' The combo box is bound through the table's DefaultView inside a new DataSet.
                exercicioComboBox.DataSource = executableDataSet.Tables(0).DefaultView
                exercicioComboBox.DisplayMember = "descricao"
                exercicioComboBox.ValueMember = "id"
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar os exercícios: " & ex.Message, vbCritical)
        End Try

    End Sub

End Class
