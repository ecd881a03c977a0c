' Declares form-level state for the FPPE96 form: group-box and text-box fields wired with
' WithEvents, ten lists of Business.Valores and one separate Valores instance. The constructor
' builds the controls with InitializeComponent and then calls VB6_AddADODataBinding. The Dispose
' override releases the designer's component container before the base form cleans up.
Imports Business

Partial Public Class FPPE96
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents FraJuros As System.Windows.Forms.GroupBox
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents AgenteGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents PrevidenciaGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents frameImpressao As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WithEvents on these fields lets Handles clauses elsewhere in the class attach to the six
    ''' Vinculo boxes by name.
    ''' </summary>
    Public WithEvents Vinculo6TextBox As System.Windows.Forms.TextBox
    Public WithEvents Vinculo5TextBox As System.Windows.Forms.TextBox
    Public WithEvents Vinculo4TextBox As System.Windows.Forms.TextBox
    Public WithEvents Vinculo3TextBox As System.Windows.Forms.TextBox
    Public WithEvents Vinculo2TextBox As System.Windows.Forms.TextBox
    Public WithEvents Vinculo1TextBox As System.Windows.Forms.TextBox
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents AtividadeGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents frameOutras As System.Windows.Forms.GroupBox
#End Region

    ''' <summary>
    ''' Every list is created along with the form, so none is ever Nothing; each stays empty until
    ''' other code in the class fills it, and lives as long as the form.
    ''' </summary>
    Dim ContarTodos As New List(Of Business.Valores)
    Dim Contar13Todos As New List(Of Business.Valores)
    Dim Contar13MensalTodos As New List(Of Business.Valores)
    Dim ContarMensalTodos As New List(Of Business.Valores)
    Dim ContarFuncTodos As New List(Of Business.Valores)
    Dim funcionarioList As New List(Of Business.Valores)
    Dim geralList As New List(Of Business.Valores)
    Dim geral13List As New List(Of Business.Valores)
    Dim geral13MensalList As New List(Of Business.Valores)
    Dim geralMensalList As New List(Of Business.Valores)
    ''' <summary>
    ''' func holds a single Valores object rather than a list.
    ''' </summary>
    Dim func As New Business.Valores
    ' Dim sqlda1 As New ADODB.Recordset (never used; ADODB is COM, which this build has not)

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This runs after InitializeComponent, so the controls it creates already exist when this
        ' call is made.
        Call VB6_AddADODataBinding()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Contained components are disposed only when Disposing is True; otherwise only the base
        ' class cleanup runs.
        If Disposing Then
            ' The check guards against a form whose designer created no component container.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
