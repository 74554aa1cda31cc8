' Event handlers of the form's scholarship-entry screens (lançamentos) and its village and
' villager tabs. The New/Save buttons use their Tag as a two-state switch: "nao" means idle and
' "sim" means waiting to save. Loaded or selected records are tracked in fields shared across
' handlers: iODAldeiA, iODAldeaO, oIDLancamento and oIDperiodo. retorno carries the outcome of the
' last save or delete and decides whether the screen is cleared and the list reloaded. Other
' handlers slide group boxes in and out with Transitions, re-run searches as filters change, and
' copy villager query rows into a typed DataTable for a printed report.
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports Vendas.BLL
Imports Loguin.BLL
Imports Compras.BLL
Imports Comandos.BLL
Imports System.IO
Imports NFe.Classes
Imports Wait.BLL
Imports Solar.Fiscal.SPED.EFD
Imports Solar.Core
Imports ImportarNFe.BLL

Partial Public Class frmDB
    Inherits Global.System.Windows.Forms.Form

#Region "Propriedades"

#End Region

#Region "Menu LANÇAMENTOS"


#Region "lançamentos de bolsas de estudo"

    Private Sub lstResultadoALC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultadoALC.KeyDown
        ' Enter reuses the double-click handler with Nothing arguments, which works because that
        ' handler reads only the list's own text.
        If e.KeyCode = Keys.Enter Then
            If Me.lstResultadoALC.Items.Count > 0 Then
                lstResultadoALC_DoubleClick(Nothing, Nothing)

            End If
        ElseIf (e.KeyCode = Keys.Up) Then
            ' KeyDown runs before the ListBox moves its selection, so Up on the first item sends
            ' focus back to the search box with its text selected and does not leave the list
            ' stuck at the top.
            If (Me.lstResultadoALC.SelectedIndex = 0) Then
                Me.txtPesquisaALDEAOalc.Focus()
                Me.txtPesquisaALDEAOalc.SelectAll()
            End If
        End If


    End Sub

    Private Sub Button5_Click_1(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try

            ' Nothing happens unless a period id has been set; zero means no period is selected.
            If oIDperiodo > 0 Then
                Me._ExcluirPeriodos = New ExcluirPeriodosBo()
                Me.retorno = Me._ExcluirPeriodos.ExcluirPeriodos(oIDperiodo)
                If retorno = True Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados Excluidos com Sucesso !!!", alertaTipo.Sucesso, alertaAcao.nenhum, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    oIDperiodo = 0
                Else
                    ' A False result is turned into an exception so the Catch block shows the same
                    ' error dialog used for thrown failures.
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
                Me._ExcluirPeriodos = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, alertaTipo.Erro, alertaAcao.nenhum, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' The Finally block reloads the period list and clears oIDperiodo on success and on
            ' failure, so a failed delete needs the period to be selected again.
            BuscaPeriodo("")
            oIDperiodo = 0

        End Try
    End Sub



    Private Sub btnnovoALC_Click(sender As System.Object, e As System.EventArgs) Handles btnnovoALC.Click

        ' The permission flag is read from the first row of permissaoUsuario, and Permis02 gates
        ' creating and saving entries.
        If (CBool(Me.permissaoUsuario.Rows(0).Item("Permis02")) = False) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", alertaTipo.AcessoNaoAutorizado, alertaAcao.nenhum, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' First click (Tag "nao") clears the inputs and switches the button to Save; second click
        ' (Tag "sim") saves and returns it to New.
        If Me.btnnovoALC.Tag = "nao" Then
            iODAldeiA = 0
            iODAldeaO = 0
            Me.txtAldeiaALC.Text = ""
            Me.txtAldeaoALC.Text = ""
            Me.txtPeriodoALC.Text = ""
            ' FormatDateTime yields today's date as a short-date string with no time part, which
            ' is converted back implicitly when assigned to Value.
            Me.dtLancamentoALC.Value = FormatDateTime(Now, DateFormat.ShortDate)
            Me.txtValorALC.Text = 0
            Me.txtobsALC.Text = ""
            ' The id label is reset only when no entry is loaded, so with an entry open the label
            ' keeps its id and the later save passes that same oIDLancamento.
            If (Me.oIDLancamento = 0) Then
                Me.lblIDALC.Text = "00000"
            End If

            Me.btnnovoALC.Tag = "sim"
            Me.btnnovoALC.Text = "&Salvar"
            Me.txtAldeiaALC.Focus()
        ElseIf Me.btnnovoALC.Tag = "sim" Then

            ' If the save returns False, none of the reset below runs, so the button stays in Save
            ' mode and the typed values remain for a retry.
            retorno = GravaDadosLancamentos(Me.oIDLancamento)

            If retorno = True Then
                iODAldeiA = 0
                iODAldeaO = 0
                Me.oIDLancamento = 0
                Me.txtAldeiaALC.Text = ""
                Me.txtAldeaoALC.Text = ""
                Me.txtPeriodoALC.Text = ""
                Me.dtLancamentoALC.Value = FormatDateTime(Now, DateFormat.ShortDate)
                Me.txtValorALC.Text = 0
                Me.txtobsALC.Text = ""
                Me.lblIDALC.Text = "00000"

                Me.btnnovoALC.Tag = "nao"
                Me.btnnovoALC.Text = "&Novo"

                ' Setting the tab to 0 also raises TabLancamento_SelectedIndexChanged when the tab
                ' actually changes, which itself calls BuscarLancamentosALC, so the list can load
                ' twice here.
                Me.TabLancamento.SelectedIndex = 0
                BuscarLancamentosALC()
            End If
        End If
    End Sub

    Private Sub btnexcluirALC_Click(sender As System.Object, e As System.EventArgs) Handles btnexcluirALC.Click
        ' Permis04 gates deletion and is checked before the confirmation dialog is shown.
        If CBool(Me.permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", alertaTipo.AcessoNaoAutorizado, alertaAcao.nenhum, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", alertaTipo.Question, alertaAcao.nenhum, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Dim result As DialogResult = frmModalGlobal.DialogResult
        ' Only an explicit No cancels; any other dialog result continues to the delete.
        If result = Windows.Forms.DialogResult.No Then
            Me.btnExcluirAD.Tag = "nao"
            Me.Select()
            Exit Sub
        Else
            Me.btnexcluirALC.Tag = "sim"
        End If

        ' The Tag was just set to "sim" above, so this branch is taken whenever the user did not
        ' answer No.
        If Me.btnexcluirALC.Tag = "sim" Then
            ExcluirRegistroLancamento()
            ' retorno is not assigned in this handler; the check reads whatever value the field
            ' holds after ExcluirRegistroLancamento returns.
            If (retorno = True) Then
                iODAldeiA = 0
                iODAldeaO = 0
                Me.oIDLancamento = 0
                Me.txtAldeiaALC.Text = ""
                Me.txtAldeaoALC.Text = ""
                Me.txtPeriodoALC.Text = ""
                Me.dtLancamentoALC.Value = FormatDateTime(Now, DateFormat.ShortDate)
                Me.txtValorALC.Text = 0
                Me.txtobsALC.Text = ""
                Me.lblIDALC.Text = "00000"

                Me.btnnovoALC.Tag = "nao"
                Me.btnnovoALC.Text = "&Novo"

                Me.TabLancamento.SelectedIndex = 0
                BuscarLancamentosALC()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clear performs the same reset as a successful save or delete and reloads the entry list,
    ''' without touching the database.
    ''' </summary>
    Private Sub btnLimparALC_Click(sender As System.Object, e As System.EventArgs) Handles btnLimparALC.Click
        iODAldeiA = 0
        iODAldeaO = 0
        Me.oIDLancamento = 0
        Me.txtAldeiaALC.Text = ""
        Me.txtAldeaoALC.Text = ""
        Me.txtPeriodoALC.Text = ""
        Me.dtLancamentoALC.Value = FormatDateTime(Now, DateFormat.ShortDate)
        Me.txtValorALC.Text = 0
        Me.txtobsALC.Text = ""
        Me.lblIDALC.Text = "00000"

        Me.btnnovoALC.Tag = "nao"
        Me.btnnovoALC.Text = "&Novo"

        Me.TabLancamento.SelectedIndex = 0
        BuscarLancamentosALC()
    End Sub
    Private Sub lstResultadoALC_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultadoALC.DoubleClick

        If Me.lstResultadoALC.Items.Count > 0 Then

            ' A blank selected line is ignored, so an empty selection never reaches the integer
            ' conversion.
            If Me.lstResultadoALC.Text.Trim = "" Then Exit Sub
            ' The id is the first five characters of the list line as taken by ExtencaoSolar.Left,
            ' converted implicitly to Integer; a line starting "00042" loads entry 42, and a
            ' non-numeric prefix would throw.
            Dim _id As Integer = ExtencaoSolar.Left(Me.lstResultadoALC.Text, 5)

            ObterDadosLinhaSelecionadaLancamentoALC(_id)

        End If


    End Sub

    Private Sub TabAldeao_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabAldeao.SelectedIndexChanged
        ' Returning to the first tab refreshes the villager list with filter 0, so edits made on
        ' other tabs show up.
        If TabAldeao.SelectedIndex = 0 Then
            RelacaoAldeoes(0)
        End If
    End Sub

    Private Sub TabAldeias_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabAldeias.SelectedIndexChanged
        If TabAldeias.SelectedIndex = 0 Then
            RelacaoAldeias(0)
        End If
    End Sub

    Private Sub TabLancamento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabLancamento.SelectedIndexChanged
        ' Same refresh rule for the entry list whenever tab 0 becomes active.
        If TabLancamento.SelectedIndex = 0 Then
            BuscarLancamentosALC()
        End If
    End Sub

    Private Sub lblLancamento_MouseHover(sender As System.Object, e As System.EventArgs) Handles lblLancamento.MouseHover

        ' Hover lowers the green channel from 132 to 122 to darken the label, and MouseLeave
        ' restores 132. MouseHover fires only after the pointer rests on the label.
        Me.lblLancamento.BackColor = Color.FromArgb(23, 122, 97)
    End Sub

    Private Sub lblLancamento_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblLancamento.MouseLeave
        Me.lblLancamento.BackColor = Color.FromArgb(23, 132, 97)
    End Sub

    Private Sub lblPesquisa_MouseHover(sender As System.Object, e As System.EventArgs) Handles lblPesquisa.MouseHover

        Me.lblPesquisa.BackColor = Color.FromArgb(23, 122, 97)
    End Sub

    Private Sub lblPesquisa_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblPesquisa.MouseLeave
        Me.lblPesquisa.BackColor = Color.FromArgb(23, 132, 97)
    End Sub

    Private Sub PictureBox22_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox22.Click
        ' Printing needs a loaded entry; with oIDLancamento at 0 the click does nothing.
        If (Me.oIDLancamento > 0) Then
            PreparaImpressao()
        End If
    End Sub

#End Region
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        ' Slides the search panel off to the right of lblRight and marks its toggle as closed
        ' ("a") so the next lblPesquisa click opens it.
        Transitions.Transition.run(Me.gbPesquisa, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
        Me.lblPesquisa.Tag = "a"
    End Sub

    Private Sub lblPesquisa_Click(sender As System.Object, e As System.EventArgs) Handles lblPesquisa.Click

        ' Is compares string references. The test works because Tag is only ever given these same
        ' literals, which the runtime interns, but a Tag built from another string with the same
        ' text would match neither branch.
        If Me.lblPesquisa.Tag Is "a" Then

            Me.gbPesquisa.Visible = True
            ' Opening search pushes every other panel off to the right and resets the village and
            ' villager toggles to "a", so each of them reopens on its next click.
            Transitions.Transition.run(Me.gbBuscarAldeao, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(Me.gbBuscarAldeia, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))

            Transitions.Transition.run(Me.gbLancamento, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Transitions.Transition.run(Me.gbPesquisa, "Left", Me.lblLeft.Left + 350, New Transitions.TransitionType_CriticalDamping(700))
            Me.lblPesquisa.Tag = "b"


            Transitions.Transition.run(Me.gbCadAldeia, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Me.lblCadAldeia.Tag = "a"

            Transitions.Transition.run(Me.gbCadAldeoes, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Me.lblCadAldeao.Tag = "a"

            Me.txtParametro.Focus()

        ElseIf Me.lblPesquisa.Tag Is "b" Then

            Transitions.Transition.run(Me.gbPesquisa, "Left", Me.lblRight.Left + 100, New Transitions.TransitionType_CriticalDamping(700))
            Me.lblPesquisa.Tag = "a"

        End If

        ' PreparaGrafico runs on both open and close, and also when Tag matched neither branch.
        PreparaGrafico()
    End Sub

    Private Sub txtPeriodoALC_Leave(sender As System.Object, e As System.EventArgs) Handles txtPeriodoALC.Leave
        ' The period id is cleared first so a name typed here never keeps a previously selected
        ' period.
        oIDperiodo = 0
        If Me.txtPeriodoALC.Text.Trim <> "" Then
            Dim _verificaPeriodo As DataTable = BuscaPeriodo(Me.txtPeriodoALC.Text.Trim)
            ' A period name that BuscaPeriodo does not find is inserted, and the full list is then
            ' reloaded with an empty filter.
            If _verificaPeriodo.Rows.Count = 0 Then
                IncluirPeriodo(Me.txtPeriodoALC.Text.Trim)
                BuscaPeriodo("")
                Me.oIDperiodo = 0
            End If
        End If
    End Sub

    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged
    End Sub

    Private Sub txtPeriodoBUSCA_Leave(sender As Object, e As EventArgs) Handles txtPeriodoBUSCA.Leave
    End Sub

    Private Sub dtFim_ValueChanged(sender As Object, e As EventArgs) Handles dtFim.ValueChanged
    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        ' Enter walks focus from start date to end date to the search text, and the search re-runs
        ' at each step.
        If e.KeyCode = Keys.Enter Then
            Me.dtFim.Focus()
            RelacionaLancamentos()
        End If

    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try


            ' An empty parameter skips the search, and any exception from it is swallowed so
            ' typing never opens an error dialog.
            If Me.txtParametro.Text.Trim <> "" Then
                RelacionaLancamentos()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPeriodoBUSCA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtPeriodoBUSCA.SelectedIndexChanged
        RelacionaLancamentos()
    End Sub

    Private Sub optObs_CheckedChanged(sender As Object, e As EventArgs) Handles optObs.CheckedChanged
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtParametro.Focus()
            RelacionaLancamentos()
        End If
    End Sub

    Private Sub optValor_CheckedChanged(sender As Object, e As EventArgs) Handles optValor.CheckedChanged
    End Sub

    Private Sub optObs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optObs.Click
        ' Choosing a search field returns focus to the parameter box so typing can continue at
        ' once.
        Me.txtParametro.Focus()
    End Sub
    Private Sub optFamilia_CheckedChanged(sender As Object, e As EventArgs) Handles optFamilia.CheckedChanged
    End Sub

    Private Sub optValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optValor.Click
        Me.txtParametro.Focus()
    End Sub
    Private Sub optAldeia_CheckedChanged(sender As Object, e As EventArgs) Handles optAldeia.CheckedChanged
    End Sub
    Private Sub optFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFamilia.Click
        Me.txtParametro.Focus()
    End Sub
    Private Sub optAldeao_CheckedChanged(sender As Object, e As EventArgs) Handles optAldeao.CheckedChanged
    End Sub
    Private Sub optAldeia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAldeia.Click
        Me.txtParametro.Focus()
    End Sub
#End Region


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        PreparaImpressaoGERAL()
    End Sub

    Private Sub CrystalReportViewer1_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub lstResultadoADA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultadoADA.SelectedIndexChanged

    End Sub

    Private Sub optAldeao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAldeao.Click
        Me.txtParametro.Focus()
    End Sub


    Private Sub txtAldeiaADA_Leave(sender As System.Object, e As System.EventArgs) Handles txtAldeiaADA.Leave
        ' Leaving the village box while the villager form is idle with no record loaded (id
        ' "00000") clears the other villager fields and puts the form into Save mode, so choosing
        ' a village starts a new villager.
        If Me.btnNovoADA.Tag = "nao" AndAlso lblIDADA.Text = "00000" Then
            iODAldeiA = 0
            Me.txtRGADA.Text = ""
            Me.txtCPFADA.Text = ""
            Me.cboSexoADA.Text = ""
            Me.cboParceiroADA.Text = ""
            ' A single-space custom format makes the date picker show blank instead of a date.
            Me.dtNascimentoADA.CustomFormat = " "

            Me.cboDesligamentoADA.Text = ""
            Me.txtAGCCBCOADA.Text = ""
            Me.txtFamiliaADA.Text = ""
            Me.txtObsADA.Text = ""


            Me.btnNovoADA.Tag = "sim"
            Me.btnNovoADA.Text = "&Salvar"
        End If
    End Sub

#Region "Relatorios.."


    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim _aldeia As String = ""
        Dim _aldeao As String = ""

        Try


            ' The radio buttons decide which filter receives the search text; with neither checked
            ' both filters stay empty and the query gets only the 0 argument.
            If (Me.optNomeAldeia.Checked = True) Then
                _aldeia = Me.txtPesquisaALDEAO.Text.Trim
            End If
            If (Me.optNomeAldeao.Checked = True) Then _aldeao = Me.txtPesquisaALDEAO.Text.Trim

            Me._ObterRelacaoAldeoes = New ObterRelacaoAldeoesBo()
            Dim Dt As DataTable = Me._ObterRelacaoAldeoes.ObterRelacaoAldeoes(0, _aldeao, _aldeia)
            ' An empty result is raised as an exception so the user sees why no report opened; the
            ' wait window has not been shown yet at that point.
            If Dt.Rows.Count = 0 Then
                Throw New Exception("Não há dados dtAldeoespara imprimir.")
            End If

            ' A fresh typed table is created on each run, so rows from an earlier report are not
            ' carried over.
            dtAldeoes = New dsCaminhos.dtAldeoesDataTable

            Wait.BLL.Wait.Show("Aguarde..." + vbNewLine + "Preparando dados para Impressão.")

            Dim contador As Integer = 0
            For Each Row As DataRow In Dt.Rows


                contador += 1
                Dim nRow As DataRow = dtAldeoes.NewRow
                '//--LOGOTIPO DA MATRIZ
                Dim LogoMae As String = _pathApp & "\Debug\Imagens\" & "12345678000195" & ".bmp"
                ' Logo lookup first tries a file named after a fixed number, then minhaLogo.bmp,
                ' then gives up; with no file found, the LogoMae column is left unset.
                If Not File.Exists(LogoMae) Then LogoMae = _pathApp & "\Debug\Imagens\" & "minhaLogo" & ".bmp"
                If Not File.Exists(LogoMae) Then LogoMae = ""
                If LogoMae.Trim <> "" Then nRow("LogoMae") = carregaImagem(Nothing, LogoMae)


                '//--LOGOTIPO DA FILIAL
                Dim LogoFilha As String = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
                ' The branch logo follows the same fallback but starts from the logged company's
                ' CGC, so each company can have its own image.
                If Not File.Exists(LogoFilha) Then LogoFilha = _pathApp & "\Debug\Imagens\" & "minhaLogo" & ".bmp"
                If Not File.Exists(LogoFilha) Then LogoFilha = ""
                If LogoFilha.Trim <> "" Then nRow("LogoFilha") = carregaImagem(Nothing, LogoFilha)

                ' Company header fields are repeated on every row, which lets the report print
                ' them from any detail row.
                nRow("Unidade") = DadosEmpresaLogada.NEmpr.ToString.Trim() & "-" & DadosEmpresaLogada.Fant.ToString.Trim
                nRow("Logradouro") = DadosEmpresaLogada.End.ToString.Trim & "," & DadosEmpresaLogada.Bair.ToString.Trim & "- CEP: " & DadosEmpresaLogada.Cep.ToString.Trim
                nRow("Cidade_UF") = DadosEmpresaLogada.Cid.ToString.Trim & "," & DadosEmpresaLogada.UF.ToString.Trim
                ' Registros is a running count starting at 1, so the third row gets 3.
                nRow("Registros") = contador
                nRow("Sexo") = Row!sexo.ToString
                nRow("conta") = Row!conta.ToString
                nRow("Aldeia") = Row!Nome.ToString
                Dim _aldeia_ As String = Row!obsaldeia.ToString.Trim
                ' Cacique is taken from the village notes only when they contain a colon, keeping
                ' the part ExtencaoSolar.PegarParteDeUmaString returns. Notes without a colon give
                ' a blank.
                If _aldeia_.Contains(":") Then
                    _aldeia_ = ExtencaoSolar.PegarParteDeUmaString(_aldeia_, ":")
                    nRow("Cacique") = LTrim(RTrim(_aldeia_.ToString))
                Else
                    nRow("Cacique") = ""
                End If


                nRow("Familia") = Row!Familia.ToString
                nRow("Aldeao") = Row!Nomealdeao.ToString
                nRow("RG") = Row!RG.ToString



                ' A birth date that IsDate rejects is stored as DBNull, not as text, so the date
                ' column holds only valid values.
                If IsDate(Row!nascimento.ToString) Then
                    nRow("nasc") = Row!nascimento.ToString
                Else
                    nRow("nasc") = DBNull.Value
                End If

                nRow("cpf") = Row!cpf.ToString
                dtAldeoes.Rows.Add(nRow)
                ' AcceptChanges after each add leaves every row in the Unchanged state before the
                ' table goes into the DataSet.
                dtAldeoes.AcceptChanges()

            Next


            'AQUI GRAVO OS DADOS LIDOS NO DATA SET PARA IMPRESSÂO

            ds = Nothing
            ds = New DataSet
            ' The typed table is wrapped in a new DataSet because the print form takes a DataSet,
            ' together with the FichaDePreso report kind.
            ds.Tables.Add(Me.dtAldeoes)
            ds.AcceptChanges()

            ' The period caption joins the start and end pickers as two short dates separated by "
            ' a ", even though the villager query above does not use those dates.
            Dim froprint As frmPrinterReciboSenso = New frmPrinterReciboSenso(_pathApp, Me.usuario, Me.DadosEmpresaLogada, Me.LinhaConexao, "Impressão ", "F I C H A  D E  A L D E Õ E S. ", "F I C H A  D E  A L D E Õ E S", True, FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate) & " a " & FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate), Nothing, Me.dtConfigGeral, ds, Solar.Relatorios.eRelGeneric.FichaDePreso)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, alertaTipo.Erro, alertaAcao.nenhum, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoLancamentos = Nothing
            ' Wait.Close runs from Finally on every path, including the empty-result exception
            ' raised before Wait.Show.
            Wait.BLL.Wait.Close()
        End Try
    End Sub


#End Region


    Private Sub optNomeAldeao_CheckedChanged(sender As Object, e As EventArgs) Handles optNomeAldeao.CheckedChanged

        ' The watermark follows the checked option so the shared search box says whether a
        ' villager or a village name is expected.
        If Me.optNomeAldeao.Checked = True Then
            Me.txtPesquisaALDEAO.WaterMarkText = "Informe o nome do ALDEÃO"
        Else
            Me.txtPesquisaALDEAO.WaterMarkText = "Informe o nome da Aldeia"
        End If

    End Sub

    Private Sub optNomeAldeia_CheckedChanged(sender As Object, e As EventArgs) Handles optNomeAldeia.CheckedChanged
        ' Mirror of the villager option handler; each handler sets the text for its own checked
        ' and unchecked states.
        If Me.optNomeAldeia.Checked = True Then
            Me.txtPesquisaALDEAO.WaterMarkText = "Informe o nome da Aldeia"
        Else
            Me.txtPesquisaALDEAO.WaterMarkText = "Informe o nome do ALDEÃO"
        End If
    End Sub

    Private Sub txtNomeAldeia_Leave(sender As Object, e As EventArgs) Handles txtNomeAldeia.Leave
        ' Typing a name while the village form is idle and unsaved clears the notes and switches
        ' the button to Save, starting a new village; leaving the box empty changes nothing.
        If Me.btnNovoAD.Tag = "nao" AndAlso lblIDAldeia.Text = "00000" AndAlso Me.txtNomeAldeia.Text <> "" Then
            Me.txtObsAldeia.Text = ""

            Me.btnNovoAD.Tag = "sim"
            Me.btnNovoAD.Text = "&Salvar"
        End If
    End Sub
End Class
