Imports Business
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ManutencaoEsocialForm
    Inherits System.Windows.Forms.Form

    Public IDTipoCalculo As Integer
    Public TipoCalc As String
    Private IdMovimento As Integer
    Private NaoGeraFeriasESocial As Boolean = False
    Private NaoGeraAdiantamento13Salario As Boolean = False
    ''' <summary>
    ''' Blank instance until Load replaces it with GetLast().
    ''' </summary>
    Public empresa As Business.Empresa = New Empresa
    ''' <summary>
    ''' Starts as an empty list, so code reading it before anything is added sees zero items rather
    ''' than Nothing.
    ''' </summary>
    Private itemList As New List(Of Business.Item)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even when disposing the designer components
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the managed component
            ' container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManutencaoEsocialForm))
        Me.manutencaoButton = New System.Windows.Forms.ToolStripButton()
        Me.anoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.manutencaoDependenteButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'manutencaoButton
        '
        Me.manutencaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.if_gtk_refresh_39089
        Me.manutencaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.manutencaoButton.Name = "manutencaoButton"
        Me.manutencaoButton.Size = New System.Drawing.Size(86, 22)
        Me.manutencaoButton.Text = "&Manutenção"
        '
        'anoComboBox
        '
        Me.anoComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.anoComboBox.DropDownHeight = 90
        Me.anoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.anoComboBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoComboBox.FormattingEnabled = True
        Me.anoComboBox.IntegralHeight = False
        Me.anoComboBox.Items.AddRange(New Object() {"2025", "2026"})
        Me.anoComboBox.Location = New System.Drawing.Point(8, 23)
        Me.anoComboBox.Name = "anoComboBox"
        Me.anoComboBox.Size = New System.Drawing.Size(315, 22)
        Me.anoComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Ano"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.tipoCalculoComboBox)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.TextoLabel)
        Me.principalPanel.Controls.Add(Me.anoComboBox)
        Me.principalPanel.Controls.Add(Me.Label8)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 34)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(538, 82)
        Me.principalPanel.TabIndex = 5
        '
        'tipoCalculoComboBox
        '
        Me.tipoCalculoComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.tipoCalculoComboBox.DropDownHeight = 90
        Me.tipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCalculoComboBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoComboBox.FormattingEnabled = True
        Me.tipoCalculoComboBox.IntegralHeight = False
        Me.tipoCalculoComboBox.Items.AddRange(New Object() {"Folha Mensal", "13º Salário", "Rescisão"})
        Me.tipoCalculoComboBox.Location = New System.Drawing.Point(329, 23)
        Me.tipoCalculoComboBox.Name = "tipoCalculoComboBox"
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(198, 22)
        Me.tipoCalculoComboBox.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(326, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Tipo de Calculo"
        '
        'TextoLabel
        '
        Me.TextoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextoLabel.BackColor = System.Drawing.Color.Transparent
        Me.TextoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextoLabel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextoLabel.Location = New System.Drawing.Point(11, 48)
        Me.TextoLabel.Name = "TextoLabel"
        Me.TextoLabel.Size = New System.Drawing.Size(514, 20)
        Me.TextoLabel.TabIndex = 13
        Me.TextoLabel.Text = "Favor selecionar o ano para manutenção"
        Me.TextoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.manutencaoButton, Me.toolStripSeparator1, Me.manutencaoDependenteButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(564, 25)
        Me.botoesToolStrip.TabIndex = 4
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'manutencaoDependenteButton
        '
        Me.manutencaoDependenteButton.Image = Global.FolhaPagamento.My.Resources.Resources.if_gtk_refresh_39089
        Me.manutencaoDependenteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.manutencaoDependenteButton.Name = "manutencaoDependenteButton"
        Me.manutencaoDependenteButton.Size = New System.Drawing.Size(148, 22)
        Me.manutencaoDependenteButton.Text = "&Manutenção Dependente"
        '
        'ManutencaoEsocialForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 130)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ManutencaoEsocialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção Item e Calculo ESocial  [ManutencaoEsocialForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses bind to them, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Private WithEvents manutencaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents principalPanel As Panel
    Private WithEvents botoesToolStrip As ToolStrip
    Private WithEvents toolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TextoLabel As Label
    Private WithEvents manutencaoDependenteButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' With DropDownList style, only "Folha Mensal", "13º Salário" or "Rescisão" can be chosen, and
    ''' the index stays -1 until something selects one.
    ''' </summary>
    Friend WithEvents tipoCalculoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' True when any ManutencaoPelvivoForm is in Application.OpenForms.
    ''' </summary>
    Public Function VerificaAbertura()
        ' Verifica se o formulário está aberto
        If Application.OpenForms.OfType(Of ManutencaoPelvivoForm)().Any Then
            ' The function has no As clause, so this Boolean is returned as Object.
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs once, before the form is first shown.
    ''' </summary>
    Private Sub ManutencaoEsocialForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Set to Normal first so the Location set next applies.
        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, which leaves out the taskbar. "/"
        ' gives a Double that is rounded into the Point, e.g. (1920 - 580) / 2 = 670.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' On a DropDownList combo, setting Text can only select one of the listed years.
        Me.anoComboBox.Text = Business.[Shared].Ano.ToString
        ' Done last, so anything reacting to the year selection raised just above still sees the
        ' blank Empresa from the field initializer.
        Me.empresa = New Business.EmpresaBusiness().GetLast()
    End Sub

End Class
