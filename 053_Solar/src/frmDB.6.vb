' Drives the Aldeia, Aldeao, Lancamento and motivo-desligamento parts of frmDB. Each part is a
' group box that slides between a visible position (lblLeft.Left + 500) and a parked position
' (lblRight.Left + 100) through Transitions.Transition.run, and header labels keep "a" (parked) or
' "b" (shown) in their Tag. The Novo buttons use Tag "nao"/"sim" as a two-click cycle: the first
' click clears the form and the second saves it. Save and delete results come back through the
' shared retorno field, and the current record ids live in the shared iODAldeiA and iODAldeaO
' fields. Search text boxes filter live on every change, and picking a line in a result list loads
' the record whose id is in that line's first five characters.
Imports Solar.Extencao.ExtencaoSolar
Imports ChamaBoleto.BLL
Imports Extencoes_Solar.Solar
Imports Solar.Core

Partial Public Class frmDB
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hover uses a green channel of 122 against 132 on MouseLeave, so the label turns slightly
    ''' darker while the pointer is over it.
    ''' </summary>
    Private Sub lblCadAldeao_MouseHover(sender As Object, e As System.EventArgs) Handles lblCadAldeao.MouseHover
        lblCadAldeao.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(97, Byte), Integer))
    End Sub

    ''' <summary>
    ''' Parks the Aldeia panel and sets lblCadAldeia.Tag to "a", so toggle code that reads that tag
    ''' treats the panel as hidden.
    ''' </summary>
    Private Sub lblCloseCadAldeia_Click(sender As Object, e As System.EventArgs) Handles lblCloseCadAldeia.Click
        Transitions.Transition.run(gbCadAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
        lblCadAldeia.Tag = "a"
    End Sub

    Private Sub lblCadAldeao_MouseLeave(sender As Object, e As System.EventArgs) Handles lblCadAldeao.MouseLeave
        lblCadAldeao.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
    End Sub

    ''' <summary>
    ''' Two-click cycle driven by btnNovoAD.Tag: "nao" clears the fields and relabels the button to
    ''' Salvar, and "sim" saves. Row 0 of permissaoUsuario must exist, because Permis02 is read from
    ''' it before anything else runs.
    ''' </summary>
    Private Sub btnNovoAD_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoAD.Click
        If Not CBool(permissaoUsuario.Rows(0)!Permis02) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' The Tag comparison is a string comparison, so the button's Tag has to start as "nao" for
        ' the first click to reach this branch.
        If btnNovoAD.Tag = "nao" Then
            txtObsAldeia.Text = ""
            txtNomeAldeia.Text = ""
            ' When a record is already loaded (iODAldeiA nonzero), the ID label keeps its value
            ' and that same id is passed to GravaDadosAldeia on save. Only a fresh form shows the
            ' "00000" placeholder.
            If iODAldeiA = 0 Then
                lblIDAldeia.Text = "00000"
            End If
            btnNovoAD.Tag = "sim"
            btnNovoAD.Text = "&Salvar"
            txtNomeAldeia.Focus()
        ElseIf btnNovoAD.Tag = "sim" Then
            'GRAVAR!!
            retorno = GravaDadosAldeia(iODAldeiA)
            ' On a failed save the form keeps its data and stays in Salvar mode, so the user can
            ' correct the fields and click again.
            If retorno Then
                txtObsAldeia.Text = ""
                txtNomeAldeia.Text = ""
                lblIDAldeia.Text = "00000"
                ' Resetting iODAldeiA to 0 makes the next save a fresh record rather than a repeat
                ' of the one just stored.
                iODAldeiA = 0
                btnNovoAD.Tag = "nao"
                btnNovoAD.Text = "&Novo"
                TabAldeias.SelectedIndex = 0
                ' Returns to the first tab and reloads the list through RelacaoAldeias(0) so the
                ' saved record appears in it.
                RelacaoAldeias(0)
            End If
        End If
    End Sub

    Private Sub TabAldeias_TabIndexChanged(sender As Object, e As System.EventArgs) Handles TabAldeias.TabIndexChanged

    End Sub

    ''' <summary>
    ''' Needs Permis04 in row 0 of permissaoUsuario. The confirmation box is built with type 5, and
    ''' only a DialogResult of No cancels; any other result, including closing the dialog, goes on
    ''' to delete.
    ''' </summary>
    Private Sub btnExcluirAD_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirAD.Click
        If Not CBool(permissaoUsuario.Rows(0)!Permis04) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                btnExcluirAD.Tag = "nao"
                ' Me.Select() hands focus back to the form after the dialog closes.
                Me.Select()
            Case Else
                btnExcluirAD.Tag = "sim"
                If btnExcluirAD.Tag = "sim" Then
                    ' ExcluirRegistro takes no argument, so the record it acts on comes from form
                    ' state. The shared retorno field is read right after the call as the outcome.
                    ExcluirRegistro()
                    If retorno Then
                        txtObsAldeia.Text = ""
                        txtNomeAldeia.Text = ""
                        lblIDAldeia.Text = "00000"
                        iODAldeiA = 0
                        btnNovoAD.Tag = "nao"
                        btnNovoAD.Text = "&Novo"
                        btnExcluirAD.Tag = "nao"
                        TabAldeias.SelectedIndex = 0
                        ' Resets the same state as the Limpar button, so the form ends up empty,
                        ' in Novo mode, on the first tab.
                        RelacaoAldeias(0)
                    End If
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Each list line starts with a five-character id. For example, a line "00012 Name" gives 12. A
    ''' line whose first five characters are not numeric makes CType throw.
    ''' </summary>
    Private Sub lstBuscaAldeia_DoubleClick(sender As Object, e As System.EventArgs) Handles lstBuscaAldeia.DoubleClick
        If lstBuscaAldeia.Items.Count > 0 Then
            If lstBuscaAldeia.Text.Trim <> "" Then

                Dim iRowID = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstBuscaAldeia.Text, 5), Integer)
                ' tonoutrabusca records which field opened this shared search panel (0 from
                ' txtAldeiaADA, 1 from txtAldeiaALC) and is passed along with the id.
                ObterDadosLinhaSelecionadaBuscaaldeia(iRowID, tonoutrabusca)


            End If
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim <> "" Then

                ' Uses the same five-character id convention as the other result lists. Here the
                ' id goes to ObterDadosLinhaSelecionada.
                Dim iRowID = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text, 5), Integer)
                ObterDadosLinhaSelecionada(iRowID)


            End If
        End If
    End Sub

    Private Sub lstResultadoADA_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultadoADA.DoubleClick
        If lstResultadoADA.Items.Count > 0 Then
            If lstResultadoADA.Text.Trim <> "" Then

                ' The id taken from the Aldeao result list goes to
                ' ObterDadosLinhaSelecionadaAldeAO, which fills the Aldeao form.
                Dim iRowID = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultadoADA.Text, 5), Integer)
                ObterDadosLinhaSelecionadaAldeAO(iRowID)


            End If
        End If
    End Sub

    ''' <summary>
    ''' Wired to btnLimparAD. It clears the Aldeia form, drops the loaded id, puts both buttons back
    ''' into their idle tags, and reloads the list on the first tab.
    ''' </summary>
    Private Sub btnPesquisarAD_Click(sender As System.Object, e As System.EventArgs) Handles btnLimparAD.Click
        txtObsAldeia.Text = ""
        txtNomeAldeia.Text = ""
        lblIDAldeia.Text = "00000"
        iODAldeiA = 0
        btnNovoAD.Tag = "nao"
        btnNovoAD.Text = "&Novo"
        btnExcluirAD.Tag = "nao"
        TabAldeias.SelectedIndex = 0
        RelacaoAldeias(0)
    End Sub

    ''' <summary>
    ''' Toggle for the Aldeia panel. The show branch tests btnAddAD.Tag and the hide branch tests
    ''' lblCadAldeia.Tag, and both branches write btnAddAD.Tag. Visible is set before sliding so the
    ''' animation can be seen.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles btnAddAD.Click
        ' "Is" compares references, not text. It matches only when the Tag holds the same string
        ' instance, as happens with the literal "a" assigned by this code.
        If btnAddAD.Tag Is "a" Then
            gbCadAldeia.Visible = True
            Transitions.Transition.run(gbCadAldeia, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))
            btnAddAD.Tag = "b"

        ElseIf lblCadAldeia.Tag Is "b" Then

            Transitions.Transition.run(gbCadAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            btnAddAD.Tag = "a"
        End If
    End Sub

    ''' <summary>
    ''' Parks the Aldeia search panel without clearing its text or list, so reopening it through the
    ''' KeyDown handlers resets both.
    ''' </summary>
    Private Sub lblCloseBuscarAldeia_Click(sender As Object, e As System.EventArgs) Handles lblCloseBuscarAldeia.Click
        Transitions.Transition.run(gbBuscarAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))

    End Sub

    ''' <summary>
    ''' Enter in the last Aldeia field moves focus to the Novo/Salvar button, so a second Enter can
    ''' save.
    ''' </summary>
    Private Sub txtObsAldeia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtObsAldeia.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnNovoAD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters on every keystroke. Whitespace-only text counts as empty and just clears the list,
    ''' with no query.
    ''' </summary>
    Private Sub txtBuscaAldeia_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscaAldeia.TextChanged
        If txtBuscaAldeia.Text.Trim <> "" Then
            Me.BuscarAldeias()
        Else
            lstBuscaAldeia.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the shared Aldeia search for the Aldeao form and marks it with tonoutrabusca =
    ''' 0. Assigning "" raises TextChanged only if the text was not already empty, so the list is
    ''' cleared and BuscarAldeias is called explicitly to get the same start state either way.
    ''' </summary>
    Private Sub txtAldeiaADA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAldeiaADA.KeyDown
        If e.KeyCode = Keys.Enter Then
            gbBuscarAldeia.Visible = True
            Transitions.Transition.run(gbBuscarAldeia, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))
            txtBuscaAldeia.Focus()
            txtBuscaAldeia.Text = ""
            txtBuscaAldeia.SelectionStart = 0
            lstBuscaAldeia.Items.Clear()
            tonoutrabusca = 0
            Me.BuscarAldeias()
        End If
    End Sub

    ''' <summary>
    ''' Shows the Aldeao panel and parks every other panel (both search panels, gbPesquisa, Aldeia,
    ''' Lancamento), resetting their header tags to "a" so their own toggles reopen them next time.
    ''' If the panel is already shown, the click parks it. PreparaGrafico runs in both cases.
    ''' </summary>
    Private Sub lblCadAldeao_Click(sender As Object, e As System.EventArgs) Handles lblCadAldeao.Click
        If lblCadAldeao.Tag Is "a" Then
            gbCadAldeoes.Visible = True
            Transitions.Transition.run(gbBuscarAldeao, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(gbBuscarAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(gbPesquisa, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            ' Slides the Aldeao panel to the visible position, lblLeft.Left + 500, the same target
            ' the other panels use when shown.
            Transitions.Transition.run(gbCadAldeoes, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))
            lblCadAldeao.Tag = "b"
            Transitions.Transition.run(gbCadAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            lblCadAldeia.Tag = "a"
            Transitions.Transition.run(gbLancamento, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            lblLancamento.Tag = "a"
        Else
            If lblCadAldeao.Tag Is "b" Then
                Transitions.Transition.run(gbCadAldeoes, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
                lblCadAldeao.Tag = "a"

            End If
        End If
        PreparaGrafico()
    End Sub

    ''' <summary>
    ''' Close label for the Aldeao panel. It resets lblCadAldeao.Tag so the next header click shows
    ''' the panel again.
    ''' </summary>
    Private Sub Label2_Click_1(sender As Object, e As System.EventArgs) Handles Label2.Click
        Transitions.Transition.run(gbCadAldeoes, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
        lblCadAldeao.Tag = "a"
    End Sub

    ''' <summary>
    ''' Live filter for the Aldeao result list, on the same pattern as the Aldeia search: text that
    ''' is empty after trimming clears the list.
    ''' </summary>
    Private Sub txtPesquisaALDEAO_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPesquisaALDEAO.TextChanged
        If txtPesquisaALDEAO.Text.Trim <> "" Then
            Me.BuscarAldeoes()
        Else
            lstResultadoADA.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same two-click Novo/Salvar cycle as the Aldeia form, gated by Permis02. The clearing branch
    ''' also resets iODAldeiA, which is shared with the Aldeia form, so a loaded Aldeia id there is
    ''' dropped too.
    ''' </summary>
    Private Sub btnNovoADA_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoADA.Click
        If Not CBool(permissaoUsuario.Rows(0)!Permis02) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovoADA.Tag = "nao" Then
            txtAldeiaADA.Text = ""
            txtNomeAldeaoADA.Text = ""
            iODAldeiA = 0
            txtRGADA.Text = ""
            txtCPFADA.Text = ""

            cboSexoADA.Text = ""
            cboParceiroADA.Text = ""
            ' A single-space CustomFormat makes the picker show an empty-looking value (this holds
            ' when its Format is Custom). The real format is restored in dtNascimentoADA_Enter.
            dtNascimentoADA.CustomFormat = " "

            cboDesligamentoADA.Text = ""
            txtAGCCBCOADA.Text = ""
            txtFamiliaADA.Text = ""
            txtObsADA.Text = ""

            ' The Aldeao ID label is reset only when no Aldeao record is loaded. A loaded id stays
            ' and is passed to GravaDadosAldeao on save.
            If iODAldeaO = 0 Then
                lblIDADA.Text = "00000"
            End If
            btnNovoADA.Tag = "sim"
            btnNovoADA.Text = "&Salvar"
            txtAldeiaADA.Focus()
        ElseIf btnNovoADA.Tag = "sim" Then
            'GRAVAR!!
            retorno = GravaDadosAldeao(iODAldeaO)
            ' After a successful save every Aldeao field is cleared, both shared ids are zeroed,
            ' and the list is reloaded on the first tab through RelacaoAldeoes(0).
            If retorno Then
                txtAldeiaADA.Text = ""
                txtNomeAldeaoADA.Text = ""
                iODAldeaO = 0
                txtRGADA.Text = ""
                txtCPFADA.Text = ""
                cboSexoADA.Text = ""
                cboParceiroADA.Text = ""
                dtNascimentoADA.CustomFormat = " "
                cboDesligamentoADA.Text = ""
                txtAGCCBCOADA.Text = ""
                txtFamiliaADA.Text = ""
                txtObsADA.Text = ""
                iODAldeiA = 0
                btnNovoADA.Tag = "nao"
                btnNovoADA.Text = "&Novo"
                TabAldeao.SelectedIndex = 0

                lblIDADA.Text = "00000"
                RelacaoAldeoes(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the Aldeao form to the same state a successful save leaves, including iODAldeiA,
    ''' which the Aldeia form also uses.
    ''' </summary>
    Private Sub btnLimparADA_Click(sender As System.Object, e As System.EventArgs) Handles btnLimparADA.Click
        txtAldeiaADA.Text = ""
        txtNomeAldeaoADA.Text = ""
        iODAldeaO = 0
        txtRGADA.Text = ""
        txtCPFADA.Text = ""
        cboSexoADA.Text = ""
        cboParceiroADA.Text = ""
        dtNascimentoADA.CustomFormat = " "
        cboDesligamentoADA.Text = ""
        txtAGCCBCOADA.Text = ""
        txtFamiliaADA.Text = ""
        txtObsADA.Text = ""
        iODAldeiA = 0
        btnNovoADA.Tag = "nao"
        btnNovoADA.Text = "&Novo"
        TabAldeao.SelectedIndex = 0

        lblIDADA.Text = "00000"
        RelacaoAldeoes(0)
    End Sub

    Private Sub txtObsADA_TextChanged(sender As Object, e As System.EventArgs) Handles txtObsADA.TextChanged

    End Sub

    ''' <summary>
    ''' Delete for Aldeao, gated by Permis04 and confirmed with a type 5 dialog. Any answer other
    ''' than No runs ExcluirRegistroAldeao, and retorno is then read as the outcome.
    ''' </summary>
    Private Sub btnExxcluirADA_Click(sender As System.Object, e As System.EventArgs) Handles btnExxcluirADA.Click
        If Not CBool(permissaoUsuario.Rows(0)!Permis04) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                ' The No branch writes btnExcluirAD.Tag, the Aldeia delete button's tag, not
                ' btnExxcluirADA's.
                btnExcluirAD.Tag = "nao"
                Me.Select()
            Case Else
                btnExxcluirADA.Tag = "sim"
                If btnExxcluirADA.Tag = "sim" Then
                    ' On success the fields and ids are cleared and the list reloaded. lblIDADA is
                    ' not reset in this branch, unlike the save and Limpar paths.
                    ExcluirRegistroAldeao()
                    If retorno Then
                        txtAldeiaADA.Text = ""
                        txtNomeAldeaoADA.Text = ""
                        iODAldeaO = 0
                        txtRGADA.Text = ""
                        txtCPFADA.Text = ""
                        cboSexoADA.Text = ""
                        cboParceiroADA.Text = ""
                        dtNascimentoADA.CustomFormat = " "
                        cboDesligamentoADA.Text = ""
                        txtAGCCBCOADA.Text = ""
                        txtFamiliaADA.Text = ""
                        txtObsADA.Text = ""
                        iODAldeiA = 0
                        btnNovoADA.Tag = "nao"
                        btnNovoADA.Text = "&Novo"
                        TabAldeao.SelectedIndex = 0

                        RelacaoAldeoes(0)
                    End If
                End If
        End Select
    End Sub

    Private Sub dtNascimentoADA_ValueChanged(sender As Object, e As System.EventArgs) Handles dtNascimentoADA.ValueChanged

    End Sub

    ''' <summary>
    ''' Enter in the Aldeao notes field moves focus to the Novo/Salvar button.
    ''' </summary>
    Private Sub txtObsADA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtObsADA.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnNovoADA.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the birth-date picker jumps straight to txtAGCCBCOADA.
    ''' </summary>
    Private Sub dtNascimentoADA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtNascimentoADA.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtAGCCBCOADA.Focus()
        End If
    End Sub

    Private Sub txtAldeiaADA_TextChanged(sender As Object, e As System.EventArgs) Handles txtAldeiaADA.TextChanged

    End Sub

    ''' <summary>
    ''' Entering the picker restores the dd/MM/yyyy format and sets it to today. FormatDateTime with
    ''' ShortDate followed by CDate drops the time part, so the value is midnight today. This runs
    ''' on each entry and overwrites any date picked before.
    ''' </summary>
    Private Sub dtNascimentoADA_Enter(sender As Object, e As System.EventArgs) Handles dtNascimentoADA.Enter
        dtNascimentoADA.CustomFormat = "dd/MM/yyyy"
        dtNascimentoADA.Value = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
    End Sub

    Private Sub lstBuscaAldeia_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstBuscaAldeia.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Down arrow moves from the Aldeia search box into its result list.
    ''' </summary>
    Private Sub txtBuscaAldeia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBuscaAldeia.KeyDown
        If e.KeyCode = Keys.Down Then
            lstBuscaAldeia.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the list reuses the double-click handler; passing Nothing is harmless because that
    ''' handler reads neither argument. Up on the first item (index 0) returns focus to the search
    ''' box with its text selected, so typing replaces the query.
    ''' </summary>
    Private Sub lstBuscaAldeia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstBuscaAldeia.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstBuscaAldeia.Items.Count > 0 Then
                lstBuscaAldeia_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstBuscaAldeia.SelectedIndex = 0 Then
                txtBuscaAldeia.Focus()
                txtBuscaAldeia.SelectAll()
            End If
        End If

    End Sub

    Private Sub lstBuscaAldeia_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstBuscaAldeia.KeyUp

    End Sub

    ''' <summary>
    ''' Same keyboard pattern for the Aldeao result list: Enter loads the selected line, and Up from
    ''' the first item goes back to txtPesquisaALDEAO.
    ''' </summary>
    Private Sub lstResultadoADA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultadoADA.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstResultadoADA.Items.Count > 0 Then
                lstResultadoADA_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultadoADA.SelectedIndex = 0 Then
                txtPesquisaALDEAO.Focus()
                txtPesquisaALDEAO.SelectAll()
            End If
        End If

    End Sub

    Private Sub cboDesligamentoADA_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboDesligamentoADA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Down arrow moves from the Aldeao search box into lstResultadoADA.
    ''' </summary>
    Private Sub txtPesquisaALDEAO_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPesquisaALDEAO.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultadoADA.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the motivo desligamento whose id is in oIDmotivoDesligamento; nothing is deleted
    ''' when it is 0 or less. A False result is thrown as an exception so the Catch block shows it
    ''' in the same error dialog as real failures.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try


            If oIDmotivoDesligamento > 0 Then

                _DeletarMotivoDesligamento = New Cadastro.BLL.DeletarMotivoDesligamentoBo
                retorno = _DeletarMotivoDesligamento.DeletarMotivoDesligamento(oIDmotivoDesligamento)
                If retorno Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados Excluidos com Sucesso !!!", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    oIDmotivoDesligamento = 0
                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
                _DeletarMotivoDesligamento = Nothing
            End If

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs whether the delete succeeded, failed or was skipped. It reloads the full list
            ' with an empty filter and clears the id so a second click cannot delete again.
            MotivoDesligamento("")
            oIDmotivoDesligamento = 0

        End Try
    End Sub

    ''' <summary>
    ''' Close label for the Lancamento panel. It resets lblLancamento.Tag to "a".
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As System.EventArgs) Handles Label3.Click
        Transitions.Transition.run(gbLancamento, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
        lblLancamento.Tag = "a"
    End Sub

    ''' <summary>
    ''' Shows the Lancamento panel and parks the search panels, gbPesquisa, Aldeia and Aldeao,
    ''' resetting their tags so only this panel counts as shown. A second click while it is shown
    ''' parks it. PreparaGrafico runs either way.
    ''' </summary>
    Private Sub lblLancamento_Click(sender As System.Object, e As System.EventArgs) Handles lblLancamento.Click
        If lblLancamento.Tag Is "a" Then
            gbLancamento.Visible = True

            Transitions.Transition.run(gbBuscarAldeao, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(gbBuscarAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(gbPesquisa, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(gbLancamento, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))

            lblLancamento.Tag = "b"

            Transitions.Transition.run(gbCadAldeia, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            lblCadAldeia.Tag = "a"

            Transitions.Transition.run(gbCadAldeoes, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            lblCadAldeao.Tag = "a"

        Else
            If lblLancamento.Tag Is "b" Then
                Transitions.Transition.run(gbLancamento, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
                lblLancamento.Tag = "a"

            End If
        End If
        PreparaGrafico()
    End Sub

    Private Sub txtAldeiaALC_TextChanged(sender As Object, e As System.EventArgs) Handles txtAldeiaALC.TextChanged

    End Sub

    ''' <summary>
    ''' On leaving the combo, typed text that matches no existing motivo (zero rows from
    ''' MotivoDesligamento) is stored as a new one through IncluirMotivoDesligamento, and the full
    ''' list is reloaded with an empty filter. Blank text adds nothing. The id is cleared first, so
    ''' a stale value from an earlier lookup is not left behind.
    ''' </summary>
    Private Sub cboDesligamentoADA_Leave(sender As Object, e As System.EventArgs) Handles cboDesligamentoADA.Leave
        oIDmotivoDesligamento = 0
        If cboDesligamentoADA.Text.Trim <> "" Then
            If MotivoDesligamento(cboDesligamentoADA.Text.Trim).Rows.Count = 0 Then
                IncluirMotivoDesligamento(cboDesligamentoADA.Text.Trim)

                MotivoDesligamento("")
                oIDmotivoDesligamento = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parks the Aldeao search panel and leaves its list contents in place.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As System.EventArgs) Handles Label4.Click
        Transitions.Transition.run(gbBuscarAldeao, "Left", lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
    End Sub

    ''' <summary>
    ''' Live filter for the Aldeao search panel: non-blank text runs BuscarAldeao, and blank text
    ''' clears lstBuscaAldeao.
    ''' </summary>
    Private Sub txtBuscaAldeao_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscaAldeao.TextChanged
        If txtBuscaAldeao.Text.Trim <> "" Then
            Me.BuscarAldeao()

        Else
            lstBuscaAldeao.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same shared Aldeia search as txtAldeiaADA_KeyDown but sets tonoutrabusca = 1,
    ''' which is passed along when a line is picked so the selection can be told apart from the
    ''' Aldeao form's.
    ''' </summary>
    Private Sub txtAldeiaALC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAldeiaALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            gbBuscarAldeia.Visible = True
            Transitions.Transition.run(gbBuscarAldeia, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))
            txtBuscaAldeia.Focus()
            txtBuscaAldeia.Text = ""
            txtBuscaAldeia.SelectionStart = 0
            lstBuscaAldeia.Items.Clear()
            tonoutrabusca = 1
            Me.BuscarAldeias()
        End If
    End Sub

    Private Sub lstBuscaAldeao_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstBuscaAldeao.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Down arrow moves from the Aldeao search box into lstBuscaAldeao.
    ''' </summary>
    Private Sub txtBuscaAldeao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBuscaAldeao.KeyDown
        If e.KeyCode = Keys.Down Then
            lstBuscaAldeao.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter loads the selected Aldeao through the double-click handler, and Up from index 0
    ''' returns to txtBuscaAldeao with its text selected.
    ''' </summary>
    Private Sub lstBuscaAldeao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstBuscaAldeao.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstBuscaAldeao.Items.Count > 0 Then
                lstBuscaAldeao_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstBuscaAldeao.SelectedIndex = 0 Then
                txtBuscaAldeao.Focus()
                txtBuscaAldeao.SelectAll()
            End If
        End If

    End Sub

    Private Sub txtAldeaoALC_TextChanged(sender As Object, e As System.EventArgs) Handles txtAldeaoALC.TextChanged

    End Sub

    ''' <summary>
    ''' Parses the five-character id prefix of the selected line and passes it to
    ''' ObterDadosLinhaSelecionadaBuscaaldeAO. Unlike the Aldeia search, no origin flag is passed.
    ''' </summary>
    Private Sub lstBuscaAldeao_DoubleClick(sender As Object, e As System.EventArgs) Handles lstBuscaAldeao.DoubleClick
        If lstBuscaAldeao.Items.Count > 0 Then
            If lstBuscaAldeao.Text.Trim <> "" Then
                Dim iRowID = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstBuscaAldeao.Text, 5), Integer)
                ObterDadosLinhaSelecionadaBuscaaldeAO(iRowID)
            End If
        End If
    End Sub

    Private Sub dtLancamentoALC_ValueChanged(sender As Object, e As System.EventArgs) Handles dtLancamentoALC.ValueChanged

    End Sub


    ''' <summary>
    ''' Enter opens the Aldeao search panel, clears its box and list, and runs BuscarAldeao so the
    ''' list is filled again even though the box is empty.
    ''' </summary>
    Private Sub txtAldeaoALC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAldeaoALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            gbBuscarAldeao.Visible = True
            Transitions.Transition.run(gbBuscarAldeao, "Left", lblLeft.Left + 500, New Transitions.TransitionType_CriticalDamping(700))
            txtBuscaAldeao.Focus()
            txtBuscaAldeao.Text = ""
            txtBuscaAldeao.SelectionStart = 0
            lstBuscaAldeao.Items.Clear()
            Me.BuscarAldeao()
        End If
    End Sub

    Private Sub txtobsALC_TextChanged(sender As Object, e As System.EventArgs) Handles txtobsALC.TextChanged

    End Sub

    ''' <summary>
    ''' Enter on the Lancamento date moves focus to the value field.
    ''' </summary>
    Private Sub dtLancamentoALC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtLancamentoALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtValorALC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Live filter for Lancamento results: non-blank text runs BuscarLancamentosALC, and blank text
    ''' clears lstResultadoALC.
    ''' </summary>
    Private Sub txtPesquisaALDEAOalc_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPesquisaALDEAOalc.TextChanged
        If txtPesquisaALDEAOalc.Text.Trim <> "" Then
            BuscarLancamentosALC()
        Else
            lstResultadoALC.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the Lancamento notes moves focus to btnnovoALC.
    ''' </summary>
    Private Sub txtobsALC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtobsALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnnovoALC.Focus()
        End If
    End Sub

    Private Sub lstResultadoALC_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstResultadoALC.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Down arrow moves from the Lancamento search box into lstResultadoALC.
    ''' </summary>
    Private Sub txtPesquisaALDEAOalc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPesquisaALDEAOalc.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultadoALC.Focus()
        End If
    End Sub

End Class
