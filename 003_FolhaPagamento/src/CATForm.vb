' Declares the controls and public state of a Windows Forms form whose class is split across
' partial files; the DesignerGenerated attribute marks this part as the designer's. Grid columns,
' panels, rectangle shapes inside PowerPacks shape containers, and one BindingSource are held as
' WithEvents fields, so other parts of the class can attach handlers to them with Handles clauses.
' The public fields at the end can be read or written directly by any code that holds a reference
' to the form.
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports Microsoft.VisualBasic.FileIO
Imports Stimulsoft.Report

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CATForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns and the ones below with a 1 suffix share base names such as colID, colDeletado
    ''' and colDescricao, and the suffix keeps every field name unique within the class.
    ''' </summary>
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodParteAtingida As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLateralidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeletado As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaquina As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUsuario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataHora As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLateralidadeDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colImagemDelete1 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The BindingSource is Nothing until initialization code assigns it, so nothing can bind
    ''' through it before that runs.
    ''' </summary>
    Friend WithEvents CATAgentesCausadoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colImagemDelete2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigoCAT1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodAgenteCausador As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeletado1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaquina1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUsuario1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataHora1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao1 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Seven panels are declared, one per named section.
    ''' </summary>
    Friend WithEvents InicialPanel As System.Windows.Forms.Panel
    Friend WithEvents DadosAcidentePanel As System.Windows.Forms.Panel
    Friend WithEvents LocalAcidentePanel As System.Windows.Forms.Panel
    Friend WithEvents PartesCorpoPanel As System.Windows.Forms.Panel
    Friend WithEvents AgenteCausadorPanel As System.Windows.Forms.Panel
    Friend WithEvents Testemunha1Panel As System.Windows.Forms.Panel
    Friend WithEvents Testemunha2Panel As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AcidentadoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AcidentadoTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A PowerPacks RectangleShape is drawn only while it sits in a ShapeContainer, so each frame
    ''' shape is declared next to a container field.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents InicialFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents DadosAcidenteFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ParteCorpoFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents AgenteCausadorFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Testemunha1Frame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Testemunha2Frame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LocalAcidenteFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' None of these public fields has an initializer, so each starts at the language default: 0
    ''' for every Int32, False for result, and Nothing for Funcionario and for a reference-typed
    ''' operacao. Code reading them cannot tell a field that was never set from one assigned that
    ''' same value.
    ''' </summary>
    Public operacao As Global.Business.EnumHelper.OperacaoNet
    Public IDPartesCorpo As Int32
    Public IDAgenteCausador As Int32
    Public ExistenteGridParteCorpo As Int32
    Public ExistenteGridAgenteCausador As Int32
    Public result As Boolean
    ''' <summary>
    ''' Funcionario stays Nothing until some code assigns it, so its members cannot be used before
    ''' that assignment.
    ''' </summary>
    Public Funcionario As Global.Business.Funcionario

End Class
