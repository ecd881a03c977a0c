' Sets up the freelancer registration form when it opens and lets callers check whether one is
' already open. On load the form centers itself and runs a table check through
' CadastroAutonomoBusiness, calling AlteraTableAFPAI09A when that check returns -1. It then reads
' the last record into the autonomo field, shows it with Carregar and puts the toolbar into its
' Inicio state.
Imports Business

Partial Public Class CadastroAutonomoForm
    Inherits System.Windows.Forms.Form

    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents descricaoCBOTextBox As System.Windows.Forms.TextBox
    Private WithEvents CBOTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents descricaoFuncaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents descricaoSecretariaTextBox As System.Windows.Forms.TextBox
    Private WithEvents secretariaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents Label44 As System.Windows.Forms.Label
    Private WithEvents calcularButton As System.Windows.Forms.ToolStripButton
    Private WithEvents digitoTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoRetDirfTextBoxTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoRetDirfTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents tipoInstrucaoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents dataInicioAtividadeTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents INSSOutrasButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Declared without a return type, so the Boolean comes back boxed as Object; True whenever
    ''' Application.OpenForms holds any CadastroAutonomoForm, including this instance once shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If (From forms In Application.OpenForms.OfType(Of CadastroAutonomoForm)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub CadastroAutonomoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers on the primary working area: with a width of 1920 and a form width of 800, X =
        ' (1920 - 800) / 2 = 560. The Double result is converted to Integer for Point.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)
        Activate()
        ' The table check and any alteration run before GetLast, so the record is read only after
        ' that step; the alteration's result is not inspected.
        Dim res = (New CadastroAutonomoBusiness).VerificaTabelaAFPAI09A()
        If res = -1 Then
            Dim result = (New CadastroAutonomoBusiness).AlteraTableAFPAI09A()
        End If
        autonomo = (New CadastroAutonomoBusiness).GetLast
        Carregar(autonomo)
        ' Carregar must come first so the Inicio button state applies to a filled form.
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
End Class
