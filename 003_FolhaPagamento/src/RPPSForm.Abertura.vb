' Prepares the RPPS export form on load: it centres the window and enables the GestorPrev import
' button depending on Empresa and Firma. Unless Movimento is 99, it clears the section checkboxes.
' It then makes sure the RPPS table exists before loading the latest record into the fields. A
' helper deep-copies lists through XML.
Imports System.IO
Imports Business

Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form

    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape

    Public Function VerificaAbertura()
        'Define se a tela já está aberta(instânciada)
        If Application.OpenForms().OfType(Of RPPSForm)().Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub RPPSForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form within the primary screen's working area, which excludes the taskbar.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' Empresa 16 with Firma 2 disables the button (Not True gives False), and Empresa 17
        ' disables it too; every other company, including 38, enables it.
        If ((Not (Empresa = 16 And Firma = 2)) And Empresa <> 17) Or Empresa = 38 Then
            Me.importarGestorPrevToolStripButton.Enabled = True
        Else
            Me.importarGestorPrevToolStripButton.Enabled = False
        End If
        ' With Movimento 99 the checkboxes keep their designer states.
        If Movimento <> 99 Then
            orgaoCheckBox.CheckState = CheckState.Unchecked
            atoNormativoCheckBox.CheckState = CheckState.Unchecked
            secoesCheckBox.CheckState = CheckState.Unchecked
            beneficiosCheckBox.CheckState = CheckState.Unchecked
            cargosCheckBox.CheckState = CheckState.Unchecked
            pessoasCheckBox.CheckState = CheckState.Unchecked
            historicoFuncionalCheckBox.CheckState = CheckState.Unchecked
            dependentesCheckBox.CheckState = CheckState.Unchecked
            ComposicaoContribuicoesCheckBox.CheckState = CheckState.Unchecked
        End If

        principalFrame.Visible = False
        ' The table must exist before GetLast queries it.
        If Not New RPPSBusiness().VerificaTabelaRPPS() Then
            Dim retorno As Boolean = New RPPSBusiness().CreateTableRPPS()
        End If
        RPPS = New RPPSBusiness().GetLast()
        Carregar(RPPS)
    End Sub

    Private Sub Carregar(ByVal RPPS As RPPS)
        ' With no saved record, Id and the destination text are left unchanged.
        If (Not RPPS Is Nothing) Then
            Id = RPPS.ID
            destinoTextBox.Text = RPPS.Destino
        End If
        ' Start and end default to the same Mes/Ano, a one-month range.
        mesInicioTextBox.Text = Mes
        anoInicioTextBox.Text = Ano
        mesFinalTextBox.Text = Mes
        anoFinalTextBox.Text = Ano
    End Sub


    ''' <summary>
    ''' Deep copy by XML round trip; T must be XML-serializable, and any failure returns Nothing.
    ''' </summary>
    Function CopyList(Of T)(ByVal oldList As List(Of T)) As List(Of T)
        Try
            Dim ms As String = ""

            Dim textWriter As New StringWriter
            Dim serializer = New Xml.Serialization.XmlSerializer(GetType(List(Of T)))
            serializer.Serialize(textWriter, oldList)
            ms = textWriter.ToString

            Dim textReader As New StringReader(ms)
            Dim newlist = CType(serializer.Deserialize(textReader), List(Of T))
            textReader.Close()
            Return newlist
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
