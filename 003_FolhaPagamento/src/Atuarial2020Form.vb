' Designer-generated partial declaration of a Windows Forms form holding DevExpress grid columns
' for a dependent's birth date, condition and dependency type, in four sets told apart by the D4,
' D4A, D4AF and D4ApoF suffixes; WithEvents lets Handles clauses elsewhere in the class attach to
' their events.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each suffix set repeats the same three columns, and Friend access exposes them to code in
    ''' the same assembly.
    ''' </summary>
    Friend WithEvents colDataNascimentoDependenteD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCondicaoDependenteD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoDependenciaD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataNascimentoDependenteD4A As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCondicaoDependenteD4A As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD4A As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoDependenteD4AF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoDependenteD4AF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD4AF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoDependenteD4ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoDependenteD4ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD4ApoF As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Dim at class level makes this a private instance field that stays Nothing until assigned.
    ''' </summary>
    Dim InitialPath As String

End Class
