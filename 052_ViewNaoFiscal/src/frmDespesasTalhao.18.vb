' Drives the interaction of frmDespesasTalhao, where btnNovo and btnEditar each act as a two-state
' toggle held in their Tag ("nao"/"sim") and caption. Saving first runs VerificaRestricoes_1 as a
' hard check and VerificaRestricoes as a soft one before calling IniciaGravacao or IniciaEdicao. A
' soft block, like deletion, can be lifted through Fiscal.frmBloqueio, which gets the same session
' fields that are also copied into the child registration forms. The one-shot timers tm1 and tm2
' defer focus moves, and permission flags in the first row of permissaoUsuario gate new, edit and
' delete.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Wait.BLL
Imports Key.BLL
Imports System.Drawing.Printing

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the hover tooltip from the first row of dtCOI only; when dtCOI has no rows no tooltip
    ''' is set, so the icon keeps any earlier text. Each flag column that converts to True adds one
    ''' line. For example, Areceber and Fiscal True with Tipo "E" gives the header, a separator,
    ''' "Contas à Receber", "Entrada no  Estoque FISCAL" and a closing separator.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover
        If dtCOI.Rows.Count > 0 Then
            Dim Msg As String
            Msg = "A operação interna " & cboCOi.Text & vbCrLf
            Msg &= "Está previamente configurada para movimentar." & vbCrLf
            Msg &= "---------------------------------------------------" & vbCrLf
            ' The row values are used directly as If conditions, so they depend on VB's implicit
            ' conversion of the column value to Boolean.
            If dtCOI.Rows(0)("Areceber") Then
                Msg &= "Contas à Receber" & vbCrLf
            End If
            If dtCOI.Rows(0)("Apagar") Then
                Msg &= "Contas à Pagar" & vbCrLf
            End If
            If dtCOI.Rows(0)("CXV") Then
                Msg &= "Movimento de Caixa" & vbCrLf
            End If
            If dtCOI.Rows(0)("Comis") Then
                Msg &= "Comissão" & vbCrLf
            End If
            If dtCOI.Rows(0)("Fisico") Then
                ' Only Tipo "E" picks the entry wording; any other value, including an empty one,
                ' picks the exit wording.
                Msg += IIf(dtCOI.Rows(0)("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbCrLf
            End If
            If dtCOI.Rows(0)("Fiscal") Then
                Msg += IIf(dtCOI.Rows(0)("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbCrLf
            End If
            Msg &= "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, Msg)
        End If
    End Sub

    ''' <summary>
    ''' Opens frmCOI without blocking after copying the session state into it. The wait panel closes
    ''' as soon as Show returns, so it covers only construction and the start of loading.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


        Dim oFORM As New Cadastros.frmCOI
        ' This field is set on the class rather than on oFORM, so every frmCOI instance shares the
        ' value.
        VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFORM.dtConfigGeral = dtConfigGeral
        oFORM._pathApp = _pathApp
        oFORM.executavelUninfe = executavelUninfe
        oFORM.permissaoUsuario = permissaoUsuario
        oFORM.usuario = usuario
        oFORM.DadosEmpresaLogada = DadosEmpresaLogada
        oFORM.LinhaConexao = LinhaConexao
        oFORM.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oFORM.ShowInTaskbar = True
        oFORM.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as the frmCOI button, applied to the person registration form; its
    ''' dt_uninfeEmpresaSelecionada is likewise shared at class level.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


        Dim oFORM As New Cadastros.frmPessoas
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFORM.dtConfigGeral = dtConfigGeral
        oFORM._pathApp = _pathApp
        oFORM.executavelUninfe = executavelUninfe
        oFORM.permissaoUsuario = permissaoUsuario
        oFORM.usuario = usuario
        oFORM.DadosEmpresaLogada = DadosEmpresaLogada
        oFORM.LinhaConexao = LinhaConexao
        oFORM.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oFORM.ShowInTaskbar = True
        oFORM.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves txtCTalhao. With no row in dtVendedor, focus is pulled back, but
    ''' dtTalhao is reassigned to dtVendedor in both cases, so dtTalhao always reflects the last
    ''' lookup.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCTalhao.Leave
        If dtVendedor.Rows.Count = 0 Then
            txtCTalhao.Focus()
        End If
        dtTalhao = dtVendedor
    End Sub


    ''' <summary>
    ''' Enter in txtCTalhao resolves the typed code. If the first five characters parse to a
    ''' positive number, RelacaoVendedor loads it; blank text opens the person search instead.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCTalhao.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim nCod As Integer = 0
            If Not txtCTalhao.Text.Trim = "" Then
                Try
                    ' Only the first five characters are parsed, which matches the five-digit code
                    ' written back below. For example, "00042  NAME" parses to 42, while text
                    ' starting with letters parses to 0 and takes the Else branch.
                    If Val(ExtencaoSolar.Left(txtCTalhao.Text.Trim, 5)) > 0 Then
                        nCod = Val(ExtencaoSolar.Left(txtCTalhao.Text.Trim, 5))
                        RelacaoVendedor(nCod)
                        If dtVendedor.Rows.Count > 0 Then
                            ' Rewrites the box as the zero-filled code plus the name, e.g. code 42
                            ' becomes "00042  " followed by NClifor, so a later Enter parses the
                            ' same code again.
                            txtCTalhao.Text = ExtencaoSolar.ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0)("NClifor").ToString

                            dtTalhao = dtVendedor

                        Else
                            ' When the code finds no row, the user is warned, the box is emptied
                            ' and stays enabled for a new entry.
                            frmModalGlobal = New MetroMessageBox("Este não é um LOCAL (fazer cadastro em cadastro de pessoas como se fosse cadastrar um .", _
                                                  "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & _
                                                  "Se o problema persistir." & vbCrLf & _
                                                  "Informe ao Suporte.", 6, 0, "", "")
                            frmModalGlobal.ShowDialog()
                            txtCTalhao.Text = ""
                            txtCTalhao.Enabled = True
                        End If
                        ' tm2 is started after both the found and not-found outcomes, so focus
                        ' moves to the next empty header field or to the grid.
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtCTalhao.Text.Trim, 5)) > 0 Then

                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
                            dtTalhao = dtVendedor
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", _
                                                  "Selecione antes um Local (cadastrado como funcionário em cadastro de pessoas).", 6, 0, "", "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    ' Any exception during the lookup is shown with its message, and the box keeps
                    ' its current text.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Empty text opens the person search restricted to employees, and dtTalhao is
                ' copied from dtVendedor once the search returns.
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
                dtTalhao = dtVendedor
            End If
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself before focusing btnNovo, so it fires once per enable.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' With Tag "nao", the click starts a new entry: it clears the form, unlocks pnDados and
    ''' changes the caption to "&amp;Salvar". With Tag "sim", it validates and saves. Both paths
    ''' require Permis02 in the first row of permissaoUsuario.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            ' Only this start-of-entry path passes the second argument 2 to LimparControles; the
            ' post-save clears pass only True.
            LimparControles(True, 2)
            btnNovo.Tag = "sim"
            pnDados.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
            btnImprimir.Enabled = False
            Me.TopMost = False


            ' Editing is disabled while a new entry is open; btnEditar_Click also refuses while
            ' this button's caption is "&Salvar".
            btnEditar.Enabled = False
        Else
            If btnNovo.Tag = "sim" Then

                ' When the subtotal reads as zero, the items are totalled first so the restriction
                ' checks see current values.
                If ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) = 0.0 Then
                    TotalizaItem()
                End If

                ' A save needs a document number in txtDoc. While it is blank the save is refused
                ' without changing state, so the user can simply click again.
                If txtDoc.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", 6, 0, "", "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
                Try


                    ' Hard check: when VerificaRestricoes_1 fails, the save stops. MotivoBloqueio
                    ' is shown only when it has text, and the wait panel is closed on both paths.
                    If VerificaRestricoes_1() = False Then
                        If MotivoBloqueio.Trim <> "" Then
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0, "", "")
                            frmModalGlobal.ShowDialog()
                        End If

                        Wait.BLL.Wait.Close()

                        Exit Sub
                    End If

                    ' Soft check: on failure the user may request a release through frmBloqueio.
                    ' The save continues only when that dialog reports LIBERADO as True; answering
                    ' No stops here.
                    If VerificaRestricoes() = False Then
                        frmModalGlobal = New MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" & vbCrLf & "Deseja ver o motivo e solicitar liberação ?", 5, 0, "", "")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                Dim frm As New Fiscal.frmBloqueio
                                Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                frm.dtConfigGeral = dtConfigGeral


                                frm._pathApp = _pathApp
                                frm.executavelUninfe = executavelUninfe
                                frm.permissaoUsuario = permissaoUsuario
                                frm.usuario = usuario
                                frm.DadosEmpresaLogada = DadosEmpresaLogada
                                frm.LinhaConexao = LinhaConexao
                                frm.ShowInTaskbar = True
                                frm.MotivoBloqueio = MotivoBloqueio
                                ' The document number and the block reason are passed so the
                                ' release request refers to this document.
                                frm._Doc = txtDoc.Text.Trim
                                frm.ShowDialog()
                                If frm.LIBERADO = True Then
                                    frm.Dispose()
                                    GC.Collect()
                                Else
                                    frm.Dispose()
                                    GC.Collect()
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & _
                                                                           "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "")
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If
                            Case Windows.Forms.DialogResult.No
                                frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "")
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                        End Select

                    End If
                    Label3.Focus()
                    ' The button is disabled while IniciaGravacao runs. The Finally block
                    ' re-enables it even when an exception is raised, and the empty Catch discards
                    ' such exceptions.
                    btnNovo.Enabled = False
                    retorno = IniciaGravacao()
                    If retorno = True Then
                        ' Only a successful save clears the form and locks pnDados; after a failed
                        ' save the entered data stays in place for correction.
                        LimparControles(True)
                        pnDados.Enabled = False

                    End If
                Catch ex As Exception


                Finally

                    btnNovo.Enabled = True
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' One-shot timer that places focus. It goes to the first empty header field, in the order COI,
    ''' client, operator, then txtCTalhao. Once all four have text, it opens the products grid for
    ''' editing.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
            Exit Sub
        End If
        If txtCClifor.Text.Trim = "" Then
            txtCClifor.Focus()
            Exit Sub
        End If
        If txtOperador.Text.Trim = "" Then
            txtOperador.Focus()
            Exit Sub
        End If
        If txtCTalhao.Text.Trim = "" Then
            txtCTalhao.Focus()
            Exit Sub
        End If
        Try
            ' With more than one grid row, editing starts at column 8 of the last row, then the
            ' grid data is checked and the method returns.
            If dgvProdutos.Rows.Count > 1 Then

                dgvProdutos.CurrentCell = dgvProdutos(8, dgvProdutos.Rows.Count - 1)
                dgvProdutos.BeginEdit(False)
                dgvProdutos.Focus()

                VerificaDadosDataGridProdutosVenda()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        dgvProdutos.Focus()
        Try

            ' Filters dv to the row with CHAVE 62. A Dados value of 1 starts editing at column 2,
            ' any other value at column 0, and with no matching row at column 0. The filter
            ' remains applied to dv afterwards.
            filtro = "CHAVE = 62"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                If CInt(dv(0).Row("Dados").ToString) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos(2, 0)
                    dgvProdutos.BeginEdit(False)

                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                    dgvProdutos.BeginEdit(False)
                End If
            Else
                dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                dgvProdutos.BeginEdit(False)
            End If
        Catch ex As Exception
            ' If positioning fails, for example because the grid has no row yet, a product row is
            ' added and positioning is retried; this time Dados 1 selects column 1. Errors on the
            ' retry, such as an empty dv, are ignored.
            AdicionarProdutoNoGrid(True)
            Try
                If CInt(dv(0).Row("Dados").ToString) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos(1, 0)
                    dgvProdutos.BeginEdit(False)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                    dgvProdutos.BeginEdit(False)
                End If

            Catch ex1 As Exception
            End Try

        End Try
        ' Reached after the single-row and empty-grid paths, so the grid data is checked whichever
        ' way the cursor was placed.
        VerificaDadosDataGridProdutosVenda()
    End Sub

    ''' <summary>
    ''' While blUsouNumero is True the clear is refused entirely. Otherwise the form is cleared and
    ''' locked, and tm1 returns focus to btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        If blUsouNumero = True Then Exit Sub
        LimparControles(True)
        pnDados.Enabled = False
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' F3 opens the product search; keys pressed inside child controls arrive here only when the
    ''' form's KeyPreview is on.
    ''' </summary>
    Private Sub frmPedidoDeVendas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnNovo's toggle for editing and requires Permis03. It is refused while a new entry
    ''' is being saved and when the grid has no rows, meaning no document has been loaded.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Text = "&Salvar" Then
            btnEditar.Enabled = False
            Exit Sub
        End If
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The first click unlocks pnDados and changes the caption. The second click runs the same
        ' two restriction checks as a new entry, but with no wait panel and no document-number
        ' check, and then calls IniciaEdicao.
        If btnEditar.Tag = "nao" Then

            btnEditar.Tag = "sim"

            txtCClifor.Focus()
            pnDados.Enabled = True

            btnEditar.Text = "&Salvar"


            btnImprimir.Enabled = False


        Else
            If btnEditar.Tag = "sim" Then

                If ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) = 0.0 Then
                    TotalizaItem()

                End If
                ' -----------reusltado da venda proposta esta no método abaixo.
                If VerificaRestricoes_1() = False Then
                    If MotivoBloqueio.Trim <> "" Then
                        frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0, "", "")
                        frmModalGlobal.ShowDialog()

                    End If

                    Exit Sub
                End If
                If VerificaRestricoes() = False Then
                    frmModalGlobal = New MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" & vbCrLf & "Deseja ver o motivo e solicitar liberação ?", 5, 0, "", "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes

                            Dim frm As New Fiscal.frmBloqueio
                            Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            frm.dtConfigGeral = dtConfigGeral


                            frm._pathApp = _pathApp
                            frm.executavelUninfe = executavelUninfe
                            frm.permissaoUsuario = permissaoUsuario
                            frm.usuario = usuario
                            frm.DadosEmpresaLogada = DadosEmpresaLogada
                            frm.LinhaConexao = LinhaConexao
                            frm.ShowInTaskbar = True
                            frm.MotivoBloqueio = MotivoBloqueio
                            frm._Doc = txtDoc.Text.Trim
                            frm.ShowDialog()
                            If frm.LIBERADO = True Then
                                frm.Dispose()
                                GC.Collect()
                            Else
                                frm.Dispose()
                                GC.Collect()
                                frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & _
                                                                   "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "")
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        Case Windows.Forms.DialogResult.No
                            frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                    End Select
                End If
                ' Only a successful edit clears the form and locks pnDados; a failure leaves the
                ' loaded document on screen.
                retorno = IniciaEdicao()
                If retorno = True Then

                    LimparControles(True)
                    pnDados.Enabled = False

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the observations dialog, which needs at least one product row in the grid.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbCrLf & _
                                               "Sem produtos não há como prosseguir com sua solicitação.", 6, 0, "", "")

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' When an observation form already holds data, it is replaced only after a Yes answer, and
        ' No returns without opening it. With no data, a fresh form is created.
        If btnPesquisar.Tag Is "nao" Then
            If oFormOBS.temDados Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "", "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        oFormOBS.Dispose()
                        GC.Collect()
                        oFormOBS = New frmObservacao
                        oFormOBS.txtObsDiversas.Text = ""
                    Case Else


                End Select
            Else
                oFormOBS = New frmObservacao

            End If
        End If

        obsSt1 = ""
        ' Joins the non-empty ListaObssT items one per line, then passes the result through
        ' PreparaStringNFe and trims both ends into obsSt1.
        For Each obs As Object In ListaObssT.Items
            If obs.ToString <> "" Then
                obsSt1 &= obs.ToString.Trim & vbCrLf

            End If
        Next
        obsSt1 = RTrim(LTrim(ExtencaoSolar.PreparaStringNFe(obsSt1, False)))
        oFormOBS.usuario = usuario

        ' obsCoi is appended to the observation text already present rather than replacing it, and
        ' temDados is set so the next open asks before discarding.
        If btnPesquisar.Tag = "nao" Then
            oFormOBS.temDados = True
            oFormOBS.txtObsDiversas.Text = oFormOBS.txtObsDiversas.Text & obsCoi
        End If
        oFormOBS.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletion requires Permis04 and a loaded document, that is, at least one grid row.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EXCLUIR !!!", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim contador As Integer = 0
' Target of the retry loop: the confirmation below is shown again after each failed attempt, up to
' five failures.
Inicio:

        ' Only No aborts here; Yes and any other dialog result both set the Tag to "sim" and
        ' continue.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", 5, 1, "", "", False, True)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
                btnExcluir.Tag = "sim"
            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
                btnExcluir.Tag = "sim"
        End Select


        ' The confirmation dialog signals a failed letter-combination attempt through its Text.
        ' Each failure increments contador and loops back; on the fifth failure retorno is set to
        ' False and the deletion stops. For example, failures 1 to 4 reopen the dialog and failure
        ' 5 ends it.
        If frmModalGlobal.Text = "FDP" Then
            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", 6, 0, "", "")
            frmModalGlobal.ShowDialog()

            contador += 1
            If contador = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", 2, 0, "", "")
                frmModalGlobal.ShowDialog()
                retorno = False
                Exit Sub
            End If
            GoTo Inicio
        End If
        ' Deletion proceeds only when blPesquisando is True; otherwise the click ends silently. A
        ' release through frmBloqueio is always required, with a fixed cancellation reason that
        ' carries the document number.
        If blPesquisando = True Then
            '--verificar se o documento pode ser deletado----- 
            'and validação de liberação por senha-----
            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbCrLf & "Deseja Abrir pedido de Liberação ?", 5, 0, "", "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes


                    Dim frm As New Fiscal.frmBloqueio
                    Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frm.dtConfigGeral = dtConfigGeral


                    frm._pathApp = _pathApp
                    frm.executavelUninfe = executavelUninfe
                    frm.permissaoUsuario = permissaoUsuario
                    frm.usuario = usuario
                    frm.DadosEmpresaLogada = DadosEmpresaLogada
                    frm.LinhaConexao = LinhaConexao
                    frm.ShowInTaskbar = True
                    frm.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbCrLf & "Documento : " & txtDoc.Text.Trim
                    frm._Doc = txtDoc.Text.Trim
                    frm.ShowDialog()
                    If frm.LIBERADO = True Then
                        frm.Dispose()
                        GC.Collect()
                    Else
                        frm.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & _
                                                               "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select
            ' ExcluirRegistro reports its outcome through the shared retorno field. On success,
            ' the wait panel closes, a message confirms the cancellation and btnLimpar resets the
            ' form, a reset that is skipped while blUsouNumero is True.
            ExcluirRegistro()
            If retorno Then
                Wait.BLL.Wait.Close()

                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!", 0, 0, "", "")
                frmModalGlobal.ShowDialog()
                btnLimpar.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the results grid, ignoring any error, runs VerificaGrid and resets the period total
    ''' to the comma-decimal text "0,00" before Timer1 is started.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            dgNFProcessos.Rows.Clear()
            dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try
        VerificaGrid()
        txtTotalPeriodo.Text = "0,00"
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks before closing, and answering No cancels the close. Any other answer lets it proceed,
    ''' and when txtDoc is blank the form is also disposed explicitly.
    ''' </summary>
    Private Sub frmPedidoDeVendas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5, 0, "", "")
        frmModalGlobal.ShowDialog()

        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Me.Select()
            Exit Sub
        End If
        If txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()
        End If
    End Sub


End Class
