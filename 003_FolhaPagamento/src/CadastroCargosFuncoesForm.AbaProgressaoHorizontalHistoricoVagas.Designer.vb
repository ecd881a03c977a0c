Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroCargosFuncoesForm))
        Me.faixa8ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano8ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano8ProgHorTextBox.Location = New System.Drawing.Point(544, 34)
        Me.ano8ProgHorTextBox.MaxLength = 4
        Me.ano8ProgHorTextBox.Name = "ano8ProgHorTextBox"
        Me.ano8ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano8ProgHorTextBox.TabIndex = 15
        Me.ano8ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa7ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa7ProgHorTextBox.Location = New System.Drawing.Point(480, 61)
        Me.faixa7ProgHorTextBox.MaxLength = 10
        Me.faixa7ProgHorTextBox.Name = "faixa7ProgHorTextBox"
        Me.faixa7ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa7ProgHorTextBox.TabIndex = 28
        Me.faixa7ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano7ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano7ProgHorTextBox.Location = New System.Drawing.Point(480, 34)
        Me.ano7ProgHorTextBox.MaxLength = 4
        Me.ano7ProgHorTextBox.Name = "ano7ProgHorTextBox"
        Me.ano7ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano7ProgHorTextBox.TabIndex = 13
        Me.ano7ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa6ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa6ProgHorTextBox.Location = New System.Drawing.Point(416, 61)
        Me.faixa6ProgHorTextBox.MaxLength = 10
        Me.faixa6ProgHorTextBox.Name = "faixa6ProgHorTextBox"
        Me.faixa6ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa6ProgHorTextBox.TabIndex = 27
        Me.faixa6ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano6ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano6ProgHorTextBox.Location = New System.Drawing.Point(416, 34)
        Me.ano6ProgHorTextBox.MaxLength = 4
        Me.ano6ProgHorTextBox.Name = "ano6ProgHorTextBox"
        Me.ano6ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano6ProgHorTextBox.TabIndex = 11
        Me.ano6ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa5ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa5ProgHorTextBox.Location = New System.Drawing.Point(352, 61)
        Me.faixa5ProgHorTextBox.MaxLength = 10
        Me.faixa5ProgHorTextBox.Name = "faixa5ProgHorTextBox"
        Me.faixa5ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa5ProgHorTextBox.TabIndex = 26
        Me.faixa5ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano5ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano5ProgHorTextBox.Location = New System.Drawing.Point(352, 34)
        Me.ano5ProgHorTextBox.MaxLength = 4
        Me.ano5ProgHorTextBox.Name = "ano5ProgHorTextBox"
        Me.ano5ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano5ProgHorTextBox.TabIndex = 9
        Me.ano5ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa4ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa4ProgHorTextBox.Location = New System.Drawing.Point(288, 61)
        Me.faixa4ProgHorTextBox.MaxLength = 10
        Me.faixa4ProgHorTextBox.Name = "faixa4ProgHorTextBox"
        Me.faixa4ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa4ProgHorTextBox.TabIndex = 25
        Me.faixa4ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano4ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano4ProgHorTextBox.Location = New System.Drawing.Point(288, 34)
        Me.ano4ProgHorTextBox.MaxLength = 4
        Me.ano4ProgHorTextBox.Name = "ano4ProgHorTextBox"
        Me.ano4ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano4ProgHorTextBox.TabIndex = 7
        Me.ano4ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa3ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa3ProgHorTextBox.Location = New System.Drawing.Point(224, 61)
        Me.faixa3ProgHorTextBox.MaxLength = 10
        Me.faixa3ProgHorTextBox.Name = "faixa3ProgHorTextBox"
        Me.faixa3ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa3ProgHorTextBox.TabIndex = 24
        Me.faixa3ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano3ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano3ProgHorTextBox.Location = New System.Drawing.Point(224, 34)
        Me.ano3ProgHorTextBox.MaxLength = 4
        Me.ano3ProgHorTextBox.Name = "ano3ProgHorTextBox"
        Me.ano3ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano3ProgHorTextBox.TabIndex = 5
        Me.ano3ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa2ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa2ProgHorTextBox.Location = New System.Drawing.Point(160, 61)
        Me.faixa2ProgHorTextBox.MaxLength = 10
        Me.faixa2ProgHorTextBox.Name = "faixa2ProgHorTextBox"
        Me.faixa2ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa2ProgHorTextBox.TabIndex = 23
        Me.faixa2ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano2ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano2ProgHorTextBox.Location = New System.Drawing.Point(160, 34)
        Me.ano2ProgHorTextBox.MaxLength = 4
        Me.ano2ProgHorTextBox.Name = "ano2ProgHorTextBox"
        Me.ano2ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano2ProgHorTextBox.TabIndex = 3
        Me.ano2ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa1ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa1ProgHorTextBox.Location = New System.Drawing.Point(96, 61)
        Me.faixa1ProgHorTextBox.MaxLength = 10
        Me.faixa1ProgHorTextBox.Name = "faixa1ProgHorTextBox"
        Me.faixa1ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa1ProgHorTextBox.TabIndex = 22
        Me.faixa1ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano1ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano1ProgHorTextBox.Location = New System.Drawing.Point(96, 34)
        Me.ano1ProgHorTextBox.MaxLength = 4
        Me.ano1ProgHorTextBox.Name = "ano1ProgHorTextBox"
        Me.ano1ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano1ProgHorTextBox.TabIndex = 1
        Me.ano1ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(669, 17)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(48, 13)
        Me.Label128.TabIndex = 18
        Me.Label128.Text = "Faixa 10"
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(605, 17)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(42, 13)
        Me.Label129.TabIndex = 16
        Me.Label129.Text = "Faixa 9"
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(541, 17)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(42, 13)
        Me.Label130.TabIndex = 14
        Me.Label130.Text = "Faixa 8"
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(477, 17)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(42, 13)
        Me.Label131.TabIndex = 12
        Me.Label131.Text = "Faixa 7"
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(413, 17)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(42, 13)
        Me.Label132.TabIndex = 10
        Me.Label132.Text = "Faixa 6"
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(349, 17)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(42, 13)
        Me.Label133.TabIndex = 8
        Me.Label133.Text = "Faixa 5"
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(285, 17)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(42, 13)
        Me.Label134.TabIndex = 6
        Me.Label134.Text = "Faixa 4"
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(221, 17)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(42, 13)
        Me.Label135.TabIndex = 4
        Me.Label135.Text = "Faixa 3"
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(157, 17)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(42, 13)
        Me.Label136.TabIndex = 2
        Me.Label136.Text = "Faixa 2"
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(93, 17)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(42, 13)
        Me.Label137.TabIndex = 0
        Me.Label137.Text = "Faixa 1"
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(57, 64)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(33, 13)
        Me.Label138.TabIndex = 21
        Me.Label138.Text = "Faixa"
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(64, 38)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(26, 13)
        Me.Label139.TabIndex = 20
        Me.Label139.Text = "Ano"
        Me.faixa20ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa20ProgHorTextBox.Location = New System.Drawing.Point(672, 132)
        Me.faixa20ProgHorTextBox.MaxLength = 10
        Me.faixa20ProgHorTextBox.Name = "faixa20ProgHorTextBox"
        Me.faixa20ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa20ProgHorTextBox.TabIndex = 63
        Me.faixa20ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano20ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano20ProgHorTextBox.Location = New System.Drawing.Point(672, 105)
        Me.ano20ProgHorTextBox.MaxLength = 4
        Me.ano20ProgHorTextBox.Name = "ano20ProgHorTextBox"
        Me.ano20ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano20ProgHorTextBox.TabIndex = 51
        Me.ano20ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa19ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa19ProgHorTextBox.Location = New System.Drawing.Point(608, 132)
        Me.faixa19ProgHorTextBox.MaxLength = 10
        Me.faixa19ProgHorTextBox.Name = "faixa19ProgHorTextBox"
        Me.faixa19ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa19ProgHorTextBox.TabIndex = 62
        Me.faixa19ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano19ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano19ProgHorTextBox.Location = New System.Drawing.Point(608, 105)
        Me.ano19ProgHorTextBox.MaxLength = 4
        Me.ano19ProgHorTextBox.Name = "ano19ProgHorTextBox"
        Me.ano19ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano19ProgHorTextBox.TabIndex = 49
        Me.ano19ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa18ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa18ProgHorTextBox.Location = New System.Drawing.Point(544, 132)
        Me.faixa18ProgHorTextBox.MaxLength = 10
        Me.faixa18ProgHorTextBox.Name = "faixa18ProgHorTextBox"
        Me.faixa18ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa18ProgHorTextBox.TabIndex = 61
        Me.faixa18ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano18ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano18ProgHorTextBox.Location = New System.Drawing.Point(544, 105)
        Me.ano18ProgHorTextBox.MaxLength = 4
        Me.ano18ProgHorTextBox.Name = "ano18ProgHorTextBox"
        Me.ano18ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano18ProgHorTextBox.TabIndex = 47
        Me.ano18ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa17ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa17ProgHorTextBox.Location = New System.Drawing.Point(480, 132)
        Me.faixa17ProgHorTextBox.MaxLength = 10
        Me.faixa17ProgHorTextBox.Name = "faixa17ProgHorTextBox"
        Me.faixa17ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa17ProgHorTextBox.TabIndex = 60
        Me.faixa17ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano17ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano17ProgHorTextBox.Location = New System.Drawing.Point(480, 105)
        Me.ano17ProgHorTextBox.MaxLength = 4
        Me.ano17ProgHorTextBox.Name = "ano17ProgHorTextBox"
        Me.ano17ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano17ProgHorTextBox.TabIndex = 45
        Me.ano17ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa16ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa16ProgHorTextBox.Location = New System.Drawing.Point(416, 132)
        Me.faixa16ProgHorTextBox.MaxLength = 10
        Me.faixa16ProgHorTextBox.Name = "faixa16ProgHorTextBox"
        Me.faixa16ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa16ProgHorTextBox.TabIndex = 59
        Me.faixa16ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano16ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano16ProgHorTextBox.Location = New System.Drawing.Point(416, 105)
        Me.ano16ProgHorTextBox.MaxLength = 4
        Me.ano16ProgHorTextBox.Name = "ano16ProgHorTextBox"
        Me.ano16ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano16ProgHorTextBox.TabIndex = 43
        Me.ano16ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa15ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa15ProgHorTextBox.Location = New System.Drawing.Point(352, 132)
        Me.faixa15ProgHorTextBox.MaxLength = 10
        Me.faixa15ProgHorTextBox.Name = "faixa15ProgHorTextBox"
        Me.faixa15ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa15ProgHorTextBox.TabIndex = 58
        Me.faixa15ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano15ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano15ProgHorTextBox.Location = New System.Drawing.Point(352, 105)
        Me.ano15ProgHorTextBox.MaxLength = 4
        Me.ano15ProgHorTextBox.Name = "ano15ProgHorTextBox"
        Me.ano15ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano15ProgHorTextBox.TabIndex = 41
        Me.ano15ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa14ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa14ProgHorTextBox.Location = New System.Drawing.Point(288, 132)
        Me.faixa14ProgHorTextBox.MaxLength = 10
        Me.faixa14ProgHorTextBox.Name = "faixa14ProgHorTextBox"
        Me.faixa14ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa14ProgHorTextBox.TabIndex = 57
        Me.faixa14ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano14ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano14ProgHorTextBox.Location = New System.Drawing.Point(288, 105)
        Me.ano14ProgHorTextBox.MaxLength = 4
        Me.ano14ProgHorTextBox.Name = "ano14ProgHorTextBox"
        Me.ano14ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano14ProgHorTextBox.TabIndex = 39
        Me.ano14ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa13ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa13ProgHorTextBox.Location = New System.Drawing.Point(224, 132)
        Me.faixa13ProgHorTextBox.MaxLength = 10
        Me.faixa13ProgHorTextBox.Name = "faixa13ProgHorTextBox"
        Me.faixa13ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa13ProgHorTextBox.TabIndex = 56
        Me.faixa13ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano13ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano13ProgHorTextBox.Location = New System.Drawing.Point(224, 105)
        Me.ano13ProgHorTextBox.MaxLength = 4
        Me.ano13ProgHorTextBox.Name = "ano13ProgHorTextBox"
        Me.ano13ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano13ProgHorTextBox.TabIndex = 37
        Me.ano13ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa12ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa12ProgHorTextBox.Location = New System.Drawing.Point(160, 132)
        Me.faixa12ProgHorTextBox.MaxLength = 10
        Me.faixa12ProgHorTextBox.Name = "faixa12ProgHorTextBox"
        Me.faixa12ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa12ProgHorTextBox.TabIndex = 55
        Me.faixa12ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano12ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano12ProgHorTextBox.Location = New System.Drawing.Point(160, 105)
        Me.ano12ProgHorTextBox.MaxLength = 4
        Me.ano12ProgHorTextBox.Name = "ano12ProgHorTextBox"
        Me.ano12ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano12ProgHorTextBox.TabIndex = 35
        Me.ano12ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa11ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa11ProgHorTextBox.Location = New System.Drawing.Point(96, 132)
        Me.faixa11ProgHorTextBox.MaxLength = 10
        Me.faixa11ProgHorTextBox.Name = "faixa11ProgHorTextBox"
        Me.faixa11ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa11ProgHorTextBox.TabIndex = 54
        Me.faixa11ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano11ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano11ProgHorTextBox.Location = New System.Drawing.Point(96, 105)
        Me.ano11ProgHorTextBox.MaxLength = 4
        Me.ano11ProgHorTextBox.Name = "ano11ProgHorTextBox"
        Me.ano11ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano11ProgHorTextBox.TabIndex = 33
        Me.ano11ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(669, 88)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(48, 13)
        Me.Label116.TabIndex = 50
        Me.Label116.Text = "Faixa 20"
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(605, 88)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(48, 13)
        Me.Label117.TabIndex = 48
        Me.Label117.Text = "Faixa 19"
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(541, 88)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(48, 13)
        Me.Label118.TabIndex = 46
        Me.Label118.Text = "Faixa 18"
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(477, 88)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(48, 13)
        Me.Label119.TabIndex = 44
        Me.Label119.Text = "Faixa 17"
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(413, 88)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(48, 13)
        Me.Label120.TabIndex = 42
        Me.Label120.Text = "Faixa 16"
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(349, 88)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(48, 13)
        Me.Label121.TabIndex = 40
        Me.Label121.Text = "Faixa 15"
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(285, 88)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(48, 13)
        Me.Label122.TabIndex = 38
        Me.Label122.Text = "Faixa 14"
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(221, 88)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(48, 13)
        Me.Label123.TabIndex = 36
        Me.Label123.Text = "Faixa 13"
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(157, 88)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(48, 13)
        Me.Label124.TabIndex = 34
        Me.Label124.Text = "Faixa 12"
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(93, 88)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(48, 13)
        Me.Label125.TabIndex = 32
        Me.Label125.Text = "Faixa 11"
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(57, 135)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(33, 13)
        Me.Label126.TabIndex = 53
        Me.Label126.Text = "Faixa"
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(64, 109)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(26, 13)
        Me.Label127.TabIndex = 52
        Me.Label127.Text = "Ano"
        Me.faixa30ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa30ProgHorTextBox.Location = New System.Drawing.Point(672, 203)
        Me.faixa30ProgHorTextBox.MaxLength = 10
        Me.faixa30ProgHorTextBox.Name = "faixa30ProgHorTextBox"
        Me.faixa30ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa30ProgHorTextBox.TabIndex = 95
        Me.faixa30ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano30ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano30ProgHorTextBox.Location = New System.Drawing.Point(672, 176)
        Me.ano30ProgHorTextBox.MaxLength = 4
        Me.ano30ProgHorTextBox.Name = "ano30ProgHorTextBox"
        Me.ano30ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano30ProgHorTextBox.TabIndex = 83
        Me.ano30ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa29ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa29ProgHorTextBox.Location = New System.Drawing.Point(608, 203)
        Me.faixa29ProgHorTextBox.MaxLength = 10
        Me.faixa29ProgHorTextBox.Name = "faixa29ProgHorTextBox"
        Me.faixa29ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa29ProgHorTextBox.TabIndex = 94
        Me.faixa29ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano29ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano29ProgHorTextBox.Location = New System.Drawing.Point(608, 176)
        Me.ano29ProgHorTextBox.MaxLength = 4
        Me.ano29ProgHorTextBox.Name = "ano29ProgHorTextBox"
        Me.ano29ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano29ProgHorTextBox.TabIndex = 81
        Me.ano29ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa28ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa28ProgHorTextBox.Location = New System.Drawing.Point(544, 203)
        Me.faixa28ProgHorTextBox.MaxLength = 10
        Me.faixa28ProgHorTextBox.Name = "faixa28ProgHorTextBox"
        Me.faixa28ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa28ProgHorTextBox.TabIndex = 93
        Me.faixa28ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano28ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano28ProgHorTextBox.Location = New System.Drawing.Point(544, 176)
        Me.ano28ProgHorTextBox.MaxLength = 4
        Me.ano28ProgHorTextBox.Name = "ano28ProgHorTextBox"
        Me.ano28ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano28ProgHorTextBox.TabIndex = 79
        Me.ano28ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa27ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa27ProgHorTextBox.Location = New System.Drawing.Point(480, 203)
        Me.faixa27ProgHorTextBox.MaxLength = 10
        Me.faixa27ProgHorTextBox.Name = "faixa27ProgHorTextBox"
        Me.faixa27ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa27ProgHorTextBox.TabIndex = 92
        Me.faixa27ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano27ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano27ProgHorTextBox.Location = New System.Drawing.Point(480, 176)
        Me.ano27ProgHorTextBox.MaxLength = 4
        Me.ano27ProgHorTextBox.Name = "ano27ProgHorTextBox"
        Me.ano27ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano27ProgHorTextBox.TabIndex = 77
        Me.ano27ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa26ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa26ProgHorTextBox.Location = New System.Drawing.Point(416, 203)
        Me.faixa26ProgHorTextBox.MaxLength = 10
        Me.faixa26ProgHorTextBox.Name = "faixa26ProgHorTextBox"
        Me.faixa26ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa26ProgHorTextBox.TabIndex = 91
        Me.faixa26ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano26ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano26ProgHorTextBox.Location = New System.Drawing.Point(416, 176)
        Me.ano26ProgHorTextBox.MaxLength = 4
        Me.ano26ProgHorTextBox.Name = "ano26ProgHorTextBox"
        Me.ano26ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano26ProgHorTextBox.TabIndex = 75
        Me.ano26ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa25ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa25ProgHorTextBox.Location = New System.Drawing.Point(352, 203)
        Me.faixa25ProgHorTextBox.MaxLength = 10
        Me.faixa25ProgHorTextBox.Name = "faixa25ProgHorTextBox"
        Me.faixa25ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa25ProgHorTextBox.TabIndex = 90
        Me.faixa25ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano25ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano25ProgHorTextBox.Location = New System.Drawing.Point(352, 176)
        Me.ano25ProgHorTextBox.MaxLength = 4
        Me.ano25ProgHorTextBox.Name = "ano25ProgHorTextBox"
        Me.ano25ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano25ProgHorTextBox.TabIndex = 73
        Me.ano25ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa24ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa24ProgHorTextBox.Location = New System.Drawing.Point(288, 203)
        Me.faixa24ProgHorTextBox.MaxLength = 10
        Me.faixa24ProgHorTextBox.Name = "faixa24ProgHorTextBox"
        Me.faixa24ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa24ProgHorTextBox.TabIndex = 89
        Me.faixa24ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano24ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano24ProgHorTextBox.Location = New System.Drawing.Point(288, 176)
        Me.ano24ProgHorTextBox.MaxLength = 4
        Me.ano24ProgHorTextBox.Name = "ano24ProgHorTextBox"
        Me.ano24ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano24ProgHorTextBox.TabIndex = 71
        Me.ano24ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa23ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa23ProgHorTextBox.Location = New System.Drawing.Point(224, 203)
        Me.faixa23ProgHorTextBox.MaxLength = 10
        Me.faixa23ProgHorTextBox.Name = "faixa23ProgHorTextBox"
        Me.faixa23ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa23ProgHorTextBox.TabIndex = 88
        Me.faixa23ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano23ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano23ProgHorTextBox.Location = New System.Drawing.Point(224, 176)
        Me.ano23ProgHorTextBox.MaxLength = 4
        Me.ano23ProgHorTextBox.Name = "ano23ProgHorTextBox"
        Me.ano23ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano23ProgHorTextBox.TabIndex = 69
        Me.ano23ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa22ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa22ProgHorTextBox.Location = New System.Drawing.Point(160, 203)
        Me.faixa22ProgHorTextBox.MaxLength = 10
        Me.faixa22ProgHorTextBox.Name = "faixa22ProgHorTextBox"
        Me.faixa22ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa22ProgHorTextBox.TabIndex = 87
        Me.faixa22ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano22ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano22ProgHorTextBox.Location = New System.Drawing.Point(160, 176)
        Me.ano22ProgHorTextBox.MaxLength = 4
        Me.ano22ProgHorTextBox.Name = "ano22ProgHorTextBox"
        Me.ano22ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano22ProgHorTextBox.TabIndex = 67
        Me.ano22ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa21ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa21ProgHorTextBox.Location = New System.Drawing.Point(96, 203)
        Me.faixa21ProgHorTextBox.MaxLength = 10
        Me.faixa21ProgHorTextBox.Name = "faixa21ProgHorTextBox"
        Me.faixa21ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa21ProgHorTextBox.TabIndex = 86
        Me.faixa21ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano21ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano21ProgHorTextBox.Location = New System.Drawing.Point(96, 176)
        Me.ano21ProgHorTextBox.MaxLength = 4
        Me.ano21ProgHorTextBox.Name = "ano21ProgHorTextBox"
        Me.ano21ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano21ProgHorTextBox.TabIndex = 65
        Me.ano21ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(669, 159)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(48, 13)
        Me.Label104.TabIndex = 82
        Me.Label104.Text = "Faixa 30"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(605, 159)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(48, 13)
        Me.Label105.TabIndex = 80
        Me.Label105.Text = "Faixa 29"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(541, 159)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(48, 13)
        Me.Label106.TabIndex = 78
        Me.Label106.Text = "Faixa 28"
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(477, 159)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(48, 13)
        Me.Label107.TabIndex = 76
        Me.Label107.Text = "Faixa 27"
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(413, 159)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(48, 13)
        Me.Label108.TabIndex = 74
        Me.Label108.Text = "Faixa 26"
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(349, 159)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(48, 13)
        Me.Label109.TabIndex = 72
        Me.Label109.Text = "Faixa 25"
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(285, 159)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(48, 13)
        Me.Label110.TabIndex = 70
        Me.Label110.Text = "Faixa 24"
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(221, 159)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(48, 13)
        Me.Label111.TabIndex = 68
        Me.Label111.Text = "Faixa 23"
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(157, 159)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(48, 13)
        Me.Label112.TabIndex = 66
        Me.Label112.Text = "Faixa 22"
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(93, 159)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(48, 13)
        Me.Label113.TabIndex = 64
        Me.Label113.Text = "Faixa 21"
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(57, 206)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(33, 13)
        Me.Label114.TabIndex = 85
        Me.Label114.Text = "Faixa"
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(64, 180)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(26, 13)
        Me.Label115.TabIndex = 84
        Me.Label115.Text = "Ano"
        Me.porcentagemProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.porcentagemProgHorTextBox.Location = New System.Drawing.Point(255, 304)
        Me.porcentagemProgHorTextBox.MaxLength = 4
        Me.porcentagemProgHorTextBox.Name = "porcentagemProgHorTextBox"
        Me.porcentagemProgHorTextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagemProgHorTextBox.TabIndex = 0
        Me.porcentagemProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.porcentagemProgHorTextBox.Visible = False
        Me.faixa35ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa35ProgHorTextBox.Location = New System.Drawing.Point(352, 274)
        Me.faixa35ProgHorTextBox.MaxLength = 10
        Me.faixa35ProgHorTextBox.Name = "faixa35ProgHorTextBox"
        Me.faixa35ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa35ProgHorTextBox.TabIndex = 113
        Me.faixa35ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano35ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano35ProgHorTextBox.Location = New System.Drawing.Point(352, 247)
        Me.ano35ProgHorTextBox.MaxLength = 4
        Me.ano35ProgHorTextBox.Name = "ano35ProgHorTextBox"
        Me.ano35ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano35ProgHorTextBox.TabIndex = 106
        Me.ano35ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa34ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa34ProgHorTextBox.Location = New System.Drawing.Point(288, 274)
        Me.faixa34ProgHorTextBox.MaxLength = 10
        Me.faixa34ProgHorTextBox.Name = "faixa34ProgHorTextBox"
        Me.faixa34ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa34ProgHorTextBox.TabIndex = 112
        Me.faixa34ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano34ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano34ProgHorTextBox.Location = New System.Drawing.Point(288, 247)
        Me.ano34ProgHorTextBox.MaxLength = 4
        Me.ano34ProgHorTextBox.Name = "ano34ProgHorTextBox"
        Me.ano34ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano34ProgHorTextBox.TabIndex = 103
        Me.ano34ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa33ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa33ProgHorTextBox.Location = New System.Drawing.Point(224, 274)
        Me.faixa33ProgHorTextBox.MaxLength = 10
        Me.faixa33ProgHorTextBox.Name = "faixa33ProgHorTextBox"
        Me.faixa33ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa33ProgHorTextBox.TabIndex = 111
        Me.faixa33ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano33ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano33ProgHorTextBox.Location = New System.Drawing.Point(224, 247)
        Me.ano33ProgHorTextBox.MaxLength = 4
        Me.ano33ProgHorTextBox.Name = "ano33ProgHorTextBox"
        Me.ano33ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano33ProgHorTextBox.TabIndex = 101
        Me.ano33ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa32ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa32ProgHorTextBox.Location = New System.Drawing.Point(160, 274)
        Me.faixa32ProgHorTextBox.MaxLength = 10
        Me.faixa32ProgHorTextBox.Name = "faixa32ProgHorTextBox"
        Me.faixa32ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa32ProgHorTextBox.TabIndex = 110
        Me.faixa32ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano32ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano32ProgHorTextBox.Location = New System.Drawing.Point(160, 247)
        Me.ano32ProgHorTextBox.MaxLength = 4
        Me.ano32ProgHorTextBox.Name = "ano32ProgHorTextBox"
        Me.ano32ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano32ProgHorTextBox.TabIndex = 99
        Me.ano32ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.faixa31ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa31ProgHorTextBox.Location = New System.Drawing.Point(96, 274)
        Me.faixa31ProgHorTextBox.MaxLength = 10
        Me.faixa31ProgHorTextBox.Name = "faixa31ProgHorTextBox"
        Me.faixa31ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa31ProgHorTextBox.TabIndex = 109
        Me.faixa31ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ano31ProgHorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano31ProgHorTextBox.Location = New System.Drawing.Point(96, 247)
        Me.ano31ProgHorTextBox.MaxLength = 4
        Me.ano31ProgHorTextBox.Name = "ano31ProgHorTextBox"
        Me.ano31ProgHorTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano31ProgHorTextBox.TabIndex = 97
        Me.ano31ProgHorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(93, 309)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(156, 13)
        Me.Label92.TabIndex = 114
        Me.Label92.Text = "Porcentagem acima de 30 anos"
        Me.Label92.Visible = False
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(349, 230)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(48, 13)
        Me.Label97.TabIndex = 105
        Me.Label97.Text = "Faixa 35"
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(285, 230)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(48, 13)
        Me.Label98.TabIndex = 102
        Me.Label98.Text = "Faixa 34"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(221, 230)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 13)
        Me.Label99.TabIndex = 100
        Me.Label99.Text = "Faixa 33"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(157, 230)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(48, 13)
        Me.Label100.TabIndex = 98
        Me.Label100.Text = "Faixa 32"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(93, 230)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(48, 13)
        Me.Label101.TabIndex = 96
        Me.Label101.Text = "Faixa 31"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(57, 277)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(33, 13)
        Me.Label102.TabIndex = 108
        Me.Label102.Text = "Faixa"
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(64, 251)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(26, 13)
        Me.Label103.TabIndex = 107
        Me.Label103.Text = "Ano"
        '
        'historicosVagasPage
        '
        Me.historicosVagasPage.BackColor = System.Drawing.SystemColors.Control
        Me.historicosVagasPage.Controls.Add(Me.historicoToolStrip)
        Me.historicosVagasPage.Controls.Add(Me.historicoVagasPanel)
        Me.historicosVagasPage.Location = New System.Drawing.Point(4, 22)
        Me.historicosVagasPage.Name = "historicosVagasPage"
        Me.historicosVagasPage.Size = New System.Drawing.Size(850, 466)
        Me.historicosVagasPage.TabIndex = 2
        Me.historicosVagasPage.Text = "Históricos de Vagas"
        '
        'historicoToolStrip
        '
        Me.historicoToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.historicoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoHistoricoButton, Me.alterarHistoricoButton, Me.salvarHistoricoButton, Me.excluirHistoricoButton, Me.cancelarHistoricoButton, Me.ToolStripSeparator2})
        Me.historicoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.historicoToolStrip.Name = "historicoToolStrip"
        Me.historicoToolStrip.Size = New System.Drawing.Size(850, 25)
        Me.historicoToolStrip.TabIndex = 0
        '
        'novoHistoricoButton
        '
        Me.novoHistoricoButton.Image = CType(resources.GetObject("novoHistoricoButton.Image"), System.Drawing.Image)
        Me.novoHistoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoHistoricoButton.Name = "novoHistoricoButton"
        Me.novoHistoricoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoHistoricoButton.Text = "&Novo"
        '
        'alterarHistoricoButton
        '
        Me.alterarHistoricoButton.Image = My.Resources.Resources.alterarButton
        Me.alterarHistoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarHistoricoButton.Name = "alterarHistoricoButton"
        Me.alterarHistoricoButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarHistoricoButton.Text = "&Alterar"
        '
        'salvarHistoricoButton
        '
        Me.salvarHistoricoButton.Image = CType(resources.GetObject("salvarHistoricoButton.Image"), System.Drawing.Image)
        Me.salvarHistoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarHistoricoButton.Name = "salvarHistoricoButton"
        Me.salvarHistoricoButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarHistoricoButton.Text = "&Salvar"
        '
        'excluirHistoricoButton
        '
        Me.excluirHistoricoButton.Image = CType(resources.GetObject("excluirHistoricoButton.Image"), System.Drawing.Image)
        Me.excluirHistoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirHistoricoButton.Name = "excluirHistoricoButton"
        Me.excluirHistoricoButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirHistoricoButton.Text = "&Excluir"
        '
        'cancelarHistoricoButton
        '
        Me.cancelarHistoricoButton.Image = CType(resources.GetObject("cancelarHistoricoButton.Image"), System.Drawing.Image)
        Me.cancelarHistoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarHistoricoButton.Name = "cancelarHistoricoButton"
        Me.cancelarHistoricoButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarHistoricoButton.Text = "&Cancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'historicoVagasPanel
        '
        Me.historicoVagasPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.historicoVagasPanel.Controls.Add(Me.cadastroHistoricoGroupBox)
        Me.historicoVagasPanel.Controls.Add(Me.ShapeContainer3)
        Me.historicoVagasPanel.Controls.Add(Me.GroupBox13)
        Me.historicoVagasPanel.Location = New System.Drawing.Point(6, 28)
        Me.historicoVagasPanel.Name = "historicoVagasPanel"
        Me.historicoVagasPanel.Size = New System.Drawing.Size(838, 432)
        Me.historicoVagasPanel.TabIndex = 1
        '
        'cadastroHistoricoGroupBox
        '
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.ShapeContainer2)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.tipoAlteracaoComboBox)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.GroupBox7)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.dataHistoricoTextBox)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.vagaAlteracaoTextBox)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.Label11)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.Label10)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.Label7)
        Me.cadastroHistoricoGroupBox.Controls.Add(Me.fundamentoLegalGroupBox)
        Me.cadastroHistoricoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cadastroHistoricoGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.cadastroHistoricoGroupBox.Name = "cadastroHistoricoGroupBox"
        Me.cadastroHistoricoGroupBox.Size = New System.Drawing.Size(823, 167)
        Me.cadastroHistoricoGroupBox.TabIndex = 0
        Me.cadastroHistoricoGroupBox.TabStop = False
        Me.cadastroHistoricoGroupBox.Text = "Cadastro Histórico de Vagas"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.historicoPrincipalFrame})
        Me.ShapeContainer2.Size = New System.Drawing.Size(817, 147)
        Me.ShapeContainer2.TabIndex = 8
        Me.ShapeContainer2.TabStop = False
        '
        'historicoPrincipalFrame
        '
        Me.historicoPrincipalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.historicoPrincipalFrame.Location = New System.Drawing.Point(-7, -21)
        Me.historicoPrincipalFrame.Name = "historicoPrincipalFrame"
        Me.historicoPrincipalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.historicoPrincipalFrame.Size = New System.Drawing.Size(831, 166)
        '
        'tipoAlteracaoComboBox
        '
        Me.tipoAlteracaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoAlteracaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoAlteracaoComboBox.FormattingEnabled = True
        Me.tipoAlteracaoComboBox.Items.AddRange(New Object() {"01 - Criação de cargo", "02 - Extinção de cargo", "03 - Aumento de vaga", "04 - Redução de vaga"})
        Me.tipoAlteracaoComboBox.Location = New System.Drawing.Point(12, 37)
        Me.tipoAlteracaoComboBox.Name = "tipoAlteracaoComboBox"
        Me.tipoAlteracaoComboBox.Size = New System.Drawing.Size(203, 21)
        Me.tipoAlteracaoComboBox.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.naoRadioButton)
        Me.GroupBox7.Controls.Add(Me.simRadioButton)
        Me.GroupBox7.Location = New System.Drawing.Point(353, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(134, 46)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fundamento Legal"
        '
        'naoRadioButton
        '
        Me.naoRadioButton.AutoSize = True
        Me.naoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoRadioButton.Location = New System.Drawing.Point(59, 22)
        Me.naoRadioButton.Name = "naoRadioButton"
        Me.naoRadioButton.Size = New System.Drawing.Size(44, 17)
        Me.naoRadioButton.TabIndex = 1
        Me.naoRadioButton.TabStop = True
        Me.naoRadioButton.Text = "Não"
        Me.naoRadioButton.UseVisualStyleBackColor = True
        '
        'simRadioButton
        '
        Me.simRadioButton.AutoSize = True
        Me.simRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.simRadioButton.Location = New System.Drawing.Point(10, 22)
        Me.simRadioButton.Name = "simRadioButton"
        Me.simRadioButton.Size = New System.Drawing.Size(41, 17)
        Me.simRadioButton.TabIndex = 0
        Me.simRadioButton.TabStop = True
        Me.simRadioButton.Text = "Sim"
        Me.simRadioButton.UseVisualStyleBackColor = True
        '
        'dataHistoricoTextBox
        '
        Me.dataHistoricoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataHistoricoTextBox.Location = New System.Drawing.Point(270, 37)
        Me.dataHistoricoTextBox.MaxLength = 10
        Me.dataHistoricoTextBox.Name = "dataHistoricoTextBox"
        Me.dataHistoricoTextBox.Size = New System.Drawing.Size(77, 21)
        Me.dataHistoricoTextBox.TabIndex = 5
        Me.dataHistoricoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'vagaAlteracaoTextBox
        '
        Me.vagaAlteracaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vagaAlteracaoTextBox.Location = New System.Drawing.Point(221, 37)
        Me.vagaAlteracaoTextBox.MaxLength = 3
        Me.vagaAlteracaoTextBox.Name = "vagaAlteracaoTextBox"
        Me.vagaAlteracaoTextBox.Size = New System.Drawing.Size(43, 21)
        Me.vagaAlteracaoTextBox.TabIndex = 3
        Me.vagaAlteracaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(267, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Data Histórico*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(219, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Vagas*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Tipo de Alteração*"
        '
        'fundamentoLegalGroupBox
        '
        Me.fundamentoLegalGroupBox.Controls.Add(Me.buscarButton)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.dataTextBox)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.anoTextBox)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.numeroTextBox)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.idAtoComboBox)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.dataLabel)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.anoLabel)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.numeroLabel)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.Label12)
        Me.fundamentoLegalGroupBox.Controls.Add(Me.atoNormativoLabel)
        Me.fundamentoLegalGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fundamentoLegalGroupBox.Location = New System.Drawing.Point(12, 68)
        Me.fundamentoLegalGroupBox.Name = "fundamentoLegalGroupBox"
        Me.fundamentoLegalGroupBox.Size = New System.Drawing.Size(801, 91)
        Me.fundamentoLegalGroupBox.TabIndex = 7
        Me.fundamentoLegalGroupBox.TabStop = False
        Me.fundamentoLegalGroupBox.Text = "Fundamento Legal"
        '
        'buscarButton
        '
        Me.buscarButton.Image = My.Resources.Resources.pesquisarButton
        Me.buscarButton.Location = New System.Drawing.Point(470, 37)
        Me.buscarButton.Name = "buscarButton"
        Me.buscarButton.Size = New System.Drawing.Size(45, 23)
        Me.buscarButton.TabIndex = 8
        Me.buscarButton.UseVisualStyleBackColor = True
        '
        'dataTextBox
        '
        Me.dataTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataTextBox.Location = New System.Drawing.Point(402, 38)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.ReadOnly = True
        Me.dataTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataTextBox.TabIndex = 7
        '
        'anoTextBox
        '
        Me.anoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.anoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoTextBox.Location = New System.Drawing.Point(329, 38)
        Me.anoTextBox.MaxLength = 4
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.ReadOnly = True
        Me.anoTextBox.Size = New System.Drawing.Size(67, 21)
        Me.anoTextBox.TabIndex = 5
        '
        'numeroTextBox
        '
        Me.numeroTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.numeroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroTextBox.Location = New System.Drawing.Point(256, 38)
        Me.numeroTextBox.MaxLength = 10
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.ReadOnly = True
        Me.numeroTextBox.Size = New System.Drawing.Size(67, 21)
        Me.numeroTextBox.TabIndex = 3
        '
        'idAtoComboBox
        '
        Me.idAtoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idAtoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idAtoComboBox.FormattingEnabled = True
        Me.idAtoComboBox.Items.AddRange(New Object() {"1- Constituição Estadual", "2- Constituição Federal", "3- Decreto", "4- Emenda Constituciona", "5- Instruções", "6- Lei", "7- Lei Complementar", "8- Portaria", "9- Regime Interno", "10- Decreto Lei", "11- Atos da Mesa", "12- Lei Orgânica", "13- Estatuto", "14- Emenda Constitucional", "15- Resolução", "16- Medida Provisória", "17- Acordo Coletivo de Trabalho (empresas)", "18- Convenção", "19- Ordem de Serviço", "20- Convênio"})
        Me.idAtoComboBox.Location = New System.Drawing.Point(9, 38)
        Me.idAtoComboBox.Name = "idAtoComboBox"
        Me.idAtoComboBox.Size = New System.Drawing.Size(241, 21)
        Me.idAtoComboBox.TabIndex = 1
        '
        'dataLabel
        '
        Me.dataLabel.AutoSize = True
        Me.dataLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataLabel.Location = New System.Drawing.Point(399, 22)
        Me.dataLabel.Name = "dataLabel"
        Me.dataLabel.Size = New System.Drawing.Size(30, 13)
        Me.dataLabel.TabIndex = 6
        Me.dataLabel.Text = "Data"
        '
        'anoLabel
        '
        Me.anoLabel.AutoSize = True
        Me.anoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoLabel.Location = New System.Drawing.Point(326, 22)
        Me.anoLabel.Name = "anoLabel"
        Me.anoLabel.Size = New System.Drawing.Size(26, 13)
        Me.anoLabel.TabIndex = 4
        Me.anoLabel.Text = "Ano"
    End Sub

End Class
