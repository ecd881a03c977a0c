<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAtuarialForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuAtuarialForm))
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement9 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement10 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement11 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement12 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement13 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement14 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.TileControl1 = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
        Me.TileAtuarial = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup3 = New DevExpress.XtraEditors.TileGroup()
        Me.TileAtuarial2020 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup6 = New DevExpress.XtraEditors.TileGroup()
        Me.TileIAtuarial2019 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup1 = New DevExpress.XtraEditors.TileGroup()
        Me.TileIAtuarial2020 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup4 = New DevExpress.XtraEditors.TileGroup()
        Me.TileIAtuarial2021 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem1 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem2 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup5 = New DevExpress.XtraEditors.TileGroup()
        Me.SuspendLayout()
        '
        'TileControl1
        '
        Me.TileControl1.AllowDrag = False
        Me.TileControl1.AllowDragTilesBetweenGroups = False
        Me.TileControl1.AllowItemHover = True
        Me.TileControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TileControl1.Groups.Add(Me.TileGroup2)
        Me.TileControl1.Groups.Add(Me.TileGroup3)
        Me.TileControl1.Groups.Add(Me.TileGroup6)
        Me.TileControl1.Groups.Add(Me.TileGroup1)
        Me.TileControl1.Groups.Add(Me.TileGroup4)
        Me.TileControl1.Location = New System.Drawing.Point(0, 0)
        Me.TileControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TileControl1.MaxId = 11
        Me.TileControl1.Name = "TileControl1"
        Me.TileControl1.Size = New System.Drawing.Size(927, 202)
        Me.TileControl1.TabIndex = 10
        Me.TileControl1.Text = "TileControl1"
        '
        'TileGroup2
        '
        Me.TileGroup2.Items.Add(Me.TileAtuarial)
        Me.TileGroup2.Name = "TileGroup2"
        Me.TileGroup2.Visible = False
        '
        'TileAtuarial
        '
        Me.TileAtuarial.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileAtuarial.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileAtuarial.AppearanceItem.Hovered.BackColor = System.Drawing.Color.White
        Me.TileAtuarial.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileAtuarial.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.TileAtuarial.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.TileAtuarial.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileAtuarial.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileAtuarial.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileAtuarial.AppearanceItem.Normal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileAtuarial.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileAtuarial.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.TileAtuarial.AppearanceItem.Normal.Options.UseFont = True
        Me.TileAtuarial.AppearanceItem.Pressed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TileAtuarial.AppearanceItem.Pressed.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileAtuarial.AppearanceItem.Pressed.Options.UseBackColor = True
        Me.TileAtuarial.AppearanceItem.Pressed.Options.UseBorderColor = True
        TileItemElement1.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement1.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement1.Appearance.Normal.Options.UseFont = True
        TileItemElement1.Appearance.Normal.Options.UseForeColor = True
        TileItemElement1.Text = "Atuarial "
        TileItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement1.TextLocation = New System.Drawing.Point(30, 0)
        TileItemElement2.Image = CType(resources.GetObject("TileItemElement2.Image"), System.Drawing.Image)
        TileItemElement2.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement2.Text = ""
        Me.TileAtuarial.Elements.Add(TileItemElement1)
        Me.TileAtuarial.Elements.Add(TileItemElement2)
        Me.TileAtuarial.Id = 0
        Me.TileAtuarial.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileAtuarial.Name = "TileAtuarial"
        '
        'TileGroup3
        '
        Me.TileGroup3.Items.Add(Me.TileAtuarial2020)
        Me.TileGroup3.Name = "TileGroup3"
        Me.TileGroup3.Visible = False
        '
        'TileAtuarial2020
        '
        Me.TileAtuarial2020.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileAtuarial2020.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileAtuarial2020.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileAtuarial2020.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileAtuarial2020.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileAtuarial2020.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileAtuarial2020.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement3.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement3.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement3.Appearance.Normal.Options.UseFont = True
        TileItemElement3.Appearance.Normal.Options.UseForeColor = True
        TileItemElement3.Text = "Atuarial 2020"
        TileItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement3.TextLocation = New System.Drawing.Point(30, 0)
        TileItemElement4.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement4.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement4.Text = ""
        Me.TileAtuarial2020.Elements.Add(TileItemElement3)
        Me.TileAtuarial2020.Elements.Add(TileItemElement4)
        Me.TileAtuarial2020.Id = 4
        Me.TileAtuarial2020.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileAtuarial2020.Name = "TileAtuarial2020"
        '
        'TileGroup6
        '
        Me.TileGroup6.Items.Add(Me.TileIAtuarial2019)
        Me.TileGroup6.Name = "TileGroup6"
        '
        'TileIAtuarial2019
        '
        Me.TileIAtuarial2019.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2019.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2019.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileIAtuarial2019.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileIAtuarial2019.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileIAtuarial2019.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileIAtuarial2019.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement5.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement5.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement5.Appearance.Normal.Options.UseFont = True
        TileItemElement5.Appearance.Normal.Options.UseForeColor = True
        TileItemElement5.Text = "Atuarial 2019"
        TileItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement6.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement6.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement6.Text = ""
        Me.TileIAtuarial2019.Elements.Add(TileItemElement5)
        Me.TileIAtuarial2019.Elements.Add(TileItemElement6)
        Me.TileIAtuarial2019.Id = 10
        Me.TileIAtuarial2019.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileIAtuarial2019.Name = "TileIAtuarial2019"
        '
        'TileGroup1
        '
        Me.TileGroup1.Items.Add(Me.TileIAtuarial2020)
        Me.TileGroup1.Name = "TileGroup1"
        '
        'TileIAtuarial2020
        '
        Me.TileIAtuarial2020.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2020.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2020.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileIAtuarial2020.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileIAtuarial2020.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileIAtuarial2020.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileIAtuarial2020.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement7.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement7.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement7.Appearance.Normal.Options.UseFont = True
        TileItemElement7.Appearance.Normal.Options.UseForeColor = True
        TileItemElement7.Text = "Atuarial 2020"
        TileItemElement7.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement8.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement8.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement8.Text = ""
        Me.TileIAtuarial2020.Elements.Add(TileItemElement7)
        Me.TileIAtuarial2020.Elements.Add(TileItemElement8)
        Me.TileIAtuarial2020.Id = 8
        Me.TileIAtuarial2020.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileIAtuarial2020.Name = "TileIAtuarial2020"
        '
        'TileGroup4
        '
        Me.TileGroup4.Items.Add(Me.TileIAtuarial2021)
        Me.TileGroup4.Name = "TileGroup4"
        '
        'TileIAtuarial2021
        '
        Me.TileIAtuarial2021.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2021.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileIAtuarial2021.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileIAtuarial2021.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileIAtuarial2021.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileIAtuarial2021.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileIAtuarial2021.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement9.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement9.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement9.Appearance.Normal.Options.UseFont = True
        TileItemElement9.Appearance.Normal.Options.UseForeColor = True
        TileItemElement9.Text = "Atuarial 2021"
        TileItemElement9.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement10.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement10.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement10.Text = ""
        Me.TileIAtuarial2021.Elements.Add(TileItemElement9)
        Me.TileIAtuarial2021.Elements.Add(TileItemElement10)
        Me.TileIAtuarial2021.Id = 7
        Me.TileIAtuarial2021.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileIAtuarial2021.Name = "TileIAtuarial2021"
        '
        'TileItem1
        '
        Me.TileItem1.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileItem1.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileItem1.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileItem1.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileItem1.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem1.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement11.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement11.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement11.Appearance.Normal.Options.UseFont = True
        TileItemElement11.Appearance.Normal.Options.UseForeColor = True
        TileItemElement11.Text = "Atuarial 2020"
        TileItemElement11.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement11.TextLocation = New System.Drawing.Point(30, 0)
        TileItemElement12.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement12.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement12.Text = ""
        Me.TileItem1.Elements.Add(TileItemElement11)
        Me.TileItem1.Elements.Add(TileItemElement12)
        Me.TileItem1.Id = 4
        Me.TileItem1.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem1.Name = "TileItem1"
        '
        'TileItem2
        '
        Me.TileItem2.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileItem2.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.TileItem2.AppearanceItem.Normal.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TileItem2.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.TileItem2.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem2.AppearanceItem.Normal.Options.UseBorderColor = True
        TileItemElement13.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 18.0!)
        TileItemElement13.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        TileItemElement13.Appearance.Normal.Options.UseFont = True
        TileItemElement13.Appearance.Normal.Options.UseForeColor = True
        TileItemElement13.Text = "Atuarial 2020"
        TileItemElement13.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement13.TextLocation = New System.Drawing.Point(30, 0)
        TileItemElement14.Image = Global.FolhaPagamento.My.Resources.Resources.excelAtuarial
        TileItemElement14.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement14.Text = ""
        Me.TileItem2.Elements.Add(TileItemElement13)
        Me.TileItem2.Elements.Add(TileItemElement14)
        Me.TileItem2.Id = 4
        Me.TileItem2.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem2.Name = "TileItem2"
        '
        'TileGroup5
        '
        Me.TileGroup5.Name = "TileGroup5"
        '
        'MenuAtuarialForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(927, 202)
        Me.Controls.Add(Me.TileControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MenuAtuarialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu Gerador Atuarial - ALLELIA/MF  [MenuAtuarialForm]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TileControl1 As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup2 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileAtuarial As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup3 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileAtuarial2020 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem1 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileIAtuarial2021 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem2 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup6 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileIAtuarial2019 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup1 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileIAtuarial2020 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup4 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroup5 As DevExpress.XtraEditors.TileGroup
End Class
