' Handles the button, keyboard and option events of a quick price calculation form, and routes
' them to the price calculation routines. Choosing a formula in the combo stores a code in
' formuladePreco, resets the substitution-tax input mode and the visible options, then
' recalculates. The update button and the F4 key share one path: a confirmation dialog, then
' AtualizarPreco. Label7 shows whichever tax mode, percent or reais, is currently checked.
Imports Solar.core
Partial Public Class frmCalculoRapidoPreco
    Inherits System.Windows.Forms.Form

    Private Sub SolarUIButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButton1.Click
        ' The dialog is kept in the shared frmModalGlobal, and its DialogResult is read after
        ' ShowDialog returns. Only No leaves early, so Yes and any other result go on to update
        ' the price.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Prosseguir com esta Atualização ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                ' Returns focus to the form before leaving without updating.
                Me.Select()
                Exit Sub

        End Select

        AtualizarPreco()

    End Sub
    ''' <summary>
    ''' Combo index and formula code differ: index 0 sets code 1 (standard), index 1 sets code 3
    ''' (Norlerel), index 2 sets code 2 (SEBRAE).
    ''' </summary>
    Private Sub cboFormula_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormula.SelectedIndexChanged
        ' Puts the shared controls back to one base state (Option11 and chkCM hidden, percent tax
        ' mode) so a previous formula's settings don't carry over. Each case then changes only
        ' what it needs.
        Option11.Visible = False
        chkCM.Visible = False

        optSTPercent.Checked = True
        optSTPercent.Visible = True
        optStReais.Checked = False
        Select Case cboFormula.SelectedIndex

            Case 0 ''Formula Padrao
                Option11.Visible = True
                chkCM.Visible = True
                formuladePreco = 1
                Calcula_CMV()
            Case 2 '' Formula sebrae e padronizacao
                formuladePreco = 2
                Option12.Checked = True
                chkCMN.Checked = True

                ' This formula takes the substitution tax only in reais, so the percent option is
                ' hidden and reais is forced. That also switches Label7 through the reais
                ' CheckedChanged handler.
                optSTPercent.Checked = False
                optSTPercent.Visible = False
                optStReais.Checked = True
                Calcula_SEBRAE()
            Case 1 '' Formula Norlerel
                ' Sets the label directly instead of relying on the option change events.
                Label7.Text = "% S.T"
                Option12.Checked = True
                chkCMN.Checked = True
                formuladePreco = 3
                Calcula_NORLEREL()
        End Select
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Option11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option11.Click
        Calcula_CMV()
    End Sub
    Private Sub optStReais_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStReais.CheckedChanged
        Label7.Text = "R$ S.T"
    End Sub

    Private Sub optSTPercent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSTPercent.CheckedChanged
        Label7.Text = "% S.T"
    End Sub

    Private Sub txtAsTrib_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAsTrib.Leave
        ' Recalculates with Calcula_CMV on leaving this field, whichever formula is selected.
        Calcula_CMV()
    End Sub

    Private Sub txtValorPra_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValorPra.TextChanged
    End Sub

    Private Sub frmCalculoRapidoPreco_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' F4 works as a shortcut for the update button. Nothing is passed for both arguments
            ' because the click handler does not use them.
            SolarUIButton1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtValorPra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorPra.KeyPress

    End Sub
End Class
