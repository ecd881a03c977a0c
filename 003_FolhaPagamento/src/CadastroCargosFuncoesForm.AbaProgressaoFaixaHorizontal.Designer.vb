Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.ano2ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa1ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa1ProgFaixaTextBox.Location = New System.Drawing.Point(96, 61)
        Me.faixa1ProgFaixaTextBox.MaxLength = 10
        Me.faixa1ProgFaixaTextBox.Name = "faixa1ProgFaixaTextBox"
        Me.faixa1ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa1ProgFaixaTextBox.TabIndex = 22
        Me.faixa1ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano1ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano1ProgFaixaTextBox.Location = New System.Drawing.Point(96, 34)
        Me.ano1ProgFaixaTextBox.MaxLength = 4
        Me.ano1ProgFaixaTextBox.Name = "ano1ProgFaixaTextBox"
        Me.ano1ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano1ProgFaixaTextBox.TabIndex = 1
        Me.ano1ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa20ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa20ProgFaixaTextBox.Location = New System.Drawing.Point(672, 132)
        Me.faixa20ProgFaixaTextBox.MaxLength = 10
        Me.faixa20ProgFaixaTextBox.Name = "faixa20ProgFaixaTextBox"
        Me.faixa20ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa20ProgFaixaTextBox.TabIndex = 64
        Me.faixa20ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano20ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano20ProgFaixaTextBox.Location = New System.Drawing.Point(672, 105)
        Me.ano20ProgFaixaTextBox.MaxLength = 4
        Me.ano20ProgFaixaTextBox.Name = "ano20ProgFaixaTextBox"
        Me.ano20ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano20ProgFaixaTextBox.TabIndex = 51
        Me.ano20ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa19ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa19ProgFaixaTextBox.Location = New System.Drawing.Point(608, 132)
        Me.faixa19ProgFaixaTextBox.MaxLength = 10
        Me.faixa19ProgFaixaTextBox.Name = "faixa19ProgFaixaTextBox"
        Me.faixa19ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa19ProgFaixaTextBox.TabIndex = 63
        Me.faixa19ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano19ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano19ProgFaixaTextBox.Location = New System.Drawing.Point(608, 105)
        Me.ano19ProgFaixaTextBox.MaxLength = 4
        Me.ano19ProgFaixaTextBox.Name = "ano19ProgFaixaTextBox"
        Me.ano19ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano19ProgFaixaTextBox.TabIndex = 49
        Me.ano19ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa18ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa18ProgFaixaTextBox.Location = New System.Drawing.Point(544, 132)
        Me.faixa18ProgFaixaTextBox.MaxLength = 10
        Me.faixa18ProgFaixaTextBox.Name = "faixa18ProgFaixaTextBox"
        Me.faixa18ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa18ProgFaixaTextBox.TabIndex = 61
        Me.faixa18ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano18ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano18ProgFaixaTextBox.Location = New System.Drawing.Point(544, 105)
        Me.ano18ProgFaixaTextBox.MaxLength = 4
        Me.ano18ProgFaixaTextBox.Name = "ano18ProgFaixaTextBox"
        Me.ano18ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano18ProgFaixaTextBox.TabIndex = 47
        Me.ano18ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa17ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa17ProgFaixaTextBox.Location = New System.Drawing.Point(480, 132)
        Me.faixa17ProgFaixaTextBox.MaxLength = 10
        Me.faixa17ProgFaixaTextBox.Name = "faixa17ProgFaixaTextBox"
        Me.faixa17ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa17ProgFaixaTextBox.TabIndex = 60
        Me.faixa17ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano17ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano17ProgFaixaTextBox.Location = New System.Drawing.Point(480, 105)
        Me.ano17ProgFaixaTextBox.MaxLength = 4
        Me.ano17ProgFaixaTextBox.Name = "ano17ProgFaixaTextBox"
        Me.ano17ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano17ProgFaixaTextBox.TabIndex = 45
        Me.ano17ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa16ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa16ProgFaixaTextBox.Location = New System.Drawing.Point(416, 132)
        Me.faixa16ProgFaixaTextBox.MaxLength = 10
        Me.faixa16ProgFaixaTextBox.Name = "faixa16ProgFaixaTextBox"
        Me.faixa16ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa16ProgFaixaTextBox.TabIndex = 59
        Me.faixa16ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano16ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano16ProgFaixaTextBox.Location = New System.Drawing.Point(416, 105)
        Me.ano16ProgFaixaTextBox.MaxLength = 4
        Me.ano16ProgFaixaTextBox.Name = "ano16ProgFaixaTextBox"
        Me.ano16ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano16ProgFaixaTextBox.TabIndex = 43
        Me.ano16ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa15ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa15ProgFaixaTextBox.Location = New System.Drawing.Point(352, 132)
        Me.faixa15ProgFaixaTextBox.MaxLength = 10
        Me.faixa15ProgFaixaTextBox.Name = "faixa15ProgFaixaTextBox"
        Me.faixa15ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa15ProgFaixaTextBox.TabIndex = 58
        Me.faixa15ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano15ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano15ProgFaixaTextBox.Location = New System.Drawing.Point(352, 105)
        Me.ano15ProgFaixaTextBox.MaxLength = 4
        Me.ano15ProgFaixaTextBox.Name = "ano15ProgFaixaTextBox"
        Me.ano15ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano15ProgFaixaTextBox.TabIndex = 41
        Me.ano15ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa14ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa14ProgFaixaTextBox.Location = New System.Drawing.Point(288, 132)
        Me.faixa14ProgFaixaTextBox.MaxLength = 10
        Me.faixa14ProgFaixaTextBox.Name = "faixa14ProgFaixaTextBox"
        Me.faixa14ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa14ProgFaixaTextBox.TabIndex = 57
        Me.faixa14ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano14ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano14ProgFaixaTextBox.Location = New System.Drawing.Point(288, 105)
        Me.ano14ProgFaixaTextBox.MaxLength = 4
        Me.ano14ProgFaixaTextBox.Name = "ano14ProgFaixaTextBox"
        Me.ano14ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano14ProgFaixaTextBox.TabIndex = 39
        Me.ano14ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa13ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa13ProgFaixaTextBox.Location = New System.Drawing.Point(224, 132)
        Me.faixa13ProgFaixaTextBox.MaxLength = 10
        Me.faixa13ProgFaixaTextBox.Name = "faixa13ProgFaixaTextBox"
        Me.faixa13ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa13ProgFaixaTextBox.TabIndex = 56
        Me.faixa13ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano13ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano13ProgFaixaTextBox.Location = New System.Drawing.Point(224, 105)
        Me.ano13ProgFaixaTextBox.MaxLength = 4
        Me.ano13ProgFaixaTextBox.Name = "ano13ProgFaixaTextBox"
        Me.ano13ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano13ProgFaixaTextBox.TabIndex = 37
        Me.ano13ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa12ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa12ProgFaixaTextBox.Location = New System.Drawing.Point(160, 132)
        Me.faixa12ProgFaixaTextBox.MaxLength = 10
        Me.faixa12ProgFaixaTextBox.Name = "faixa12ProgFaixaTextBox"
        Me.faixa12ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa12ProgFaixaTextBox.TabIndex = 55
        Me.faixa12ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano12ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano12ProgFaixaTextBox.Location = New System.Drawing.Point(160, 105)
        Me.ano12ProgFaixaTextBox.MaxLength = 4
        Me.ano12ProgFaixaTextBox.Name = "ano12ProgFaixaTextBox"
        Me.ano12ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano12ProgFaixaTextBox.TabIndex = 35
        Me.ano12ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa11ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa11ProgFaixaTextBox.Location = New System.Drawing.Point(96, 132)
        Me.faixa11ProgFaixaTextBox.MaxLength = 10
        Me.faixa11ProgFaixaTextBox.Name = "faixa11ProgFaixaTextBox"
        Me.faixa11ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa11ProgFaixaTextBox.TabIndex = 54
        Me.faixa11ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano11ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano11ProgFaixaTextBox.Location = New System.Drawing.Point(96, 105)
        Me.ano11ProgFaixaTextBox.MaxLength = 4
        Me.ano11ProgFaixaTextBox.Name = "ano11ProgFaixaTextBox"
        Me.ano11ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano11ProgFaixaTextBox.TabIndex = 33
        Me.ano11ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa30ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa30ProgFaixaTextBox.Location = New System.Drawing.Point(672, 203)
        Me.faixa30ProgFaixaTextBox.MaxLength = 10
        Me.faixa30ProgFaixaTextBox.Name = "faixa30ProgFaixaTextBox"
        Me.faixa30ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa30ProgFaixaTextBox.TabIndex = 96
        Me.faixa30ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano30ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano30ProgFaixaTextBox.Location = New System.Drawing.Point(672, 176)
        Me.ano30ProgFaixaTextBox.MaxLength = 4
        Me.ano30ProgFaixaTextBox.Name = "ano30ProgFaixaTextBox"
        Me.ano30ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano30ProgFaixaTextBox.TabIndex = 84
        Me.ano30ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa29ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa29ProgFaixaTextBox.Location = New System.Drawing.Point(608, 203)
        Me.faixa29ProgFaixaTextBox.MaxLength = 10
        Me.faixa29ProgFaixaTextBox.Name = "faixa29ProgFaixaTextBox"
        Me.faixa29ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa29ProgFaixaTextBox.TabIndex = 95
        Me.faixa29ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano29ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano29ProgFaixaTextBox.Location = New System.Drawing.Point(608, 176)
        Me.ano29ProgFaixaTextBox.MaxLength = 4
        Me.ano29ProgFaixaTextBox.Name = "ano29ProgFaixaTextBox"
        Me.ano29ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano29ProgFaixaTextBox.TabIndex = 82
        Me.ano29ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa28ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa28ProgFaixaTextBox.Location = New System.Drawing.Point(544, 203)
        Me.faixa28ProgFaixaTextBox.MaxLength = 10
        Me.faixa28ProgFaixaTextBox.Name = "faixa28ProgFaixaTextBox"
        Me.faixa28ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa28ProgFaixaTextBox.TabIndex = 94
        Me.faixa28ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano28ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano28ProgFaixaTextBox.Location = New System.Drawing.Point(544, 176)
        Me.ano28ProgFaixaTextBox.MaxLength = 4
        Me.ano28ProgFaixaTextBox.Name = "ano28ProgFaixaTextBox"
        Me.ano28ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano28ProgFaixaTextBox.TabIndex = 80
        Me.ano28ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa27ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa27ProgFaixaTextBox.Location = New System.Drawing.Point(480, 203)
        Me.faixa27ProgFaixaTextBox.MaxLength = 10
        Me.faixa27ProgFaixaTextBox.Name = "faixa27ProgFaixaTextBox"
        Me.faixa27ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa27ProgFaixaTextBox.TabIndex = 93
        Me.faixa27ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano27ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano27ProgFaixaTextBox.Location = New System.Drawing.Point(480, 176)
        Me.ano27ProgFaixaTextBox.MaxLength = 4
        Me.ano27ProgFaixaTextBox.Name = "ano27ProgFaixaTextBox"
        Me.ano27ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano27ProgFaixaTextBox.TabIndex = 78
        Me.ano27ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa26ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa26ProgFaixaTextBox.Location = New System.Drawing.Point(416, 203)
        Me.faixa26ProgFaixaTextBox.MaxLength = 10
        Me.faixa26ProgFaixaTextBox.Name = "faixa26ProgFaixaTextBox"
        Me.faixa26ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa26ProgFaixaTextBox.TabIndex = 92
        Me.faixa26ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano26ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano26ProgFaixaTextBox.Location = New System.Drawing.Point(416, 176)
        Me.ano26ProgFaixaTextBox.MaxLength = 4
        Me.ano26ProgFaixaTextBox.Name = "ano26ProgFaixaTextBox"
        Me.ano26ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano26ProgFaixaTextBox.TabIndex = 76
        Me.ano26ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa25ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa25ProgFaixaTextBox.Location = New System.Drawing.Point(352, 203)
        Me.faixa25ProgFaixaTextBox.MaxLength = 10
        Me.faixa25ProgFaixaTextBox.Name = "faixa25ProgFaixaTextBox"
        Me.faixa25ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa25ProgFaixaTextBox.TabIndex = 91
        Me.faixa25ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano25ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano25ProgFaixaTextBox.Location = New System.Drawing.Point(352, 176)
        Me.ano25ProgFaixaTextBox.MaxLength = 4
        Me.ano25ProgFaixaTextBox.Name = "ano25ProgFaixaTextBox"
        Me.ano25ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano25ProgFaixaTextBox.TabIndex = 74
        Me.ano25ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa24ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa24ProgFaixaTextBox.Location = New System.Drawing.Point(288, 203)
        Me.faixa24ProgFaixaTextBox.MaxLength = 10
        Me.faixa24ProgFaixaTextBox.Name = "faixa24ProgFaixaTextBox"
        Me.faixa24ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa24ProgFaixaTextBox.TabIndex = 90
        Me.faixa24ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano24ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano24ProgFaixaTextBox.Location = New System.Drawing.Point(288, 176)
        Me.ano24ProgFaixaTextBox.MaxLength = 4
        Me.ano24ProgFaixaTextBox.Name = "ano24ProgFaixaTextBox"
        Me.ano24ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano24ProgFaixaTextBox.TabIndex = 72
        Me.ano24ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa23ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa23ProgFaixaTextBox.Location = New System.Drawing.Point(224, 203)
        Me.faixa23ProgFaixaTextBox.MaxLength = 10
        Me.faixa23ProgFaixaTextBox.Name = "faixa23ProgFaixaTextBox"
        Me.faixa23ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa23ProgFaixaTextBox.TabIndex = 89
        Me.faixa23ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano23ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano23ProgFaixaTextBox.Location = New System.Drawing.Point(224, 176)
        Me.ano23ProgFaixaTextBox.MaxLength = 4
        Me.ano23ProgFaixaTextBox.Name = "ano23ProgFaixaTextBox"
        Me.ano23ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano23ProgFaixaTextBox.TabIndex = 70
        Me.ano23ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa22ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa22ProgFaixaTextBox.Location = New System.Drawing.Point(160, 203)
        Me.faixa22ProgFaixaTextBox.MaxLength = 10
        Me.faixa22ProgFaixaTextBox.Name = "faixa22ProgFaixaTextBox"
        Me.faixa22ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa22ProgFaixaTextBox.TabIndex = 88
        Me.faixa22ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano22ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano22ProgFaixaTextBox.Location = New System.Drawing.Point(160, 176)
        Me.ano22ProgFaixaTextBox.MaxLength = 4
        Me.ano22ProgFaixaTextBox.Name = "ano22ProgFaixaTextBox"
        Me.ano22ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano22ProgFaixaTextBox.TabIndex = 68
        Me.ano22ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa21ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa21ProgFaixaTextBox.Location = New System.Drawing.Point(96, 203)
        Me.faixa21ProgFaixaTextBox.MaxLength = 10
        Me.faixa21ProgFaixaTextBox.Name = "faixa21ProgFaixaTextBox"
        Me.faixa21ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa21ProgFaixaTextBox.TabIndex = 87
        Me.faixa21ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano21ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano21ProgFaixaTextBox.Location = New System.Drawing.Point(96, 176)
        Me.ano21ProgFaixaTextBox.MaxLength = 4
        Me.ano21ProgFaixaTextBox.Name = "ano21ProgFaixaTextBox"
        Me.ano21ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano21ProgFaixaTextBox.TabIndex = 66
        Me.ano21ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.porcentagemProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.porcentagemProgFaixaTextBox.Location = New System.Drawing.Point(255, 304)
        Me.porcentagemProgFaixaTextBox.MaxLength = 4
        Me.porcentagemProgFaixaTextBox.Name = "porcentagemProgFaixaTextBox"
        Me.porcentagemProgFaixaTextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagemProgFaixaTextBox.TabIndex = 3
        Me.porcentagemProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa40ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa40ProgFaixaTextBox.Location = New System.Drawing.Point(672, 274)
        Me.faixa40ProgFaixaTextBox.MaxLength = 10
        Me.faixa40ProgFaixaTextBox.Name = "faixa40ProgFaixaTextBox"
        Me.faixa40ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa40ProgFaixaTextBox.TabIndex = 1
        Me.faixa40ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano40ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano40ProgFaixaTextBox.Location = New System.Drawing.Point(672, 247)
        Me.ano40ProgFaixaTextBox.MaxLength = 4
        Me.ano40ProgFaixaTextBox.Name = "ano40ProgFaixaTextBox"
        Me.ano40ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano40ProgFaixaTextBox.TabIndex = 116
        Me.ano40ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa39ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa39ProgFaixaTextBox.Location = New System.Drawing.Point(608, 274)
        Me.faixa39ProgFaixaTextBox.MaxLength = 10
        Me.faixa39ProgFaixaTextBox.Name = "faixa39ProgFaixaTextBox"
        Me.faixa39ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa39ProgFaixaTextBox.TabIndex = 0
        Me.faixa39ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano39ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano39ProgFaixaTextBox.Location = New System.Drawing.Point(608, 247)
        Me.ano39ProgFaixaTextBox.MaxLength = 4
        Me.ano39ProgFaixaTextBox.Name = "ano39ProgFaixaTextBox"
        Me.ano39ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano39ProgFaixaTextBox.TabIndex = 114
        Me.ano39ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa38ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa38ProgFaixaTextBox.Location = New System.Drawing.Point(544, 274)
        Me.faixa38ProgFaixaTextBox.MaxLength = 10
        Me.faixa38ProgFaixaTextBox.Name = "faixa38ProgFaixaTextBox"
        Me.faixa38ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa38ProgFaixaTextBox.TabIndex = 129
        Me.faixa38ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano38ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano38ProgFaixaTextBox.Location = New System.Drawing.Point(544, 247)
        Me.ano38ProgFaixaTextBox.MaxLength = 4
        Me.ano38ProgFaixaTextBox.Name = "ano38ProgFaixaTextBox"
        Me.ano38ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano38ProgFaixaTextBox.TabIndex = 112
        Me.ano38ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa37ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa37ProgFaixaTextBox.Location = New System.Drawing.Point(480, 274)
        Me.faixa37ProgFaixaTextBox.MaxLength = 10
        Me.faixa37ProgFaixaTextBox.Name = "faixa37ProgFaixaTextBox"
        Me.faixa37ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa37ProgFaixaTextBox.TabIndex = 128
        Me.faixa37ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano37ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano37ProgFaixaTextBox.Location = New System.Drawing.Point(480, 247)
        Me.ano37ProgFaixaTextBox.MaxLength = 4
        Me.ano37ProgFaixaTextBox.Name = "ano37ProgFaixaTextBox"
        Me.ano37ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano37ProgFaixaTextBox.TabIndex = 110
        Me.ano37ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa36ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa36ProgFaixaTextBox.Location = New System.Drawing.Point(416, 274)
        Me.faixa36ProgFaixaTextBox.MaxLength = 10
        Me.faixa36ProgFaixaTextBox.Name = "faixa36ProgFaixaTextBox"
        Me.faixa36ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa36ProgFaixaTextBox.TabIndex = 127
        Me.faixa36ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano36ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano36ProgFaixaTextBox.Location = New System.Drawing.Point(416, 247)
        Me.ano36ProgFaixaTextBox.MaxLength = 4
        Me.ano36ProgFaixaTextBox.Name = "ano36ProgFaixaTextBox"
        Me.ano36ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano36ProgFaixaTextBox.TabIndex = 108
        Me.ano36ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa35ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa35ProgFaixaTextBox.Location = New System.Drawing.Point(352, 274)
        Me.faixa35ProgFaixaTextBox.MaxLength = 10
        Me.faixa35ProgFaixaTextBox.Name = "faixa35ProgFaixaTextBox"
        Me.faixa35ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa35ProgFaixaTextBox.TabIndex = 123
        Me.faixa35ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano35ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano35ProgFaixaTextBox.Location = New System.Drawing.Point(352, 247)
        Me.ano35ProgFaixaTextBox.MaxLength = 4
        Me.ano35ProgFaixaTextBox.Name = "ano35ProgFaixaTextBox"
        Me.ano35ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano35ProgFaixaTextBox.TabIndex = 106
        Me.ano35ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa34ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa34ProgFaixaTextBox.Location = New System.Drawing.Point(288, 274)
        Me.faixa34ProgFaixaTextBox.MaxLength = 10
        Me.faixa34ProgFaixaTextBox.Name = "faixa34ProgFaixaTextBox"
        Me.faixa34ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa34ProgFaixaTextBox.TabIndex = 122
        Me.faixa34ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano34ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano34ProgFaixaTextBox.Location = New System.Drawing.Point(288, 247)
        Me.ano34ProgFaixaTextBox.MaxLength = 4
        Me.ano34ProgFaixaTextBox.Name = "ano34ProgFaixaTextBox"
        Me.ano34ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano34ProgFaixaTextBox.TabIndex = 104
        Me.ano34ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa33ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa33ProgFaixaTextBox.Location = New System.Drawing.Point(224, 274)
        Me.faixa33ProgFaixaTextBox.MaxLength = 10
        Me.faixa33ProgFaixaTextBox.Name = "faixa33ProgFaixaTextBox"
        Me.faixa33ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa33ProgFaixaTextBox.TabIndex = 121
        Me.faixa33ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano33ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano33ProgFaixaTextBox.Location = New System.Drawing.Point(224, 247)
        Me.ano33ProgFaixaTextBox.MaxLength = 4
        Me.ano33ProgFaixaTextBox.Name = "ano33ProgFaixaTextBox"
        Me.ano33ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano33ProgFaixaTextBox.TabIndex = 102
        Me.ano33ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa32ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa32ProgFaixaTextBox.Location = New System.Drawing.Point(160, 274)
        Me.faixa32ProgFaixaTextBox.MaxLength = 10
        Me.faixa32ProgFaixaTextBox.Name = "faixa32ProgFaixaTextBox"
        Me.faixa32ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa32ProgFaixaTextBox.TabIndex = 120
        Me.faixa32ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano32ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano32ProgFaixaTextBox.Location = New System.Drawing.Point(160, 247)
        Me.ano32ProgFaixaTextBox.MaxLength = 4
        Me.ano32ProgFaixaTextBox.Name = "ano32ProgFaixaTextBox"
        Me.ano32ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano32ProgFaixaTextBox.TabIndex = 100
        Me.ano32ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa31ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa31ProgFaixaTextBox.Location = New System.Drawing.Point(96, 274)
        Me.faixa31ProgFaixaTextBox.MaxLength = 10
        Me.faixa31ProgFaixaTextBox.Name = "faixa31ProgFaixaTextBox"
        Me.faixa31ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa31ProgFaixaTextBox.TabIndex = 119
        Me.faixa31ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano31ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano31ProgFaixaTextBox.Location = New System.Drawing.Point(96, 247)
        Me.ano31ProgFaixaTextBox.MaxLength = 4
        Me.ano31ProgFaixaTextBox.Name = "ano31ProgFaixaTextBox"
        Me.ano31ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano31ProgFaixaTextBox.TabIndex = 98
        Me.ano31ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(669, 17)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(48, 13)
        Me.Label80.TabIndex = 18
        Me.Label80.Text = "Faixa 10"
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(605, 17)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(42, 13)
        Me.Label81.TabIndex = 16
        Me.Label81.Text = "Faixa 9"
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(541, 17)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(42, 13)
        Me.Label82.TabIndex = 14
        Me.Label82.Text = "Faixa 8"
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(477, 17)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(42, 13)
        Me.Label83.TabIndex = 12
        Me.Label83.Text = "Faixa 7"
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(413, 17)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(42, 13)
        Me.Label84.TabIndex = 10
        Me.Label84.Text = "Faixa 6"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(349, 17)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(42, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "Faixa 5"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(285, 17)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(42, 13)
        Me.Label86.TabIndex = 6
        Me.Label86.Text = "Faixa 4"
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(221, 17)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(42, 13)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "Faixa 3"
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(157, 17)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(42, 13)
        Me.Label88.TabIndex = 2
        Me.Label88.Text = "Faixa 2"
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(93, 17)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(42, 13)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "Faixa 1"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(57, 64)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(33, 13)
        Me.Label90.TabIndex = 21
        Me.Label90.Text = "Faixa"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(64, 38)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(26, 13)
        Me.Label91.TabIndex = 20
        Me.Label91.Text = "Ano"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(669, 88)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(48, 13)
        Me.Label68.TabIndex = 50
        Me.Label68.Text = "Faixa 20"
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(605, 88)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 13)
        Me.Label69.TabIndex = 48
        Me.Label69.Text = "Faixa 19"
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(541, 88)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 13)
        Me.Label70.TabIndex = 46
        Me.Label70.Text = "Faixa 18"
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(477, 88)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 13)
        Me.Label71.TabIndex = 44
        Me.Label71.Text = "Faixa 17"
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(413, 88)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 13)
        Me.Label72.TabIndex = 42
        Me.Label72.Text = "Faixa 16"
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(349, 88)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(48, 13)
        Me.Label73.TabIndex = 40
        Me.Label73.Text = "Faixa 15"
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(285, 88)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(48, 13)
        Me.Label74.TabIndex = 38
        Me.Label74.Text = "Faixa 14"
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(221, 88)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 13)
        Me.Label75.TabIndex = 36
        Me.Label75.Text = "Faixa 13"
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(157, 88)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(48, 13)
        Me.Label76.TabIndex = 34
        Me.Label76.Text = "Faixa 12"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(93, 88)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 13)
        Me.Label77.TabIndex = 32
        Me.Label77.Text = "Faixa 11"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(57, 135)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(33, 13)
        Me.Label78.TabIndex = 53
        Me.Label78.Text = "Faixa"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(64, 109)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(26, 13)
        Me.Label79.TabIndex = 52
        Me.Label79.Text = "Ano"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(669, 159)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(48, 13)
        Me.Label46.TabIndex = 83
        Me.Label46.Text = "Faixa 30"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(605, 159)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(48, 13)
        Me.Label57.TabIndex = 81
        Me.Label57.Text = "Faixa 29"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(541, 159)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 13)
        Me.Label58.TabIndex = 79
        Me.Label58.Text = "Faixa 28"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(477, 159)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 13)
        Me.Label59.TabIndex = 77
        Me.Label59.Text = "Faixa 27"
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(413, 159)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 13)
        Me.Label60.TabIndex = 75
        Me.Label60.Text = "Faixa 26"
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(349, 159)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 13)
        Me.Label61.TabIndex = 73
        Me.Label61.Text = "Faixa 25"
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(285, 159)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(48, 13)
        Me.Label62.TabIndex = 71
        Me.Label62.Text = "Faixa 24"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(221, 159)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(48, 13)
        Me.Label63.TabIndex = 69
        Me.Label63.Text = "Faixa 23"
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(157, 159)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 13)
        Me.Label64.TabIndex = 67
        Me.Label64.Text = "Faixa 22"
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(93, 159)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(48, 13)
        Me.Label65.TabIndex = 65
        Me.Label65.Text = "Faixa 21"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(57, 206)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(33, 13)
        Me.Label66.TabIndex = 86
        Me.Label66.Text = "Faixa"
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(64, 180)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(26, 13)
        Me.Label67.TabIndex = 85
        Me.Label67.Text = "Ano"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(93, 309)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(156, 13)
        Me.Label93.TabIndex = 2
        Me.Label93.Text = "Porcentagem acima de 30 anos"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(669, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "Faixa 40"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(605, 230)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Faixa 39"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(541, 230)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 13)
        Me.Label33.TabIndex = 111
        Me.Label33.Text = "Faixa 38"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(477, 230)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 13)
        Me.Label34.TabIndex = 109
        Me.Label34.Text = "Faixa 37"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(413, 230)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 13)
        Me.Label37.TabIndex = 107
        Me.Label37.Text = "Faixa 36"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(349, 230)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 105
        Me.Label38.Text = "Faixa 35"
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(285, 230)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 13)
        Me.Label39.TabIndex = 103
        Me.Label39.Text = "Faixa 34"
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(221, 230)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 13)
        Me.Label41.TabIndex = 101
        Me.Label41.Text = "Faixa 33"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(157, 230)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 13)
        Me.Label42.TabIndex = 99
        Me.Label42.Text = "Faixa 32"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(93, 230)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 13)
        Me.Label43.TabIndex = 97
        Me.Label43.Text = "Faixa 31"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(57, 277)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "Faixa"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(64, 251)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(26, 13)
        Me.Label45.TabIndex = 117
        Me.Label45.Text = "Ano"
        '
        'progressaoHorizontalPage
        '
        Me.progressaoHorizontalPage.BackColor = System.Drawing.SystemColors.Control
        Me.progressaoHorizontalPage.Controls.Add(Me.progressaoHorizontalPanel)
        Me.progressaoHorizontalPage.Location = New System.Drawing.Point(4, 22)
        Me.progressaoHorizontalPage.Name = "progressaoHorizontalPage"
        Me.progressaoHorizontalPage.Padding = New System.Windows.Forms.Padding(3)
        Me.progressaoHorizontalPage.Size = New System.Drawing.Size(824, 425)
        Me.progressaoHorizontalPage.TabIndex = 1
        Me.progressaoHorizontalPage.Text = "Progressão Horizontal/Evolução Funcional"
        '
        'progressaoHorizontalPanel
        '
        Me.progressaoHorizontalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progressaoHorizontalPanel.Controls.Add(Me.ShapeContainer6)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa10ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano10ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa9ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano9ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa8ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano8ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa7ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano7ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa6ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano6ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa5ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano5ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa4ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano4ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa3ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano3ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa2ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano2ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa1ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano1ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label128)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label129)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label130)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label131)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label132)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label133)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label134)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label135)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label136)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label137)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label138)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label139)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa20ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano20ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa19ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano19ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa18ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano18ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa17ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano17ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa16ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano16ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa15ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano15ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa14ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano14ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa13ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano13ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa12ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano12ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa11ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano11ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label116)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label117)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label118)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label119)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label120)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label121)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label122)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label123)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label124)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label125)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label126)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label127)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa30ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano30ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa29ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano29ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa28ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano28ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa27ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano27ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa26ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano26ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa25ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano25ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa24ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano24ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa23ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano23ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa22ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano22ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa21ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano21ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label104)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label105)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label106)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label107)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label108)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label109)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label110)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label111)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label112)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label113)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label114)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label115)
        Me.progressaoHorizontalPanel.Controls.Add(Me.porcentagemProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa35ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano35ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa34ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano34ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa33ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano33ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa32ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano32ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.faixa31ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.ano31ProgHorTextBox)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label92)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label97)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label98)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label99)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label100)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label101)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label102)
        Me.progressaoHorizontalPanel.Controls.Add(Me.Label103)
        Me.progressaoHorizontalPanel.Location = New System.Drawing.Point(6, 6)
        Me.progressaoHorizontalPanel.Name = "progressaoHorizontalPanel"
        Me.progressaoHorizontalPanel.Size = New System.Drawing.Size(812, 413)
        Me.progressaoHorizontalPanel.TabIndex = 0
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame3})
        Me.ShapeContainer6.Size = New System.Drawing.Size(810, 411)
        Me.ShapeContainer6.TabIndex = 115
        Me.ShapeContainer6.TabStop = False
        '
        'principalFrame3
        '
        Me.principalFrame3.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame3.Name = "principalFrame3"
        Me.principalFrame3.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Size = New System.Drawing.Size(805, 406)
        '
        'faixa10ProgHorTextBox
        '
        Me.faixa10ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa10ProgHorTextBox.Location = New System.Drawing.Point(672, 61)
        Me.faixa10ProgHorTextBox.MaxLength = 10
        Me.faixa10ProgHorTextBox.Name = "faixa10ProgHorTextBox"
        Me.faixa10ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa10ProgHorTextBox.TabIndex = 31
        Me.faixa10ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano10ProgHorTextBox
        '
        Me.ano10ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano10ProgHorTextBox.Location = New System.Drawing.Point(672, 34)
        Me.ano10ProgHorTextBox.MaxLength = 4
        Me.ano10ProgHorTextBox.Name = "ano10ProgHorTextBox"
        Me.ano10ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano10ProgHorTextBox.TabIndex = 19
        Me.ano10ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa9ProgHorTextBox
        '
        Me.faixa9ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa9ProgHorTextBox.Location = New System.Drawing.Point(608, 61)
        Me.faixa9ProgHorTextBox.MaxLength = 10
        Me.faixa9ProgHorTextBox.Name = "faixa9ProgHorTextBox"
        Me.faixa9ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa9ProgHorTextBox.TabIndex = 30
        Me.faixa9ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano9ProgHorTextBox
        '
        Me.ano9ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano9ProgHorTextBox.Location = New System.Drawing.Point(608, 34)
        Me.ano9ProgHorTextBox.MaxLength = 4
        Me.ano9ProgHorTextBox.Name = "ano9ProgHorTextBox"
        Me.ano9ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano9ProgHorTextBox.TabIndex = 17
        Me.ano9ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa8ProgHorTextBox
        '
        Me.faixa8ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa8ProgHorTextBox.Location = New System.Drawing.Point(544, 61)
        Me.faixa8ProgHorTextBox.MaxLength = 10
        Me.faixa8ProgHorTextBox.Name = "faixa8ProgHorTextBox"
        Me.faixa8ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa8ProgHorTextBox.TabIndex = 29
    End Sub

End Class
