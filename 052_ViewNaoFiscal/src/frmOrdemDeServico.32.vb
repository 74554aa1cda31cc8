' Button handlers for the service-order form: edit and save, installment entry, observations,
' deletion, search, printing and closing confirmation. Editing runs in two clicks on btnEditar.
' The first marks the document "EDITAN" and sets the button Tag to "sim". The second runs
' restriction checks, optional password releases through frmBloqueio, a receipts check and the
' receipt form, then IniciaEdicao, and finally resets the status to "NORMAL". The handlers share
' form-level state: frmModalGlobal (reused for every dialog), oFormRecebimento.temDados,
' blPesquisando, retorno and comeceiporaqui. btnParcelamento re-enters the save flow by calling
' PerformClick on btnNovo or btnEditar.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports View.Fiscal
Imports ChamaBoleto.BLL
Imports Financeiro.BLL

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-phase handler chosen by btnEditar.Tag: "nao" locks the document and opens the panel for
    ''' editing, "sim" validates and saves. A user without Permis03 can still reach the save section
    ''' directly through a password release.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        'VEJA SE O USUÁRIO TEM PERMISSÃO PARA COMPLETAR ESTE PROCEDIMENTO
        If Not permissaoUsuario.Rows(0).Item("Permis03") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()

            frmModalGlobal = New MetroMessageBox("Temos um problema.", _
                                                 "Para EDITAR  um documento é necessário liberação por senha" & vbNewLine &
                                                 "Deseja Abrir pedido de Liberação ?", 5)
            frmModalGlobal.ShowDialog()

            ' Yes opens the release form, No shows a refusal, and any other result leaves
            ' silently.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes
                    Dim slsbloq As New Fiscal.frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    slsbloq.dtConfigGeral = dtConfigGeral
                    slsbloq._pathApp = _pathApp
                    slsbloq.executavelUninfe = executavelUninfe
                    slsbloq.permissaoUsuario = permissaoUsuario
                    slsbloq.usuario = usuario
                    slsbloq.DadosEmpresaLogada = DadosEmpresaLogada
                    slsbloq.LinhaConexao = LinhaConexao
                    slsbloq.ShowInTaskbar = True

                    slsbloq.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbNewLine &
                        "Documento : " & txtDoc.Text.Trim
                    slsbloq._Doc = txtDoc.Text.Trim
                    slsbloq.ShowDialog()
                    ' The release form is disposed on both paths. On success, control jumps to
                    ' GRAVANDOTUDO, which skips the "&Salvar" and empty-grid checks and the edit
                    ' lock.
                    If slsbloq.LIBERADO Then
                        slsbloq.Dispose()
                        GC.Collect()
                        GoTo GRAVANDOTUDO
                    Else
                        slsbloq.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                          "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & _
                                                          vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                         "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Case Else
                    Exit Sub
            End Select
        End If


        ' While btnNovo shows "&Salvar", a new document is being entered, so editing is disabled
        ' and the click does nothing else.
        If btnNovo.Text = "&Salvar" Then
            btnEditar.Enabled = False
            Exit Sub
        End If
        ' An empty product grid means no document has been loaded by a search.
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnEditar.Tag = "nao" Then

            Dim rControle As String

            ' The table comes from the first two characters of the document number: "OA123" checks
            ' TMP_DOS, while any other prefix, such as "PV010", checks VENDA.
            rControle = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim, IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA", "TMP_DOS", "VENDA"))

            ' Acts as a lock. Any status other than "EDITAN" is overwritten with "EDITAN" so other
            ' users are refused. An existing "EDITAN" stops here without changing anything.
            If rControle.Trim <> "EDITAN" Then

                Dim alteraStatus As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim, "EDITAN", IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA", "TMP_DOS", "VENDA"))

            ElseIf rControle.Trim = "EDITAN" Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Algum usuário do sistema está neste momento com o DOCUMENTO : " & txtDoc.Text & " em processo de EDIÇÃO, e configuramos o sistema para que ENQUANTO um usuário estiver ALTERANDO um documento o mesmo seja BLOQUEADO para edições por outro usuário para evitar problemas." &
                                                     vbNewLine &
                                                     "Verifique QUEM está editando o documento antes de fazer outra tentativa de modifica-lo.", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Stays True until a successful IniciaEdicao resets it further down.
            comeceiporaqui = True

            btnEditar.Tag = "sim"

            txtCClifor.Focus()

            pnDados.Enabled = True
            ' The caption switches to "&Salvar" while editing, and printing is disabled until the
            ' form is cleared.
            btnEditar.Text = "&Salvar"
            btnImprimir.Enabled = False
        Else
            If btnEditar.Tag = "sim" Then
' Reached either from the "sim" branch or by the GoTo after a password release.
GRAVANDOTUDO:
                'SE FOI ALTERADO UM TOTAL MANUALMENTE, RECALCULE
                If isNumero(txtSubTotal.Text.Trim) = 0.0 Then
                    TotalizaItem(False)
                End If

                ' VerificaRestricoes_1 is a hard stop with no release path. Its reason is shown
                ' only when MotivoBloqueio is non-blank, so a failure with a blank reason exits
                ' silently.
                If Not VerificaRestricoes_1() Then

                    If MotivoBloqueio.Trim <> "" Then
                        frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, 6)
                        frmModalGlobal.ShowDialog()
                    End If
                    Exit Sub
                End If

                ' Unlike the previous check, this failure can be overridden. The reason stored in
                ' MotivoBloqueio is passed to the release form, and saving continues when LIBERADO
                ' is True.
                If Not VerificaRestricoes() Then
                    frmModalGlobal = New MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" & _
                                                     vbNewLine & "Deseja ver o motivo e solicitar liberação ?", 5)
                    frmModalGlobal.ShowDialog()

                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            Dim slsbloq As New Fiscal.frmBloqueio
                            frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            slsbloq.dtConfigGeral = dtConfigGeral
                            slsbloq._pathApp = _pathApp
                            slsbloq.executavelUninfe = executavelUninfe
                            slsbloq.permissaoUsuario = permissaoUsuario
                            slsbloq.usuario = usuario
                            slsbloq.DadosEmpresaLogada = DadosEmpresaLogada
                            slsbloq.LinhaConexao = LinhaConexao
                            slsbloq.ShowInTaskbar = True

                            slsbloq.MotivoBloqueio = MotivoBloqueio
                            slsbloq._Doc = txtDoc.Text.Trim
                            slsbloq.ShowDialog()
                            If slsbloq.LIBERADO Then
                                slsbloq.Dispose()
                                GC.Collect()
                            Else
                                slsbloq.Dispose()
                                GC.Collect()
                                frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                                  "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " &
                                                                  vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        Case DialogResult.No
                            frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                                 "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        Case Else
                            Exit Sub
                    End Select
                End If
                '***********************************************************************************
                '*** Verifica se tem financeiro vinculado, se for editar data tem que reimplantar *** ########################################
                '***********************************************************************************

                Dim mudouVenc As Boolean = False

                ' Dates are compared by day only, through their ShortDate text. A document issued
                ' today sets mudouVenc and skips the receipts check. One issued on an earlier day
                ' reaches the check only when usarBloqueioEmVendas is on.
                If DateValue(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Now, DateFormat.ShortDate)) Then
                    mudouVenc = True
                Else
                    If usarBloqueioEmVendas Then

                        Dim oFinanceiro As New ObterrelacaoContasRecebidasBo
                        Dim dados As DataTable
                        'FILTRA COM A DATA DE VENCIMENTO
                        dados = oFinanceiro.ObterrelacaoContasRecebidas(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), "", txtDoc.Text.Trim(), Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "", "", "", "", "", 0, "DVenc", 0, Nothing, 0, "", Nothing, Nothing, False, "", 0, "")
                        If dados.Rows.Count > 0 Then

                            frmModalGlobal = New MetroMessageBox("Ops", "Você está tentando modificar um documento que pode ter movimentado : " & vbNewLine &
                                                                "Contas Recebidas" & vbNewLine &
                                                                " para prosseguir precisamos de sua liberação e é necessário liberação por senha" &
                                                 vbNewLine &
                                                 "Deseja Abrir pedido de Liberação ?", 5)
                            frmModalGlobal.ShowDialog()
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes

                                    Dim slsbloq As New Fiscal.frmBloqueio
                                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                    slsbloq.dtConfigGeral = dtConfigGeral
                                    slsbloq._pathApp = _pathApp
                                    slsbloq.executavelUninfe = executavelUninfe
                                    slsbloq.permissaoUsuario = permissaoUsuario
                                    slsbloq.usuario = usuario
                                    slsbloq.DadosEmpresaLogada = DadosEmpresaLogada
                                    slsbloq.LinhaConexao = LinhaConexao
                                    slsbloq.ShowInTaskbar = True

                                    slsbloq.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA ALTERAR UM DOCUMENTO : " & vbNewLine &
                                        "Documento : " & txtDoc.Text.Trim
                                    slsbloq._Doc = txtDoc.Text.Trim
                                    slsbloq.ShowDialog()
                                    If slsbloq.LIBERADO Then
                                        slsbloq.Dispose()
                                        GC.Collect()
                                    Else
                                        slsbloq.Dispose()
                                        GC.Collect()
                                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                                          "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " &
                                                                          vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If

                                Case DialogResult.No
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                                         "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Case Else
                                    Exit Sub
                            End Select

                        End If
                    End If
                End If

                ' oFormRecebimento must already hold an instance, because temDados is read without
                ' a Nothing check. If temDados is set, installments entered earlier are reused.
                ' Otherwise the receipt form is opened only when cboTipoOS is not at index 0.
                If oFormRecebimento.temDados Then

                Else
                    If cboTipoOS.SelectedIndex = 0 Then

                    Else
                        oFormRecebimento = New frmRecebimento

                        frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        oFormRecebimento.dtConfigGeral = dtConfigGeral
                        oFormRecebimento._pathApp = _pathApp
                        oFormRecebimento.executavelUninfe = executavelUninfe
                        oFormRecebimento.permissaoUsuario = permissaoUsuario
                        oFormRecebimento.usuario = usuario
                        oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
                        oFormRecebimento.LinhaConexao = LinhaConexao
                        oFormRecebimento.ShowInTaskbar = True

                        oFormRecebimento.temDados = False
                        ' The total goes over as text with two decimals, formatted for the current
                        ' culture.
                        oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                        oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim

                        oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

                        oFormRecebimento.oDtPessoa = dtPessoa
                        oFormRecebimento.oDtCoi = dtCOI

                        ' The form is modal, so temDados reflects the user's choice by the time
                        ' IniciaEdicao runs.
                        oFormRecebimento.ShowDialog()
                    End If
                End If

                ' retorno is a form-level field. On failure the status stays "EDITAN" and the form
                ' stays in edit mode, so the user can retry.
                retorno = IniciaEdicao()
                If retorno Then

                    ' Releases the lock taken at the start of editing, using the same prefix rule
                    ' to pick the table.
                    Dim alteraStatus As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim, "NORMAL", IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA", "TMP_DOS", "VENDA"))
                    comeceiporaqui = False

                    If oFormRecebimento.temDados Then

                        ' Scans installment rows until the first row whose first cell is Nothing.
                        ' At most one boleto form is opened, for the first row whose Tipo contains
                        ' "Boleto".
                        For i As Integer = 0 To oFormRecebimento.dgParcelas.Rows.Count - 1

                            If oFormRecebimento.dgParcelas.Rows(i).Cells(0).Value Is Nothing Then
                                Exit For
                            Else

                                If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Boleto") Then

                                    Wait.BLL.Wait.Show("Aguarde carregando componente Boleto Solar...")
                                    ' Any previous boleto form is disposed before a new one is
                                    ' created, so only one instance is kept in oFormChamaBoleto.
                                    If oFormChamaBoleto IsNot Nothing Then
                                        oFormChamaBoleto.Dispose()
                                        oFormChamaBoleto = Nothing
                                        GC.Collect()
                                        oFormChamaBoleto = New frmChamaBoleto
                                    Else
                                        oFormChamaBoleto = New frmChamaBoleto
                                    End If

                                    ChamaBoleto.BLL.frmChamaBoleto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                    oFormChamaBoleto.dtConfigGeral = dtConfigGeral
                                    oFormChamaBoleto._pathApp = _pathApp
                                    oFormChamaBoleto.executavelUninfe = executavelUninfe
                                    oFormChamaBoleto.permissaoUsuario = permissaoUsuario
                                    oFormChamaBoleto.usuario = usuario
                                    oFormChamaBoleto.DadosEmpresaLogada = DadosEmpresaLogada
                                    oFormChamaBoleto.LinhaConexao = LinhaConexao
                                    oFormChamaBoleto.ShowInTaskbar = True

                                    oFormChamaBoleto._Doc = txtDoc.Text.Trim

                                    ' The wait screen is closed before Show. Show is modeless, so
                                    ' the handler moves on to clear the form while the boleto form
                                    ' stays open.
                                    Wait.BLL.Wait.Close()
                                    oFormChamaBoleto.Show()
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                    ' Runs only after a successful save, leaving the panel disabled until the next
                    ' search or new document.
                    LimparControles(True, 0) : pnDados.Enabled = False

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the installment form for the current total and, on confirmation, resumes saving. A
    ''' total of zero or less is refused.
    ''' </summary>
    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click
        If isNumero(txtVTotal.Text.Trim()) <= 0.0 Then
            ' Closes any wait screen that may be open before the modal message appears.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Esta certo disso ?", "Seu documento não tem um valor Total !!!", 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Else
            ' Reads the first row of dtCOI. When the operation is flagged AVIsta and no
            ' installments exist yet, a COI name containing "VISTA" in any letter case is refused,
            ' for example "venda a vista".
            If dtCOI.Rows(0).Item("AVIsta") AndAlso Not oFormRecebimento.temDados Then
                If cboCOi.Text.Trim.ToUpper.Contains("VISTA") Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Você já escolheu que a operação será a vista.", "Quando escolheu a operação interna " & vbNewLine &
                                                         cboCOi.Text.Trim & vbNewLine &
                                                         "Optou que a operação seria A VISTA, logo outras opções de recebimento não serão aceitas." & vbNewLine &
                                                         "Se quiser escolher outra opção para recebimento MUDE a operação interna para uma que NÃO CONTENHA A VISTA no nome. !!!", 2)

                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If

            ' Errors here are swallowed, including the case where oFormRecebimento is Nothing. A
            ' fresh instance is created on the next line in every case.
            Try
                If oFormRecebimento.temDados Then
                    oFormRecebimento.Dispose()
                    oFormRecebimento = Nothing
                    oFormRecebimento = New frmRecebimento
                End If
            Catch ex As Exception

            End Try

            oFormRecebimento = New frmRecebimento

            frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            oFormRecebimento.dtConfigGeral = dtConfigGeral
            oFormRecebimento._pathApp = _pathApp
            oFormRecebimento.executavelUninfe = executavelUninfe
            oFormRecebimento.permissaoUsuario = permissaoUsuario
            oFormRecebimento.usuario = usuario
            oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
            oFormRecebimento.LinhaConexao = LinhaConexao
            oFormRecebimento.ShowInTaskbar = True

            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
            oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim

            oFormRecebimento.oDtPessoa = dtPessoa
            oFormRecebimento.oDtCoi = dtCOI


            ' 2 is the value of DateFormat.ShortDate, the same format used in the save path.
            oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, 2)
            oFormRecebimento.ShowDialog()
            ' After confirmed installments the save flow runs again. Without a searched document
            ' btnNovo is clicked; with one, btnEditar is clicked, and that handler saves only if
            ' its Tag is already "sim".
            If oFormRecebimento.temDados Then
                If Not blPesquisando Then
                    btnNovo.PerformClick()
                Else
                    btnEditar.PerformClick()
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Rebuilds obsSt1 from the list before opening the observations form. An empty product grid
    ''' only shows a message.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." &
                                                             vbNewLine & "Sem produtos não há como prosseguir com sua solicitação.", 6)
            frmModalGlobal.ShowDialog()

        Else

            obsSt1 = ""
            ' Blank items are skipped, and each kept item is trimmed and ends with a line break.
            ' For the items "A ", "" and "B", this gives "A", a line break, "B" and a line break.
            For Each n1 As Object In ListaObssT.Items
                If n1.ToString() <> "" Then
                    obsSt1 &= n1.ToString.Trim & vbNewLine
                End If
            Next


            ' The joined text goes through PreparaStringNFe, and surrounding spaces are then
            ' removed from both ends.
            obsSt1 = RTrim(LTrim(PreparaStringNFe(obsSt1 _
                                                              , False, False)))

            oFormOBS.usuario = usuario
            ' Outside search mode, obsCoi is appended on each click, so repeated clicks add it
            ' again.
            If btnPesquisar.Tag = "nao" Then
                txtObsDiversas_1.Text &= obsCoi
            End If
            oFormOBS.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Deletion needs Permis04 from the first permission row. Unlike editing, a missing permission
    ''' has no release path.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not permissaoUsuario.Rows(0).Item("Permis04") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()

            Exit Sub

        End If

        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EXCLUIR !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Counts failed letter-combination attempts. It is reset only when the handler starts.
        Dim i As Integer = 0
Perguntar:
        ' The extra arguments are passed to MetroMessageBox as given. The dialog's resulting Text
        ' is checked below.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", 5, 1, "", "", False, True)
        frmModalGlobal.ShowDialog()

        ' Only No aborts. Any other result, including Cancel, is taken as consent and sets the Tag
        ' to "sim".
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
                btnExcluir.Tag = "sim"
        End Select

        ' When the dialog comes back with this Text, the confirmation is asked again. The fifth
        ' failure sets retorno to False and exits, so attempts one to four loop back to Perguntar.
        If frmModalGlobal.Text = "FDP" Then
            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", 6)
            frmModalGlobal.ShowDialog()
            i = i + 1
            If i = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", 2)
                frmModalGlobal.ShowDialog()
                retorno = False
                Exit Sub
            End If

            GoTo Perguntar
        End If

        ' Deletion continues only for a searched document, and always needs a password release.
        ' When blPesquisando is False, nothing happens after the confirmation.
        If blPesquisando Then

            frmModalGlobal = New MetroMessageBox("Temos um problema.", _
                                                          "Para Excluir / Deletar um documento é necessário liberação por senha" & vbNewLine &
                                                          "Deseja Abrir pedido de Liberação ?", 5)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes
                    Dim slsbloq As New Fiscal.frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    slsbloq.dtConfigGeral = dtConfigGeral
                    slsbloq._pathApp = _pathApp
                    slsbloq.executavelUninfe = executavelUninfe
                    slsbloq.permissaoUsuario = permissaoUsuario
                    slsbloq.usuario = usuario
                    slsbloq.DadosEmpresaLogada = DadosEmpresaLogada
                    slsbloq.LinhaConexao = LinhaConexao
                    slsbloq.ShowInTaskbar = True

                    slsbloq.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbNewLine &
                        "Documento : " & txtDoc.Text.Trim
                    slsbloq._Doc = txtDoc.Text.Trim
                    slsbloq.ShowDialog()
                    If slsbloq.LIBERADO Then
                        slsbloq.Dispose()
                        GC.Collect()
                    Else
                        slsbloq.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                          "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & _
                                                          vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", _
                                                         "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            ' ExcluirRegistro reports through the form-level retorno. On success the form is
            ' cleared through btnLimpar.
            ExcluirRegistro()
            If retorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!")
                frmModalGlobal.ShowDialog()

                btnLimpar.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grid errors during clearing are ignored, so the search still starts when the grid cannot be
    ''' cleared.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        Try
            dgNFProcessos.Rows.Clear()
            dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try

        VerificaGrid() 'VERIFICA AS TELAS INICIAIS PARA ADICIONAR A DGNF, MAS NÃO COLOQUE CONDICIONAL A ELE

        ' Totals are reset to zero text in the comma-decimal format used by these fields.
        txtCanceladas.Text = "0,00"
        txtTotalPeriodo.Text = "0,00"
        ' Enabling Timer1 moves the remaining search work to its Tick event, so this handler
        ' returns at once.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Asks before closing. Only No cancels the close, so Yes and Cancel both let the form close.
    ''' </summary>
    Private Sub frmPedidoDeVendas_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5)
        frmModalGlobal.ShowDialog()

        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                e.Cancel = True
                Me.Select()
                Exit Sub
            Case DialogResult.Cancel
        End Select

        ' The form is disposed here only when no document number is shown.
        If txtDoc.Text.Trim = "" Then
            Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Printing is allowed only after a document has been loaded by a search, as shown by
    ''' blPesquisando.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If blPesquisando Then
            ImprimirDocumento()
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." &
                                                 vbNewLine & "Então pesquise um documento para iniciar a impressão dele !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

    End Sub

End Class
