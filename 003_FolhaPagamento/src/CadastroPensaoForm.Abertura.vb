' Defines part of a pension registration form: the controls it declares, a check for whether the
' form is already open, and its start-up routine. On load, the form centres itself on the primary
' screen and fetches the most recent record through CadastroPensaoBusiness. It stores that record
' in pensao, passes it to Carregar for display, and hands the Inicio button state to Trava. Focus
' then goes to the toolbar's novoButton.
Imports Business

Partial Public Class CadastroPensaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets any procedure in this class handle these controls' events with a Handles
    ''' clause.
    ''' </summary>
    Private WithEvents tipoLabel As System.Windows.Forms.Label
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents nomeConvenioTextBoxTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoContaTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoBancoTextBox As System.Windows.Forms.TextBox
    Private WithEvents bancoTextBox As System.Windows.Forms.TextBox
    Private WithEvents convenioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label44 As System.Windows.Forms.Label
    Private WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents eMailTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents DDDCelularTextBox As System.Windows.Forms.TextBox
    Private WithEvents celularTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents descricaoProvedorTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoProvedorTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents numeroContaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents descricaoCodAgenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoAgenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents contaDVTextBox As System.Windows.Forms.TextBox
    Private WithEvents operacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents contaTextBox As System.Windows.Forms.TextBox
    Private WithEvents agenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents descricaoAgenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents desligamentoPensaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label

    ''' <summary>
    ''' With no declared return type it returns Object; because it searches all open forms of this
    ''' type, calling it on an instance that is already shown also yields True.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of CadastroPensaoForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub CadastroPensaoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The working area leaves out the taskbar, so the form is centred in the usable space; for
        ' example, a height of 1040 and a form of 600 give a Top of (1040 - 600) / 2 = 220.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.WindowState = FormWindowState.Normal

        Me.Activate()

        ' The record is kept in the pensao field so that later steps reuse the same instance.
        pensao = New CadastroPensaoBusiness().GetLast

        Me.Carregar(pensao)

        Trava(EnumHelper.Botoes.Inicio)

        ' Focusing the toolbar first lets Select put the initial keyboard focus on novoButton.
        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

End Class
