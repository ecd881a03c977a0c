' Designer-managed part of a form class that declares its grid columns, its file and folder
' dialogs, a help toolbar button and a month-option checkbox, plus one path field for the other
' parts of the class.
Imports Business
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.Windows.Forms.Control
Imports DevExpress.LookAndFeel
Imports System.Math
Imports System.ComponentModel
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraEditors.Filtering
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in this class attach to these columns and controls.
    ''' </summary>
    Friend WithEvents ColDataIngressoServicoPublicoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCodigoEnteIBGEPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColNomeEntePF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColUFEntePF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents importarFileDialog As OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents ajudaButton As ToolStripButton
    Friend WithEvents gerarApenasMesAtualCheckBox As CheckBox

    ''' <summary>
    ''' Starts as Nothing until some member of the class assigns it.
    ''' </summary>
    Private InitialPath As String

End Class
