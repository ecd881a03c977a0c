' Normalizes the form's numeric entry fields and wires a few menu items and dependent controls.
' Each Validating handler runs as its text box is about to lose focus, turns an empty entry into
' zero and rewrites the text with two decimal places, so a field always shows a uniform numeric
' form once the user leaves it. Each menu click handler opens a separate modal form, creating a
' new instance per click. Two date text boxes hand their text to Utils.TextBoxData on every
' change, and one check box decides whether a second one can be ticked.
Imports DevExpress.XtraEditors
Imports Business
Imports Business.CadastroBusiness

Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

#Region "VariaveisGlobais"
#End Region


#Region "Validacao dos campos"

    ''' <summary>
    ''' Runs on focus leave, before Validated. e.Cancel is never set, so the user can always move on
    ''' and the only effect is the rewritten text. Every handler in this region repeats the same
    ''' empty-to-zero-then-format steps independently, so a change to the rule has to be made in
    ''' each one.
    ''' </summary>
    Private Sub plaFamiliar1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaFamiliar1TextBox.Validating

        ' Without this step an empty box would reach FormatNumber as an empty string. Assigning 0
        ' stores the text "0" through implicit conversion, which then formats as zero with two
        ' decimals.
        If plaFamiliar1TextBox.Text = "" Then
            plaFamiliar1TextBox.Text = 0
        End If

        ' FormatNumber takes its decimal and grouping separators from the current regional
        ' settings. Under en-US settings, "7" becomes "7.00" and "1234.5" becomes "1,234.50".
        ' Assigning Text here also raises the box's TextChanged event.
        plaFamiliar1TextBox.Text = FormatNumber(plaFamiliar1TextBox.Text, 2)
    End Sub

    Private Sub plaIndRenda2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndRenda2TextBox.Validating
        If plaIndRenda2TextBox.Text = "" Then
            plaIndRenda2TextBox.Text = 0
        End If

        plaIndRenda2TextBox.Text = FormatNumber(plaIndRenda2TextBox.Text, 2)
    End Sub

    Private Sub plaIndPorc2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndPorc2TextBox.Validating
        If plaIndPorc2TextBox.Text = "" Then
            plaIndPorc2TextBox.Text = 0
        End If

        plaIndPorc2TextBox.Text = FormatNumber(plaIndPorc2TextBox.Text, 2)
    End Sub

    Private Sub plaIndividual2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndividual2TextBox.Validating
        If plaIndividual2TextBox.Text = "" Then
            plaIndividual2TextBox.Text = 0
        End If

        plaIndividual2TextBox.Text = FormatNumber(plaIndividual2TextBox.Text, 2)
    End Sub

    Private Sub plaFamiliar2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaFamiliar2TextBox.Validating
        If plaFamiliar2TextBox.Text = "" Then
            plaFamiliar2TextBox.Text = 0
        End If

        plaFamiliar2TextBox.Text = FormatNumber(plaFamiliar2TextBox.Text, 2)
    End Sub

    Private Sub plaIndRenda3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndRenda3TextBox.Validating
        If plaIndRenda3TextBox.Text = "" Then
            plaIndRenda3TextBox.Text = 0
        End If

        plaIndRenda3TextBox.Text = FormatNumber(plaIndRenda3TextBox.Text, 2)
    End Sub

    Private Sub plaIndPorc3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndPorc3TextBox.Validating
        If plaIndPorc3TextBox.Text = "" Then
            plaIndPorc3TextBox.Text = 0
        End If

        plaIndPorc3TextBox.Text = FormatNumber(plaIndPorc3TextBox.Text, 2)
    End Sub

    Private Sub plaIndividual3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndividual3TextBox.Validating
        If plaIndividual3TextBox.Text = "" Then
            plaIndividual3TextBox.Text = 0
        End If

        plaIndividual3TextBox.Text = FormatNumber(plaIndividual3TextBox.Text, 2)
    End Sub

    Private Sub plaFamiliar3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaFamiliar3TextBox.Validating
        If plaFamiliar3TextBox.Text = "" Then
            plaFamiliar3TextBox.Text = 0
        End If

        plaFamiliar3TextBox.Text = FormatNumber(plaFamiliar3TextBox.Text, 2)
    End Sub

    Private Sub plaIndRenda4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndRenda4TextBox.Validating
        If plaIndRenda4TextBox.Text = "" Then
            plaIndRenda4TextBox.Text = 0
        End If

        plaIndRenda4TextBox.Text = FormatNumber(plaIndRenda4TextBox.Text, 2)
    End Sub

    Private Sub plaIndPorc4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndPorc4TextBox.Validating
        If plaIndPorc4TextBox.Text = "" Then
            plaIndPorc4TextBox.Text = 0
        End If

        plaIndPorc4TextBox.Text = FormatNumber(plaIndPorc4TextBox.Text, 2)
    End Sub

    Private Sub plaIndividual4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaIndividual4TextBox.Validating
        If plaIndividual4TextBox.Text = "" Then
            plaIndividual4TextBox.Text = 0
        End If

        plaIndividual4TextBox.Text = FormatNumber(plaIndividual4TextBox.Text, 2)
    End Sub

    Private Sub plaFamiliar4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles plaFamiliar4TextBox.Validating
        If plaFamiliar4TextBox.Text = "" Then
            plaFamiliar4TextBox.Text = 0
        End If

        plaFamiliar4TextBox.Text = FormatNumber(plaFamiliar4TextBox.Text, 2)
    End Sub

    Private Sub planoIndividualTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles planoIndividualTextBox.Validating
        If planoIndividualTextBox.Text = "" Then
            planoIndividualTextBox.Text = 0
        End If

        planoIndividualTextBox.Text = FormatNumber(planoIndividualTextBox.Text, 2)
    End Sub

    Private Sub planoFamiliarTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles planoFamiliarTextBox.Validating
        If planoFamiliarTextBox.Text = "" Then
            planoFamiliarTextBox.Text = 0
        End If

        planoFamiliarTextBox.Text = FormatNumber(planoFamiliarTextBox.Text, 2)
    End Sub

    Private Sub deducaoIdade1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles deducaoIdade1TextBox.Validating
        If deducaoIdade1TextBox.Text = "" Then
            deducaoIdade1TextBox.Text = 0
        End If

        deducaoIdade1TextBox.Text = FormatNumber(deducaoIdade1TextBox.Text, 2)
    End Sub

    Private Sub deducaoIdade2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles deducaoIdade2TextBox.Validating
        If deducaoIdade2TextBox.Text = "" Then
            deducaoIdade2TextBox.Text = 0
        End If

        deducaoIdade2TextBox.Text = FormatNumber(deducaoIdade2TextBox.Text, 2)
    End Sub

    Private Sub deducaoIdade3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles deducaoIdade3TextBox.Validating
        If deducaoIdade3TextBox.Text = "" Then
            deducaoIdade3TextBox.Text = 0
        End If

        deducaoIdade3TextBox.Text = FormatNumber(deducaoIdade3TextBox.Text, 2)
    End Sub

    Private Sub deducaoIdade4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles deducaoIdade4TextBox.Validating
        If deducaoIdade4TextBox.Text = "" Then
            deducaoIdade4TextBox.Text = 0
        End If

        deducaoIdade4TextBox.Text = FormatNumber(deducaoIdade4TextBox.Text, 2)
    End Sub

#End Region

    ''' <summary>
    ''' Each menu handler builds a fresh dialog, so nothing is carried between openings through the
    ''' form instance. ShowDialog blocks this form until the dialog is closed.
    ''' </summary>
    Private Sub audespToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles audespToolStripMenuItem.Click
        Dim form = New AudespForm
        ' The returned DialogResult is not read, so no outcome of the dialog flows back into this
        ' form.
        form.ShowDialog()
    End Sub 'audespToolStripMenuItem_Click

    Private Sub cagedToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles cagedToolStripMenuItem.Click
        Dim form = New CagedForm
        form.ShowDialog()
    End Sub 'cagedToolStripMenuItem_Click

    Private Sub eSocialToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles eSocialToolStripMenuItem.Click
        Dim form = New InformacaoEmpregadorForm()
        form.ShowDialog()
    End Sub 'eSocialToolStripMenuItem_Click

    Private Sub raisToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles raisToolStripMenuItem.Click
        Dim form = New RaisForm
        form.ShowDialog()
    End Sub 'raisToolStripMenuItem_Click

    Private Sub dirfToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles dirfToolStripMenuItem.Click
        Dim form = New DirfForm
        form.ShowDialog()
    End Sub 'dirfToolStripMenuItem_Click

    ''' <summary>
    ''' Runs on every keystroke and on every assignment of Text in code, passing the box itself so
    ''' Utils.TextBoxData can work on it directly. The DirectCast requires the event source to be a
    ''' standard TextBox, so this handler may only be attached to such controls.
    ''' </summary>
    Private Sub DtSegregacaoTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles DtSegregacaoTextBox.TextChanged
        Utils.TextBoxData(DirectCast(sender, System.Windows.Forms.TextBox))
    End Sub

    ''' <summary>
    ''' Fires on any check-state change, including changes made in code, so setting
    ''' calAuxilioDoencaCheckBox while loading data also updates the dependent box. Until the state
    ''' first changes, prim15DiaNaoTribCheckBox keeps whatever enabled and checked state it already
    ''' had.
    ''' </summary>
    Private Sub calAuxilioDoencaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles calAuxilioDoencaCheckBox.CheckedChanged
        If calAuxilioDoencaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
            prim15DiaNaoTribCheckBox.Enabled = True
        Else
            prim15DiaNaoTribCheckBox.Enabled = False
            ' Clearing the box together with disabling it means the dependent option can never
            ' stay ticked while its controlling option is off.
            prim15DiaNaoTribCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the DtSegregacaoTextBox handler: every text change, typed or assigned
    ''' in code, passes the box to Utils.TextBoxData, with the same TextBox cast requirement.
    ''' </summary>
    Private Sub dataTetoFMSInssTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataTetoFMSInssTextBox.TextChanged
        Utils.TextBoxData(DirectCast(sender, System.Windows.Forms.TextBox))
    End Sub


End Class
