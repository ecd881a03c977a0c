' Declares the controls of a Windows Forms form as one part of a partial class: text boxes whose
' names refer to a representante, a unidade, a colegiado and an ente, plus one checkbox and four
' DevExpress grid columns for dependents. Every field here starts as Nothing, so any code that
' reads a control before it is assigned raises a null reference error. The DesignerGenerated
' attribute marks the class as maintained by the Visual Studio form designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AtuarialForm
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code in the same assembly reach these controls. It also lets methods
    ''' of this class handle their events through a Handles clause, and those handlers follow
    ''' whatever control is later assigned to the field.
    ''' </summary>
    Friend WithEvents complementoCargoRepresentanteTextBox As TextBox
    Friend WithEvents nomeRepresentanteTextBox As TextBox
    Friend WithEvents dataInicioRepresentanteTextBox As TextBox
    Friend WithEvents cargoRepresentanteTextBox As TextBox
    Friend WithEvents cpfRepresentanteTextBox As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents naturezaUnidadeTextBox As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents emailUnidadeTextBox As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents nomeUnidadeTextBox As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents cnpjUnidadeTextBox As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents numeroRepresentanteTextBox As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents numeroEnteTextBox As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents telefoneColegiadoTextBox As TextBox
    Friend WithEvents emailColegiadoTextBox As TextBox
    Friend WithEvents complementoColegiadoTextBox As TextBox
    Friend WithEvents nomeColegiadoTextBox As TextBox
    Friend WithEvents dataInicioColegiadoTextBox As TextBox
    Friend WithEvents cargoColegiadoTextBox As TextBox
    Friend WithEvents cpfColegiadoTextBox As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents naoGerarTrabalhadoresCheckBox As CheckBox
    ''' <summary>
    ''' The D3 and D3A pairs are distinct GridColumn objects with parallel names. A column shows
    ''' data only after it is added to a grid view and bound to a field.
    ''' </summary>
    Friend WithEvents colDataNascimentoDependenteD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCondicaoDependenteD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataNascimentoDependenteD3A As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCondicaoDependenteD3A As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Starts as Nothing rather than an empty string, so code using it must test for Nothing first.
    ''' </summary>
    Private InitialPath As String

    'DataSets

    'Dados Rodapé
    ''' <summary>
    ''' The single record and the list above have the same type, but nothing here ties one to the
    ''' other. Both stay Nothing until assigned, and each must be set on its own.
    ''' </summary>
    Private dadosRepresentantes As Business.DadosRepresentantes

End Class
