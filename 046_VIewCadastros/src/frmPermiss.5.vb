' Maintains the user records on frmPermiss and shows a log grid beside them. A person is looked up
' by code, and a due date is derived from a day count. The Novo, Editar and Excluir buttons each
' check a permission flag in row 0 of permissaoUsuario, then work as two-click toggles driven by
' their Tag values "nao" and "sim". Saving goes through GravarDados, AlteraDados or AlterouStatus,
' and each reports its outcome in the form-level retorno flag; on success the inputs are reset and
' the user grid is rebuilt from dtUsuario via ObtemRelacaoUsuarios and VerificaDadosGridView. The
' second grid, dgvSolicit, holds rows loaded by buscarlogs; the label handlers filter it by action
' text, and txtCriterio searches it in the column chosen by a cell click.
Imports System.Security.Cryptography
Imports Cadastro.BLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar

Partial Public Class frmPermiss
    Inherits System.Windows.Forms.Form

#Region " VARIAVEIS GLOBAIS "

#End Region

    ''' <summary>
    ''' On Enter, resolves the code typed in txtCClifor to a person. Val reads the leading digits of
    ''' the first five characters, so "12-ABC" gives "12-AB" and then 12. A value above zero loads
    ''' the person with DadosPessoa and rewrites the box as the ZeroFill code, a hyphen and the
    ''' NClifor name from row 0 of dtPessoa. A zero result or an empty box opens the person search
    ''' instead, then reads the box again.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        DadosPessoa(CInt(Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                        ' Row 0 must exist; when dtPessoa comes back empty, indexing it throws and
                        ' the Catch below shows the exception text.
                        txtCClifor.Text = Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                        txtDias.Focus()
                    Else
                        ' After the search the box is read again with the same Val check; a result
                        ' that is still zero means no person was chosen, and the warning below is
                        ' shown.
                        ChamaFormPesquisaPessoa()
                        If Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosPessoa(CInt(Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                            txtCClifor.Text = Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                            txtDias.Focus()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Empty box: goes straight to the search with the same re-check, but unlike the
                ' branch above it runs outside the Try block.
                ChamaFormPesquisaPessoa()
                If Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosPessoa(CInt(Val(Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                    txtCClifor.Text = Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
                    txtDias.Focus()
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0)
                    frmModalGlobal.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives the due date in txtDVenc when focus leaves txtDias: today plus Val of the text,
    ''' shown as a short date. For example, "45" gives today plus 45 days, while any text whose Val
    ''' is zero or less, such as "" or "abc", falls back to 30 days.
    ''' </summary>
    Private Sub txtDias_Leave(sender As Object, e As System.EventArgs) Handles txtDias.Leave
        Dim dataPadrao As New Date
        If Val(txtDias.Text.Trim) > 0 Then
            txtDVenc.Text = FormatDateTime(DateAdd("d", Val(txtDias.Text.Trim), Date.Now), DateFormat.ShortDate)
        Else
            txtDVenc.Text = FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate)
        End If
    End Sub

    ''' <summary>
    ''' Two-click insert, gated by the Permis02 flag on both clicks. With Tag "nao" the click clears
    ''' the form, enables GroupBox1 and turns the button into Salvar; with Tag "sim" it saves
    ''' through GravarDados.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Dim _pathLog As String = _pathApp & "\LOG"
        If btnNovo.Tag = "nao" Then 'clicouPara Carregar os campos

            txtCClifor.Text = ""
            txtCUsuario.Text = ""
            txtNUsuario.Text = ""
            cboAdm.SelectedIndex = 0
            cboDepart.SelectedIndex = 0
            txtFoto.Text = ""
            ' The placeholder picture is the logo in the LOG\Imagens folder under _pathApp.
            picFoto.ImageLocation = _pathLog & "\Imagens\minhaLogo.bmp"
            txtDias.Text = "30"
            txtDVenc.Text = ""
            txtSenha.Text = ""

            btnNovo.Tag = "sim"
            GroupBox1.Enabled = True
            txtNUsuario.Focus()

            ' Prefills the user code from ObterUltimoUsuario; any failure is swallowed, which
            ' leaves the code box empty and the form still usable.
            Try
                Dim contrl As New Loguin.BLL.InformacoesUsuarioLogadoBo
                txtCUsuario.Text = contrl.ObterUltimoUsuario
                contrl = Nothing
            Catch ex As Exception
            End Try

            btnNovo.Text = "&Salvar"

        ElseIf btnNovo.Tag = "sim" Then ' clicou para salvar

            GravarDados()
            ' On a False retorno nothing is reset and the Tag stays "sim", so the next click tries
            ' to save the same input again.
            If retorno Then
                txtCClifor.Text = ""
                txtCUsuario.Text = ""
                txtNUsuario.Text = ""

                cboAdm.SelectedIndex = 0
                cboDepart.SelectedIndex = 0
                txtFoto.Text = ""
                picFoto.ImageLocation = _pathLog & "\Imagens\minhaLogo.bmp"
                txtDias.Text = "30"
                txtDVenc.Text = ""
                txtSenha.Text = ""

                btnNovo.Text = "&Novo"
                btnEditar.Text = "&Editar"
                GroupBox1.Enabled = False
                btnEditar.Tag = "nao"
                btnNovo.Tag = "nao"
                btnExcluir.Tag = "nao"
                ' Reloads the list unfiltered. The grid is rebound only when rows came back, so an
                ' empty result leaves the previous rows on screen. Clearing DataSource first makes
                ' the grid drop its old binding before dtUsuario is attached again.
                ObtemRelacaoUsuarios("")

                If dtUsuario.Rows.Count > 0 Then
                    dgEntradas.DataSource = Nothing
                    dgEntradas.DataSource = dtUsuario
                    VerificaDadosGridView()
                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Returns the screen to its idle state without a permission check: clears every input,
    ''' disables GroupBox1, puts all three button Tags back to "nao" so the next Novo or Editar
    ''' click starts a fresh cycle, and reloads the user grid.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        Dim _pathLog As String = _pathApp & "\LOG"

        txtCClifor.Text = ""
        txtCUsuario.Text = ""
        txtNUsuario.Text = ""
        cboAdm.SelectedIndex = 0
        cboDepart.SelectedIndex = 0
        txtFoto.Text = ""
        picFoto.ImageLocation = _pathLog & "\Imagens\minhaLogo.bmp"
        txtDias.Text = "30"
        txtDVenc.Text = ""
        txtSenha.Text = ""

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        GroupBox1.Enabled = False
        btnEditar.Tag = "nao"
        btnNovo.Tag = "nao"
        btnExcluir.Tag = "nao"
        ObtemRelacaoUsuarios("")

        If dtUsuario.Rows.Count > 0 Then
            dgEntradas.DataSource = Nothing
            dgEntradas.DataSource = dtUsuario
            VerificaDadosGridView()
        End If
    End Sub

    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click

        ' PerformClick runs btnLimpar_Click, which already reloads and rebinds the grid; the lines
        ' below then query ObtemRelacaoUsuarios a second time.
        btnLimpar.PerformClick()
        ObtemRelacaoUsuarios("")

        If dtUsuario.Rows.Count > 0 Then
            dgEntradas.DataSource = Nothing
            dgEntradas.DataSource = dtUsuario
            VerificaDadosGridView()
        End If
    End Sub

    ''' <summary>
    ''' Same two-click pattern as btnNovo_Click, gated by Permis03. The first click only enables
    ''' GroupBox1 and keeps the values already loaded, so the record edited is the one currently
    ''' shown. The second click saves through AlteraDados and resets the form on a True retorno.
    ''' </summary>
    Private Sub btnEditar_Click(sender As System.Object, e As System.EventArgs) Handles btnEditar.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        Dim _pathLog As String = _pathApp & "\LOG"

        If btnEditar.Tag = "nao" Then 'clicou para carregar os campos
            btnEditar.Tag = "sim"
            GroupBox1.Enabled = True
            txtNUsuario.Focus()
            btnEditar.Text = "&Salvar"

        ElseIf btnEditar.Tag = "sim" Then 'clicou para salvar

            AlteraDados()
            If retorno Then
                txtCClifor.Text = ""
                txtCUsuario.Text = ""
                txtNUsuario.Text = ""
                cboAdm.SelectedIndex = 0
                cboDepart.SelectedIndex = 0
                txtFoto.Text = ""
                picFoto.ImageLocation = _pathLog & "\Imagens\minhaLogo.bmp"
                txtDias.Text = "30"
                txtDVenc.Text = ""
                txtSenha.Text = ""

                btnEditar.Text = "&Editar"
                btnNovo.Text = "&Novo"
                GroupBox1.Enabled = False
                btnEditar.Tag = "nao"
                btnNovo.Tag = "nao"
                btnExcluir.Tag = "nao"
                ObtemRelacaoUsuarios("")

                If dtUsuario.Rows.Count > 0 Then
                    dgEntradas.DataSource = Nothing
                    dgEntradas.DataSource = dtUsuario
                    VerificaDadosGridView()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated by Permis04 and a confirmation dialog. AlterouStatus makes the change, and the same
    ''' retorno check as the other save paths decides whether the form is reset.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Dim _pathLog As String = _pathApp & "\LOG"

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0)
        frmModalGlobal.ShowDialog()
        ' Only a No answer returns early, restoring the Tag and moving focus to the form; every
        ' other result continues to the status change.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes

            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select

        ' The Tag is set and then tested straight away, so the block below runs on each click that
        ' got past the dialog.
        btnExcluir.Tag = "sim"

        If btnExcluir.Tag = "sim" Then 'clicou para salvar
            AlterouStatus()

            If retorno Then
                txtCClifor.Text = ""
                txtCUsuario.Text = ""
                txtNUsuario.Text = ""
                cboAdm.SelectedIndex = 0
                cboDepart.SelectedIndex = 0
                txtFoto.Text = ""
                picFoto.ImageLocation = _pathLog & "\Imagens\minhaLogo.bmp"
                txtDias.Text = "30"
                txtDVenc.Text = ""
                txtSenha.Text = ""

                btnNovo.Text = "&Novo"
                btnEditar.Text = "&Editar"
                btnEditar.Tag = "nao"
                btnNovo.Tag = "nao"
                btnExcluir.Tag = "nao"
                GroupBox1.Enabled = False
                ObtemRelacaoUsuarios("")

                If dtUsuario.Rows.Count > 0 Then
                    dgEntradas.DataSource = Nothing
                    dgEntradas.DataSource = dtUsuario
                    VerificaDadosGridView()
                End If
            End If
        End If
    End Sub

    Private Sub txtCClifor_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCClifor.TextChanged

    End Sub

    ''' <summary>
    ''' Enter on the department box moves focus to the button that will save: Novo while an insert
    ''' is open (its Tag is "sim"), otherwise Editar.
    ''' </summary>
    Private Sub cboDepart_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboDepart.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            Else
                btnEditar.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter walks the date range in order: dtInicio, then dtFim, whose own handler moves on to
    ''' Button9.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Loads the log rows into dgvSolicit; lblTotal_Click calls the same buscarlogs to bring back
    ''' the full list after a filter.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        buscarlogs()
    End Sub

    ''' <summary>
    ''' Keeps only the rows whose upper-cased acao text contains INCLUI or ADICION. Removing a row
    ''' shifts the later indices, so Continue While restarts the scan at row 0. The loop ends when a
    ''' full pass removes nothing, or at a row with an empty acao, where filtering stops. Example:
    ''' ALTERAR, INCLUIR, EXCLUIR loses ALTERAR on pass one and EXCLUIR on pass two, and pass three
    ''' finds only INCLUIR. Errors, such as a cell whose Value is Nothing, are swallowed and skip
    ''' the rebinding to dtLogsTMP.
    ''' </summary>
    Private Sub lblIncluir_Click(sender As System.Object, e As System.EventArgs) Handles lblIncluir.Click
        Try
            While True
                For n = 0 To dgvSolicit.Rows.Count - 1
                    If dgvSolicit.Rows(n).Cells("acao").Value.ToString = "" Then
                        Exit While
                    Else
                        If dgvSolicit.Rows(n).Cells("acao").Value.ToString.ToUpper.Contains("INCLUI") = False AndAlso _
                            dgvSolicit.Rows(n).Cells("acao").Value.ToString.ToUpper.Contains("ADICION") = False Then
                            dgvSolicit.Rows.RemoveAt(n)
                            dgvSolicit.Refresh()
                            Continue While
                        End If
                    End If
                Next
                Exit While
            End While
            dgvSolicit.DataSource = dtLogsTMP
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same restart-on-removal loop as lblIncluir_Click, keeping the rows whose acao contains
    ''' ALTER.
    ''' </summary>
    Private Sub lblAlterar_Click(sender As System.Object, e As System.EventArgs) Handles lblAlterar.Click
        Try
            While True
                For n = 0 To dgvSolicit.Rows.Count - 1
                    If dgvSolicit.Rows(n).Cells("acao").Value.ToString = "" Then
                        Exit While
                    Else
                        If dgvSolicit.Rows(n).Cells("acao").Value.ToString.ToUpper.Contains("ALTER") = False Then
                            dgvSolicit.Rows.RemoveAt(n)
                            dgvSolicit.Refresh()
                            Continue While
                        End If
                    End If
                Next
                Exit While
            End While
            dgvSolicit.DataSource = dtLogsTMP
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same restart-on-removal loop, keeping the rows whose acao contains EXCLUI.
    ''' </summary>
    Private Sub lblExcluir_Click(sender As System.Object, e As System.EventArgs) Handles lblExcluir.Click
        Try
            While True
                For n = 0 To dgvSolicit.Rows.Count - 1
                    If dgvSolicit.Rows(n).Cells("acao").Value.ToString = "" Then
                        Exit While
                    Else
                        If dgvSolicit.Rows(n).Cells("acao").Value.ToString.ToUpper.Contains("EXCLUI") = False Then
                            dgvSolicit.Rows.RemoveAt(n)
                            dgvSolicit.Refresh()
                            Continue While
                        End If
                    End If
                Next
                Exit While
            End While
            dgvSolicit.DataSource = dtLogsTMP
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblTotal_Click(sender As System.Object, e As System.EventArgs) Handles lblTotal.Click
        buscarlogs()
    End Sub

    ''' <summary>
    ''' Incremental search in dgvSolicit. The minimum text length is read from the Dados column of
    ''' the dtConfigGeral row whose CHAVE is 61, and stays 0 when no such row exists. For example,
    ''' with a minimum of 3, "ab" does nothing and "abc" searches; with 0, clearing the box matches
    ''' the first row, because every string contains the empty string.
    ''' </summary>
    Private Sub txtCriterio_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCriterio.TextChanged
        Try
            Dim _MinLengthSearched As Integer = 0

            Dim _FiltroParametro = "CHAVE = 61"
            Dim dv1 As New DataView(dtConfigGeral)
            dv1.RowFilter = _FiltroParametro

            If dv1.Count > 0 Then
                ' A Dados value that CInt cannot convert throws, and the Catch then ends the
                ' handler without searching.
                _MinLengthSearched = CInt(dv1.Item(0).Row.Item("Dados").ToString)
            End If

            If CInt(txtCriterio.Text.Trim.Length) >= _MinLengthSearched Then
                dgvSolicit.ClearSelection()
                ' Stops at the first row whose cell in column campoFiltroRetorno1f contains the
                ' text, ignoring case; rows whose first cell is Nothing are skipped.
                For i As Integer = 0 To dgvSolicit.Rows.Count - 1
                    If Not (dgvSolicit.Rows(i).Cells(0).Value Is Nothing) Then
                        If dgvSolicit.Rows(i).Cells(campoFiltroRetorno1f).Value.ToString.ToUpper.Contains(txtCriterio.Text.Trim.ToUpper) Then
                            dgvSolicit.Rows(i).Selected = True
                            dgvSolicit.FirstDisplayedScrollingRowIndex = i
                            ' These colors are never cleared by a later search, so earlier matches
                            ' stay highlighted.
                            dgvSolicit.Rows(i).Cells(campoFiltroRetorno1f).Style.BackColor = Color.Orange
                            dgvSolicit.Rows(i).Cells(campoFiltroRetorno1f).Style.ForeColor = Color.White
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvSolicit_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSolicit.CellContentClick

    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button9.Focus()
        End If
    End Sub

    Private Sub chkPermiss_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles chkPermiss.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Picks the column that txtCriterio searches. Clicks on the column headers (RowIndex -1), the
    ''' row-header column or the grid's new-row line are ignored.
    ''' </summary>
    Private Sub dgvSolicit_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSolicit.CellClick
        'Verifica se o click foi numa célula válida
        If ((e.RowIndex >= 0) AndAlso (Not dgvSolicit.Rows(e.RowIndex).IsNewRow) AndAlso (e.ColumnIndex >= 0)) Then
        Else
            Exit Sub
        End If

        Select Case e.ColumnIndex
            ' Column 0 becomes the search column silently. Any other column also changes the
            ' watermark to "Por" plus its header text and moves focus to the search box with its
            ' text selected, ready to be typed over.
            Case 0
                campoFiltroRetorno1f = e.ColumnIndex
            Case Else
                campoFiltroRetorno1f = e.ColumnIndex
                txtCriterio.WaterMarkText = "Por " & CStr(dgvSolicit.Columns(campoFiltroRetorno1f).HeaderText)
                txtCriterio.Focus()
                txtCriterio.SelectAll()
                Exit Select
        End Select
    End Sub


End Class
