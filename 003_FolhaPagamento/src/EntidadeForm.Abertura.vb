' Prepares the form on load by centring it, setting up a JPEG or PNG file picker, showing the
' stored Brazao image and the last entity record, then putting the toolbar in its starting state.
' CarregarBrazao turns the stored bytes into the picture box background and leaves it empty when
' there are no bytes or they cannot be read.
Imports DevExpress.XtraEditors
Imports System.IO

Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any open EntidadeForm counts, not only this instance; with no declared return type the
    ''' Boolean comes back as Object.
    ''' </summary>
    Public Function VerificaAbertura()

        If (Application.OpenForms().OfType(Of EntidadeForm).Any) Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub EntidadeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' For example, a 1920-wide working area and an 800-wide form give x = 560; CInt rounds
        ' halves to even.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        Application.EnableVisualStyles()

        Utils.UltimaCompetencia()

        Me.FileDialog = New OpenFileDialog
        Me.FileDialog.Title = "Selecionar Arquivos"
        Me.FileDialog.Filter = "JPEG (*.jpg)|*.jpg|PNG (*.png)|*.png"
        Me.FileDialog.CheckFileExists = True
        Me.FileDialog.CheckPathExists = True
        Me.FileDialog.RestoreDirectory = True

        brazao = New Business.BrazaoBusiness().GetBrazao

        If brazao Is Nothing Then
            imagemPictureBox.BackgroundImage = Nothing
        Else
            CarregarBrazao(brazao)
        End If

        If Business.[Shared].Empresa = 15 Then
            prim15DiaNaoTribCheckBox.Visible = True
        End If

        entidade = New Business.EntidadeBusiness().GetLast()

        Me.Carregar(entidade)
        ' Picks the third tab from the end, for example index 2 when there are 5 tabs.
        Me.TabControl.SelectTab(Me.TabControl.TabCount - 3)

        Me.Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.alterarButton.Select()

    End Sub

    Private Sub CarregarBrazao(ByVal brazao As Business.Brazao)

        If Not brazao.Brazao Is Nothing Then
            Try

                Dim FotoUser As MemoryStream = New MemoryStream(brazao.Brazao, True)
                Dim FotoImage As Image = Image.FromStream(FotoUser) 'coloca as imagens(bytes) em um objeto tipo imagem
                Dim FotoImageConverted As Image = FotoImage
                Me.imagemPictureBox.BackgroundImage = FotoImageConverted  'preenche o controle imagem com o objeto tipo imagem 
            Catch ex As Exception
                Me.imagemPictureBox.BackgroundImage = Nothing
            End Try
        Else
            Me.imagemPictureBox.BackgroundImage = Nothing
        End If

    End Sub

End Class
