' Runs the toolbar and field events of a service document entry form. The New/Save flow is driven
' by btnNovo.Tag: "nao" clears the form for entry, and "sim" validates, saves through
' AdicionarVenda and resets. Conversion pulls service lines from frmConverte into the same item
' fields, and deletion is gated by a release request in frmBloqueio. Several pieces of form-level
' state tie the handlers together: retorno is read as the outcome of the save and delete calls,
' toEmusoaindaAnimal guards against a second Save, and qRowSelecionada holds the grid row under
' edit, with 99999 meaning none. Child forms receive the same context objects (configuration,
' paths, user, permissions, company, connection) before they are shown.
Imports System.ComponentModel
Imports Solar.Core.Solar.ExtencaoBoleto
Imports System.IO
Imports Solar.Core
Imports Cadastro.BLL
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports ImportarNFe.BLL
Imports EmailUnidanfe
Imports NFe.Classes
Imports Key.EmpresaBLL
Imports ChamaBoleto.BLL
Imports Key.LOG
Imports Logs.Key.Logs
Imports Solar.Fiscal
Imports System.Data.SqlClient
Imports Financeiro.BLL

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Permis02 flag in the first permission row gates both states of this button. The "nao"
    ''' state starts a new entry. The "sim" state runs the restriction and data checks, saves, opens
    ''' a boleto form when a parcel needs one, prints the protocol file and releases the document
    ''' objects.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        'VERIFICA PERMISSAO
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The outer Try exists for its Finally, which clears toEmusoaindaAnimal on every exit from
        ' the inner block. That includes the Exit Sub returns and any exception swallowed by the
        ' inner Catch, so a failed save does not leave the button refusing clicks.
        Try
            Try
                If btnNovo.Tag = "nao" Then
                    ' A fresh, empty item table replaces the old one, so service rows from the
                    ' previous document do not carry into the new entry.
                    dtServicosNota = Nothing
                    dtServicosNota = New DataTable
                    LimparControles(True, 2)
                    ' Switching the Tag to "sim" sends the next click into the save branch. The
                    ' caption change to "&Salvar" shows the same state and makes Alt+S its access
                    ' key.
                    btnNovo.Tag = "sim"
                    pnCadastros.Enabled = True
                    Tm2.Enabled = True
                    btnNovo.Text = "&Salvar"
                ElseIf btnNovo.Tag = "sim" Then

                    ' This flag is set just before AdicionarVenda and cleared in the Finally.
                    ' While it is True, a further Save click only shows a wait message and
                    ' returns.
                    If toEmusoaindaAnimal = True Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Você precisa mesmo esperar um pouco.", "Ainda estamos ocupados aguardando o retorno..." & vbNewLine & "Aguarde mais um pouco antes de clicar aqui por favor.", 6, 0)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If


                    ' The first restriction check stops the save outright. The reason is shown
                    ' only when MotivoBloqueio has non-blank text; otherwise the click ends
                    ' without a message.
                    If VerificaRestricoes() = False Then
                        If MotivoBloqueio.Trim() <> "" Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0)
                            frmModalGlobal.ShowDialog()
                        End If
                        Exit Sub
                    End If

                    '''FAZ AS VERIFICAÇÕES!!!
                    If VerificaDados() = False Then Exit Sub
                    ' With chkProcessar unchecked and txtNF blank, the document number in txtDOC
                    ' is copied into txtNF before saving.
                    If chkProcessar.Checked = False Then
                        If txtNF.Text.Trim() = "" Then txtNF.Text = txtDOC.Text.Trim()
                    End If

                    ' This branch runs only when this second call returns False after the first
                    ' call above returned True. Unlike the first check, it offers a release
                    ' request instead of stopping.
                    If VerificaRestricoes() = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" & vbNewLine &
                           "Deseja ver o motivo e solicitar liberação ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        ' Yes opens frmBloqueio, and the save continues only if that dialog
                        ' reports LIBERADO. No stops the save. Any other dialog result matches
                        ' neither case and falls through to the save.
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                                Dim oFormLibera As New frmBloqueio
                                ' This setting is made through the type name frmBloqueio rather
                                ' than through the oFormLibera instance used for the other
                                ' settings.
                                frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                oFormLibera.dtConfigGeral = dtConfigGeral
                                oFormLibera._pathApp = _pathApp
                                oFormLibera.executavelUninfe = executavelUninfe
                                oFormLibera.permissaoUsuario = permissaoUsuario
                                oFormLibera.usuario = usuario
                                oFormLibera.DadosEmpresaLogada = DadosEmpresaLogada
                                oFormLibera.LinhaConexao = LinhaConexao
                                oFormLibera.ShowInTaskbar = True
                                oFormLibera.MotivoBloqueio = MotivoBloqueio
                                oFormLibera._Doc = txtDOC.Text.Trim()
                                oFormLibera.ShowDialog()
                                If oFormLibera.LIBERADO = True Then
                                    oFormLibera.Dispose()
                                    GC.Collect()
                                Else
                                    oFormLibera.Dispose()
                                    GC.Collect()
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine &
                                       "Você deve resolver o problema para que este processo seja liberado.", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If

                            Case DialogResult.No
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0)
                                frmModalGlobal.ShowDialog()
                                Exit Sub

                        End Select

                    End If

                    ' The busy flag is raised before AdicionarVenda. retorno is then read as that
                    ' call's outcome, and everything after the save depends on it being True.
                    toEmusoaindaAnimal = True
                    Label22.Focus()
                    AdicionarVenda()
                    If retorno = True Then

                        ' The parcel grid is scanned top-down and the scan stops at the first row
                        ' whose first cell is empty. The boleto form opens once, for the first row
                        ' whose Tipo contains "Boleto". For example, with rows Dinheiro, Boleto,
                        ' Boleto, it opens at the second row and the loop exits.
                        If oFormParcelas.temDados = True Then
                            For i As Integer = 0 To oFormParcelas.dgParcelas.Rows.Count - 1 Step +1

                                If oFormParcelas.dgParcelas.Rows(i).Cells(0).Value IsNot Nothing Then
                                    If oFormParcelas.dgParcelas.Rows(i).Cells("Tipo").Value.ToString().Contains("Boleto") = True Then
                                        Wait.BLL.Wait.Show("Aguarde carregando componente Boleto Solar...")
                                        ' Any boleto form left from an earlier save is disposed
                                        ' and replaced, so each save gets a new instance bound to
                                        ' the current document number.
                                        If oFormChamaBoleto IsNot Nothing Then
                                            oFormChamaBoleto.Dispose()
                                            oFormChamaBoleto = Nothing
                                            GC.Collect()
                                            oFormChamaBoleto = New ChamaBoleto.BLL.frmChamaBoleto
                                        Else
                                            oFormChamaBoleto = New ChamaBoleto.BLL.frmChamaBoleto
                                        End If

                                        frmChamaBoleto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                        oFormChamaBoleto.dtConfigGeral = dtConfigGeral
                                        oFormChamaBoleto._pathApp = _pathApp
                                        oFormChamaBoleto.executavelUninfe = executavelUninfe
                                        oFormChamaBoleto.permissaoUsuario = permissaoUsuario
                                        oFormChamaBoleto.usuario = usuario
                                        oFormChamaBoleto.DadosEmpresaLogada = DadosEmpresaLogada
                                        oFormChamaBoleto.LinhaConexao = LinhaConexao
                                        oFormChamaBoleto.ShowInTaskbar = True
                                        oFormChamaBoleto._Doc = txtDOC.Text.Trim()
                                        Wait.BLL.Wait.Close()
                                        ' Show is non-modal, so this handler goes on to clear the
                                        ' screen while the boleto form stays open. The form
                                        ' already holds _Doc, which was read from txtDOC before
                                        ' btnLimpar_Click empties it.
                                        oFormChamaBoleto.Show()
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If

                            Next
                        End If
                    End If

                    If retorno = True Then
                        ' The party code is captured before the clear, from the first five
                        ' characters of txtCClifor. For example, "00123 - X" yields Left = "00123"
                        ' and Val = 123.
                        idCClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                        btnLimpar_Click(Nothing, Nothing)
                        Try
                            ' The protocol file is printed only when its path is non-blank and the
                            ' file exists. Any print error is swallowed, so the object reset below
                            ' still runs.
                            If _VENDA.CaminProt.Trim() <> "" Then
                                If File.Exists(_VENDA.CaminProt) = True Then
                                    ImprimirDocumento(_VENDA.CaminProt)
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                        ' The per-document objects are released so the next document builds fresh
                        ' ones. Relaciona runs only after all of them are cleared.
                        _VENDA = Nothing
                        _AdicionarCX_CAIXA = Nothing
                        _CX_CAIXA = Nothing
                        _CX_RECEBIDAS = Nothing
                        _ES_PRODUTO = Nothing

                        _Fornecedor = Nothing
                        _Funcionario = Nothing
                        _Pessoa = Nothing
                        _Cliente = Nothing
                        Try

                            _NFSeSollemex = Nothing
                        Catch ex As Exception

                        End Try

                        Relaciona()
                    End If

                End If

            Catch ex As Exception

            End Try
        Finally
            toEmusoaindaAnimal = False
        End Try

    End Sub
    ''' <summary>
    ''' F10 triggers conversion only while btnPesquisar.Tag is "nao" and the first row of dtCOI has
    ''' Conv set. Every other key is ignored here.
    ''' </summary>
    Private Sub frmNFSe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F10 Then
            If btnPesquisar.Tag = "nao" Then
                If dtCOI IsNot Nothing Then
                    If CBool(dtCOI.Rows(0).Item("Conv")) = True Then
                        btnConverter_Click(Nothing, Nothing)
                    End If
                End If
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Imports lines from other documents through frmConverte, which requires an internal operation
    ''' flagged Conv. After the modal converter closes, this handler sets the party and location,
    ''' builds obsConversao from the source document numbers, and replays each service-type line
    ''' through the normal add-item path.
    ''' </summary>
    Private Sub btnConverter_Click(sender As Object, e As EventArgs) Handles btnConverter.Click

        ' Both rejection branches do the same thing: clear dtCOI and cboCOi, then send a synthetic
        ' Enter to the combo so the operation lookup opens again, and stop.
        If dtCOI IsNot Nothing Then
            If dtCOI.Rows.Count <> 0 AndAlso CBool(dtCOI.Rows(0).Item("Conv")) = True Then

            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Mais Atenção !!", "Você precisa mesmo escolher uma operação interna de CONVERSÃO para prosseguir.!!!", 6, 0)
                frmModalGlobal.ShowDialog()
                dtCOI = Nothing
                cboCOi.Text = ""
                cboCOi_KeyDown(sender, New KeyEventArgs(Keys.Enter))
                Exit Sub
            End If
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Mais Atenção !!", "Você precisa mesmo escolher uma operação interna de CONVERSÃO para prosseguir.!!!", 6, 0)
            frmModalGlobal.ShowDialog()
            dtCOI = Nothing
            cboCOi.Text = ""
            cboCOi_KeyDown(sender, New KeyEventArgs(Keys.Enter))
            Exit Sub
        End If

        If btnNovo.Tag Is "n" Then
            btnNovo.Tag = "sim"
            btnNovo.Text = "&Salvar"
            btnExcluir.Enabled = False
            btnPesquisar.Enabled = False
            btnPesquisar.Tag = "n"

        End If
        ' oFormConverter keeps temDados from an earlier conversion. In that case the user must
        ' confirm clearing the product grid before a new converter is created; answering No keeps
        ' the grid and leaves.
        If oFormConverter.temDados = True Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
                Case DialogResult.Yes
                    dgvProdutos.Rows.Clear()
                    dgvProdutos.Refresh()
                    TotalizaItem()
                    oFormConverter.Dispose()

                    GC.Collect()
                    oFormConverter = New frmConverte
            End Select
        Else
            oFormConverter = New frmConverte
        End If
        ' The value 99999 in _oCClifor and _oCLocal marks "nothing chosen". It is preset here and
        ' checked after the dialog closes to see whether a party came back.
        oFormConverter.UsarBloqueioDeEstoqueNegativo = 0
        oFormConverter.dtCOI = dtCOI
        oFormConverter._oCClifor = 99999
        oFormConverter._oCLocal = 99999
        oFormConverter.temDados = False

        frmConverte.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormConverter.dtConfigGeral = dtConfigGeral
        oFormConverter._pathApp = _pathApp
        oFormConverter.executavelUninfe = executavelUninfe
        oFormConverter.permissaoUsuario = permissaoUsuario
        oFormConverter.usuario = usuario
        oFormConverter.DadosEmpresaLogada = DadosEmpresaLogada
        oFormConverter.LinhaConexao = LinhaConexao
        oFormConverter.ShowInTaskbar = True
        oFormConverter.ShowDialog()

        Try
            ' If no party was returned, the user is sent to the party lookup through a synthetic
            ' Enter. Otherwise the returned party is loaded and its location code goes to
            ' ChamaFormPesquisaLocal.
            If oFormConverter._oCClifor = 99999 Then
                dtPessoa = Nothing
                frmModalGlobal = New Solar.Core.MetroMessageBox("Defina o PESSOA.", "O proximo passo agora é informar uma PESSOA para prosseguir !!", 6, 0)
                frmModalGlobal.ShowDialog()
                txtCClifor.Text = ""
                txtCClifor_KeyDown(sender, New KeyEventArgs(Keys.Enter))
            Else
                RelacaoPessoa(oFormConverter._oCClifor, "")
                ChamaFormPesquisaLocal(oFormConverter._oCClifor, False, oFormConverter._oCLocal)
            End If

            ''ESCREVER OS DADOS NESTE CAMPOS
            If oFormConverter._DocsConversao.Count > 0 Then
                obsConversao = " REFERENTE AO(s) DOC(s) : "
                For i As Integer = 0 To oFormConverter._DocsConversao.Count - 1 Step +1
                    obsConversao &= ExtencaoSolar.PreparaStringNFe(oFormConverter._DocsConversao(i).ToString(), False) & " "
                Next
            End If
            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Carregando dados dos Produtos !!! " & vbNewLine & "Isto pode demorar um pouco.")
            With oFormConverter.dgvProdutos
                If .RowCount > 0 Then
                    ' Each converter row is replayed through this form's item fields. The loop
                    ' stops at the first row whose CProd is not above zero, and skips rows whose
                    ' Baixar is zero or less and codes for which DadosDoServico leaves
                    ' dtServicosNF empty. A non-numeric CProd makes CInt throw, which abandons the
                    ' remaining rows and shows the error.
                    For y As Integer = 0 To .RowCount - 1 Step +1
                        If CInt(.Rows(y).Cells("CProd").Value.ToString()) > 0 Then
                            If CDbl(.Rows(y).Cells("Baixar").Value.ToString()) > 0 Then ''Quantidade usando para baixar estoque
                                txtCProd.Text = CInt(.Rows(y).Cells("CProd").Value.ToString())
                                DadosDoServico(CInt(.Rows(y).Cells("CProd").Value.ToString()), "", True)
                                If dtServicosNF.Rows.Count = 0 Then
                                    Continue For
                                End If
                                ' Only Tipo "S" lines are added. For any other type, txtCProd is
                                ' blanked so the item fields do not keep that code.
                                If dtServicosNF.Rows(0).Item("Tipo").ToString() = "S" Then
                                    txtNProd.Text = .Rows(y).Cells("NProd").Value.ToString()
                                    txtQuant.Text = FormatNumber(ExtencaoSolar.isNumero(.Rows(y).Cells("Baixar").Value.ToString()), 4)
                                    txtValor.Text = FormatNumber(ExtencaoSolar.isNumero(.Rows(y).Cells("vUnCom").Value.ToString()), 10)
                                    txtvDesc.Text = FormatNumber(ExtencaoSolar.isNumero(.Rows(y).Cells("vDesc").Value.ToString()), 2)
                                    Dim dTot As Double
                                    ' The line total is quantity × unit price − discount, using
                                    ' the values after formatting to 4, 10 and 2 decimals. For
                                    ' example, 3 × 12.5 − 2.00 gives 35.50.
                                    dTot = ExtencaoSolar.isNumero(txtQuant.Text.Trim) * ExtencaoSolar.isNumero(txtValor.Text.Trim)
                                    dTot = dTot - ExtencaoSolar.isNumero(txtvDesc.Text.Trim)
                                    txtVTotProd.Text = FormatNumber(dTot, 2)
                                    txtDeducoes.Text = FormatNumber(txtDeducoes.Text, 2)
                                    ' Button6_Click adds the item from the values now in the
                                    ' fields, and TotalizaItem recomputes the totals after each
                                    ' added line.
                                    Button6_Click(Nothing, Nothing)  'ADICIONAR ITEM
                                    TotalizaItem()
                                Else
                                    txtCProd.Text = ""
                                End If
                            End If

                        Else
                            Exit For
                        End If
                    Next
                End If
            End With
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally closes the wait window whether the import finished or failed.
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletion requires the Permis04 flag, a confirmation, and then a release through frmBloqueio.
    ''' Its MotivoBloqueio text names the client, the document and the emission date.
    ''' ExcluirRegistro(True) runs only once the release is granted.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        'VERIFICA PERMISSAO
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0)
        frmModalGlobal.ShowDialog()

        ' Only No cancels the deletion. Any other result goes through Case Else, which sets the
        ' Tag to "sim" and continues.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
                btnExcluir.Tag = "sim"
        End Select

        If btnExcluir.Tag = "sim" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbNewLine &
                                                                        "Deseja Abrir pedido de Liberação ?", 5, 0)
            frmModalGlobal.ShowDialog()
            ' As in the save path, a result other than Yes or No matches neither case and proceeds
            ' to the deletion.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes
                    Dim oFormLibera As New frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    oFormLibera.dtConfigGeral = dtConfigGeral
                    oFormLibera._pathApp = _pathApp
                    oFormLibera.executavelUninfe = executavelUninfe
                    oFormLibera.permissaoUsuario = permissaoUsuario
                    oFormLibera.usuario = usuario
                    oFormLibera.DadosEmpresaLogada = DadosEmpresaLogada
                    oFormLibera.LinhaConexao = LinhaConexao
                    oFormLibera.ShowInTaskbar = True
                    oFormLibera.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UMA NOTA FISCAL : " & vbNewLine &
                    "Cliente : " & txtCClifor.Text.Trim & vbNewLine &
                    "Documento : " & txtDOC.Text.Trim & " Emitida em : " & dtEmissao.Text.Trim
                    oFormLibera._Doc = txtDOC.Text.Trim()
                    oFormLibera.ShowDialog()
                    If oFormLibera.LIBERADO = True Then
                        oFormLibera.Dispose()
                        GC.Collect()
                    Else
                        oFormLibera.Dispose()
                        GC.Collect()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine &
                                                                                   "Você deve resolver o problema para que este processo seja liberado.", 6, 0)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case DialogResult.No
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0)
                    frmModalGlobal.ShowDialog()
                    Exit Sub

            End Select


            ExcluirRegistro(True)

            ' On a successful delete, the form is cleared, the filter text emptied, the first tab
            ' selected and the entry panel locked. The status-check message below is shown whether
            ' or not the delete succeeded.
            If retorno = True Then
                LimparControles(True, 0)
                Relaciona()
                txtParametro.Text = ""
                tabNF.SelectedIndex = 0
                pnCadastros.Enabled = False
                Relaciona()
            End If

            frmModalGlobal = New Solar.Core.MetroMessageBox("Consultar Situação.", "Por favor consulte novamente esta nota, clique no botão Situação para concluir o processo." & vbNewLine &
                                                                        "Este procedimento é opcional.", 6, 0)
            frmModalGlobal.ShowDialog()

            tabNF.SelectedIndex = 0

        End If


    End Sub
    ''' <summary>
    ''' Leaving txtNProd hides lstDados if it is showing.
    ''' </summary>
    Private Sub txtNProd_Leave(sender As Object, e As EventArgs) Handles txtNProd.Leave
        If lstDados.Visible = True Then
            lstDados.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' A double-click counts only on a real data cell: the header row, the new-row placeholder and
    ''' the row-header column are excluded. The row index goes into qRowSelecionada, which makes the
    ''' Leave handlers below write later edits back to that row.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ObterDadosLinhaSelecionadaProdutos(e.RowIndex)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub txtNProd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNProd.KeyDown
    End Sub


    Private Sub txtQuant_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuant.KeyDown

    End Sub

    ''' <summary>
    ''' The timers here work as one-shot focus delays. Each disables itself on its first tick and
    ''' then focuses its field, so the focus change happens after the current event has finished.
    ''' </summary>
    Private Sub tm5_Tick(sender As Object, e As EventArgs) Handles tm5.Tick
        tm5.Enabled = False
        txtValor.Focus()
    End Sub

    Private Sub tm4_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tm4.Tick
        tm4.Enabled = False
        txtQuant.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus from the end date to the search parameter field.
    ''' </summary>
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus from the start date to the end date.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If

    End Sub

    ''' <summary>
    ''' PIS is recalculated only when chkCalcPIS is checked and aliqPis is positive. The base is
    ''' total − discount − deductions; for example, (100 − 10 − 5) × 1.65 / 100 = 1.4025, shown with
    ''' 2 decimals.
    ''' </summary>
    Private Sub txtValorPis_Leave(sender As Object, e As EventArgs) Handles txtValorPis.Leave
        Dim Calculo As Double = 0
        Dim Prodnovo As Double = 0
        If chkCalcPIS.Checked = True Then
            If aliqPis > 0 Then
                Calculo = ExtencaoSolar.isNumero(txtVTotProd.Text.Trim()) - ExtencaoSolar.isNumero(txtvDesc.Text.Trim()) - ExtencaoSolar.isNumero(txtDeducoes.Text.Trim())
                Prodnovo = (Calculo * aliqPis) / 100
                txtValorPis.Text = FormatNumber(Prodnovo, 2)
            End If
        End If
        ' Values below 99999 mean a grid row is loaded for editing, so the recalculated tax is
        ' written back to that row. With the 99999 value, only the field changes.
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If

    End Sub

    ''' <summary>
    ''' COFINS follows the same rule as PIS, using chkCofins and aliqCofins on the same base of
    ''' total − discount − deductions.
    ''' </summary>
    Private Sub txtValorCofins_Leave(sender As Object, e As EventArgs) Handles txtValorCofins.Leave
        Dim Calculo As Double = 0
        Dim Prodnovo As Double = 0
        If chkCofins.Checked = True Then
            If aliqCofins > 0 Then
                Calculo = ExtencaoSolar.isNumero(txtVTotProd.Text.Trim()) - ExtencaoSolar.isNumero(txtvDesc.Text.Trim()) - ExtencaoSolar.isNumero(txtDeducoes.Text.Trim())
                Prodnovo = (Calculo * aliqCofins) / 100
                txtValorCofins.Text = FormatNumber(Prodnovo, 2)
            End If
        End If

        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If

    End Sub

    ''' <summary>
    ''' CSLL, INSS, IR, ISS and the rate field are not recalculated. Leaving any of them only writes
    ''' the edited value back to the selected grid row.
    ''' </summary>
    Private Sub txtValorCsll_Leave(sender As Object, e As EventArgs) Handles txtValorCsll.Leave
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    Private Sub txtValorInss_Leave(sender As Object, e As EventArgs) Handles txtValorInss.Leave
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    Private Sub txtValorIr_Leave(sender As Object, e As EventArgs) Handles txtValorIr.Leave
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    Private Sub txtCProd_TextChanged(sender As Object, e As EventArgs) Handles txtCProd.TextChanged

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Button6.Focus()
    End Sub

    Private Sub picInfoCoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfoCoi.Click


    End Sub

    Private Sub txtValorIss_Leave(sender As Object, e As EventArgs) Handles txtValorIss.Leave
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub lblMensagem_Click(sender As Object, e As EventArgs) Handles lblMensagem.Click

    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

    End Sub

    ''' <summary>
    ''' Hovering over picCnae shows the logged-in company's Obs text as a tooltip.
    ''' </summary>
    Private Sub picCnae_MouseHover(sender As Object, e As EventArgs) Handles picCnae.MouseHover
        ToolTip1.SetToolTip(Me.picCnae, DadosEmpresaLogada.Obs)

    End Sub
    ''' <summary>
    ''' Draws one-based row numbers in the row header, zero-padded to the digit count of RowCount;
    ''' with 120 rows, row 5 shows "005". The header is widened to fit the text width plus 20 but
    ''' never narrowed, and the number is drawn 15 pixels in and centered vertically. Drawing errors
    ''' are swallowed.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try

            Dim index As String = (e.RowIndex + 1).ToString()
            While index.Length < Me.dgvProdutos.RowCount.ToString().Length
                index = "0" & index
            End While

            Dim size As SizeF = e.Graphics.MeasureString(index, Me.Font)

            If Me.dgvProdutos.RowHeadersWidth < CInt(size.Width + 20) Then
                Me.dgvProdutos.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(index, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
        End Try

    End Sub
    Private Sub txtNProd_TextChanged(sender As Object, e As EventArgs) Handles txtNProd.TextChanged

    End Sub

    Private Sub chkPergunta_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblRotulo_Click(sender As Object, e As EventArgs) Handles lblRotulo.Click

    End Sub

    Private Sub pnCadastros_Paint(sender As Object, e As PaintEventArgs) Handles pnCadastros.Paint

    End Sub

    Private Sub txtValorIr_TextChanged(sender As Object, e As EventArgs) Handles txtValorIr.TextChanged

    End Sub

    Private Sub txtAliquota_Leave(sender As Object, e As EventArgs) Handles txtAliquota.Leave
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    Private Sub txtRPS_TextChanged(sender As Object, e As EventArgs) Handles txtRPS.TextChanged

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause; it closes the form.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause; it minimizes the form.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub nnTempo_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgNFProcessos_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles dgNFProcessos.CellBorderStyleChanged

    End Sub

    Private Sub dtFim_ValueChanged(sender As Object, e As EventArgs) Handles dtFim.ValueChanged

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause. It builds the uninfe.exe path in the selected company's
    ''' folder, takes WCuninfe from the worker argument, and passes the worker and its event args to
    ''' VerificaUninfeRodando.
    ''' </summary>
    Private Sub BagkUninfe_DoWork_1(sender As Object, e As DoWorkEventArgs)

        Dim nomeexe As String = ""
        Dim worker As BackgroundWorker
        worker = CType(sender, BackgroundWorker)
        nomeexe = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"
        WCuninfe = e.Argument
        WCuninfe.VerificaUninfeRodando(nomeexe, worker, e)

    End Sub

    Private Sub txtItemLei_TextChanged(sender As Object, e As EventArgs) Handles txtItemLei.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the service registration form non-modally with the same context as the other child
    ''' forms, plus the company's uninfe folder. The wait window closes right after Show returns.
    ''' </summary>
    Private Sub SolarUIButtonRodape5_Click(sender As Object, e As EventArgs)
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frmCad As New VIew.Cadastros.frmCadastroServicos
        VIew.Cadastros.frmCadastroServicos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmCad.dtConfigGeral = dtConfigGeral
        frmCad._pathApp = _pathApp
        frmCad.executavelUninfe = executavelUninfe
        frmCad.permissaoUsuario = permissaoUsuario
        frmCad.usuario = usuario
        frmCad.DadosEmpresaLogada = DadosEmpresaLogada
        frmCad.LinhaConexao = LinhaConexao
        frmCad.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmCad.ShowInTaskbar = True
        frmCad.Show()
        Wait.BLL.Wait.Close()

    End Sub


End Class
