' Loads the most recent CAT record into this form when it opens, and maps every stored field onto
' the form's text boxes, radio buttons, combo boxes and two detail grids. The load handler centres
' the window and fetches the last record through CATBusiness. It passes that record to Carregar
' and then calls Trava with the start state. Carregar can also be called on its own with any
' record. It shares the CAT field and the two existing-row counters with the rest of the class.
Imports DevExpress.XtraGrid.Columns
Imports Business
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class CATForm
    Inherits System.Windows.Forms.Form

    Private Sub CATForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal

        ' The "/" operator gives a Double, which is then turned into an integer coordinate. For
        ' example, a working width of 1920 and a form width of 800 give x = 560. A form wider than
        ' the working area gets a negative position.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, _
                             (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)

        Activate()
        Application.EnableVisualStyles()

        ' The result is kept in the shared CAT field. If it is Nothing, Carregar writes nothing
        ' and the controls keep their designer values.
        CAT = New CATBusiness().GetLast

        Carregar(CAT)

        ' Trava runs only after the controls are filled, so it sees the loaded record.
        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()

        novoButton.Select()

    End Sub

    ''' <summary>
    ''' Returns True whenever any CATForm instance is in the application's open-forms list,
    ''' including the instance that calls it.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of CATForm)().Any Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Sub Carregar(Dados As CAT)

        If Dados IsNot Nothing Then
            AcidentadoTextBox.Text = Dados.Acidentado
            CodigoTextBox.Text = Dados.Codigo
            ' Optional dates are written only when present. A missing date clears the text box.
            If Dados.DataEmissao IsNot Nothing Then DataEmissaoTextBox.Text = Convert.ToDateTime(Dados.DataEmissao).ToShortDateString Else DataEmissaoTextBox.Text = ""
            ResponsavelTextBox.Text = Dados.Responsavel
            ' Only types 1 and 2 write the original-CAT number and date. For type 0, and for any
            ' other value, those boxes keep whatever they held before.
            If Dados.TipoCAT = 0 Then
                InicialRadioButton.Checked = True
            ElseIf Dados.TipoCAT = 1 Then
                ReaberturaRadioButton.Checked = True
                CatOrigemTextBox.Text = Dados.NFCatOrig
                If Dados.DtCatOrig IsNot Nothing Then DataCatTextBox.Text = Convert.ToDateTime(Dados.DtCatOrig).ToShortDateString Else DataCatTextBox.Text = ""
            ElseIf Dados.TipoCAT = 2 Then
                ComunicacaoObitoRadioButton.Checked = True
                CatOrigemTextBox.Text = Dados.NFCatOrig
                If Dados.DtCatOrig IsNot Nothing Then DataCatTextBox.Text = Convert.ToDateTime(Dados.DtCatOrig).ToShortDateString Else DataCatTextBox.Text = ""
            End If
            ' The stored value starts at 1, while the combo index starts at 0. A stored 1 selects
            ' the first entry.
            EmissaoComboBox.SelectedIndex = Dados.IniciatCat - 1
            If Dados.Emitente = 0 Then
                EmpregadorRadioButton.Checked = True
            ElseIf Dados.Emitente = 1 Then
                SindicatoRadioButton.Checked = True
            ElseIf Dados.Emitente = 2 Then
                MedicoRadioButton.Checked = True
            ElseIf Dados.Emitente = 3 Then
                SeguradoDependenteRadioButton.Checked = True
            ElseIf Dados.Emitente = 4 Then
                AutoridadeRadioButton.Checked = True
            End If
            CGCTextBox.Text = Dados.NriNsc
            EmpregadorTextBox.Text = Dados.Empregador
            EmpregadorDescricaoTextBox.Text = Dados.NOMFIRMA
            DataAcidenteTextBox.Text = Convert.ToDateTime(Dados.DataAcidente).ToShortDateString
            HoraTextBox.Text = Dados.HoraAcidente
            HorasTrabalhadasTextBox.Text = Dados.Apos
            ' Afastamento, Registro, Morte and TipoAcidente are used directly as 0-based combo
            ' indexes.
            AfastamentoComboBox.SelectedIndex = Dados.Afastamento
            If Dados.UltimoDia IsNot Nothing Then UltimoDiaTextBox.Text = Convert.ToDateTime(Dados.UltimoDia).ToShortDateString Else UltimoDiaTextBox.Text = ""
            RegistroPolicialComboBox.SelectedIndex = Dados.Registro
            MorteComboBox.SelectedIndex = Dados.Morte
            If Dados.DtObito IsNot Nothing Then DataObitoTextBox.Text = Convert.ToDateTime(Dados.DtObito).ToShortDateString Else DataObitoTextBox.Text = ""
            TipoAcidenteComboBox.SelectedIndex = Dados.TipoAcidente
            TipoESocialTextBox.Text = Dados.TipoAcidenteeSocial
            SituacaoTextBox.Text = Dados.CodSitGeradora
            ' Values 1 to 6 select indexes 0 to 5, and 9 selects index 6. The first pass already
            ' decides both cases. Any other value leaves the combo unchanged.
            For i = 1 To 6
                If Dados.TpLocaleSocial = i Then
                    TipoLocalComboBox.SelectedIndex = Dados.TpLocaleSocial - 1
                    Exit For
                ElseIf Dados.TpLocaleSocial = 9 Then
                    TipoLocalComboBox.SelectedIndex = Dados.TpLocaleSocial - 3
                    Exit For
                End If
            Next
            EspecificacaoTextBox.Text = Dados.EspecificacaoLocalAcidente
            CNPJTextBox.Text = Dados.CNPJ
            LogradouroTextBox.Text = Dados.DescLogradouro
            NumeroTextBox.Text = Dados.NFLograd
            MunicipioTextBox.Text = Dados.CodMunic
            MunicipioDescricaoTextBox.Text = Dados.Municipio
            MunicipioUFTextBox.Text = Dados.UF
            MunicipioCEPTextBox.Text = Dados.CodPostal
            Testemunha1TextBox.Text = Dados.Testemunha1
            Endereco1TextBox.Text = Dados.Endereco1
            Bairro1TextBox.Text = Dados.Bairro1
            CEP1TextBox.Text = Dados.CEP1
            Cidade1TextBox.Text = Dados.Municipio1
            UF1TextBox.Text = Dados.UF1
            Telefone1TextBox.Text = Dados.Telefone1
            Testemunha2TextBox.Text = Dados.Testemunha2
            Endereco2TextBox.Text = Dados.Endereco2
            Bairro2TextBox.Text = Dados.Bairro2
            CEP2TextBox.Text = Dados.CEP2
            Cidade2TextBox.Text = Dados.Municipio2
            UF2TextBox.Text = Dados.UF2
            Telefone2TextBox.Text = Dados.Telefone2
            ' These checks read the controls, not the record, so a box that already has text keeps
            ' it.
            If ParteCorpoTextBox.Text = "" Then
                ParteCorpoTextBox.Text = "[ENTER]"
            End If

            If AgenteCausadorTextBox.Text = "" Then
                AgenteCausadorTextBox.Text = "[ENTER]"
            End If

            ' The key is read back from the code box filled above. It has to parse as an integer,
            ' or CInt throws before either grid is loaded.
            Dim listPartesCorpo = New CATPartesCorpoBusiness().List(CInt(CodigoTextBox.Text))

            PartesCorpoGridControl.DataSource = listPartesCorpo.OrderBy(Function(x) x.ID).ToList()

            ' Records how many body-part rows came from storage, before the user edits the grid.
            ExistenteGridParteCorpo = listPartesCorpo.Count

            Dim listAgentesCausadores = New CATAgentesCausadoresBusiness().List(CInt(CodigoTextBox.Text))

            AgenteCausadorGridControl.DataSource = listAgentesCausadores.OrderBy(Function(x) x.ID).ToList()

            ' Records the same loaded-row count for the causing-agent grid.
            ExistenteGridAgenteCausador = listAgentesCausadores.Count
        End If

    End Sub

End Class
