' Handles the toolbar buttons, tab switching and configuration controls of a partial WinForms
' order form, and declares three public enums. Guarded actions follow one pattern. They check a
' permission column in the first row of a permission table, check that a document is loaded, and
' then ask for confirmation through the shared frmModalGlobal message box and read its
' DialogResult. Configuration changes write a numbered key through the Key.BLL objects and then
' reload dtConfigGeral, which is also read through the shared DataView dv. Class state such as
' blPesquisando, repetindo, btnNovo.Tag and the text of txtDoc decides which branches run.
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports View.Fiscal
Imports Vendas.BLL
Imports Key.BLL
Imports Solar.Core

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Variáveis Globais"

#End Region
#Region "ENUMS"

    Public Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum

    Public Enum TipoPessoa
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum

    Public Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
    End Enum

#End Region

#Region "Botões"
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' Deletion needs the Permis04 flag from the first row of permissaoUsuario, converted with
        ' CBool.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
        frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' An empty product grid is taken to mean that no document is loaded, so there is nothing
        ' to delete.
        If dgvProdutos.Rows.Count = 0 Then

        frmModalGlobal = New Solar.Core.MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EXCLUIR !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
        Me.frmModalGlobal.ShowDialog()
        ' Only an explicit No cancels here; any other result, including Ok, goes on to the next
        ' step.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Return
            Case Else
        End Select
        ' The deletion itself runs only inside this branch, so when blPesquisando is False the
        ' handler ends after the confirmation without deleting anything.
        If blPesquisando Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbNewLine & "Deseja Abrir pedido de Liberação ?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            ' Yes opens the release request and No stops the handler; any other result skips both
            ' and goes straight to ExcluirRegistro.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    ' The release form gets the caller's connection, user, permissions,
                    ' configuration and company context, plus the trimmed document number used in
                    ' its request text and in _Doc.
                    Dim bq As New frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    bq.dtConfigGeral = dtConfigGeral
                    bq._pathApp = _pathApp
                    bq.executavelUninfe = executavelUninfe
                    bq.permissaoUsuario = permissaoUsuario
                    bq.usuario = usuario
                    bq.DadosEmpresaLogada = DadosEmpresaLogada
                    bq.LinhaConexao = LinhaConexao
                    bq.ShowInTaskbar = True
                    bq.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbNewLine & "Documento : " & txtDoc.Text.Trim
                    bq._Doc = txtDoc.Text.Trim
                    bq.ShowDialog()
                    ' LIBERADO is read after the modal dialog closes; the release form is disposed
                    ' in both cases, and only a granted release lets the flow reach
                    ' ExcluirRegistro.
                    If bq.LIBERADO Then
                        bq.Dispose()
                        System.GC.Collect()
                    Else
                        bq.Dispose()
                        System.GC.Collect()
                        Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select

            Call ExcluirRegistro()

            ' ExcluirRegistro reports through the retorno field. On success the wait screen is
            ' closed, a message is shown, and btnLimpar is clicked to reset the form; on failure
            ' nothing more is shown here.
            If Me.retorno = True Then
                Wait.BLL.Wait.Close()
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!", ButtonImage.Information, DialogButtons.Ok, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                btnLimpar.PerformClick()

            End If
        End If


    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        ' A failure while clearing the grid is ignored, so the search setup still continues.
        Try
            dgNFProcessos.Rows.Clear()
            dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try
        Call VerificaGrid()
        ' Both totals are reset using a comma as the decimal separator before new results arrive.
        txtCanceladas.Text = "0,00"
        txtTotalPeriodo.Text = "0,00"
        ' Timer1 is enabled only as the last step, after the grid check and the reset of both
        ' totals.
        Timer1.Enabled = True


    End Sub

    Private Sub frmPedidoDeVendas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
        Me.frmModalGlobal.ShowDialog()
        ' Answering No sets e.Cancel so the form stays open; any other answer lets the close
        ' proceed.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
                Me.Select()
                Return
            Case Else
        End Select
        ' The form is disposed here only when no document number is shown; with a number in txtDoc
        ' the close goes ahead without this step.
        If txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()

        Else

        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing is allowed only while blPesquisando is set; otherwise a warning asks for a
        ' document to be searched first.
        If blPesquisando Then
            ImprimirDocumento()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbNewLine & "Então pesquise um documento para iniciar a impressão dele !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End If

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Tab index 1 sends focus to the first search parameter; on any other tab focus goes to
        ' btnEditar when its Tag is "sim", else to btnNovo.
        If TabControl1.SelectedIndex = 1 Then
            Me.txtParametro1.Focus()
        Else

            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If

        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Relaciona()
    End Sub
    Private Sub chkUltimosValores_Click(sender As Object, e As EventArgs) Handles chkUltimosValores.Click
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        ' Key 567 is written as 1 when the box is checked and 0 when not, and a failed write
        ' throws out of this event handler.
        Dim retornoDaAlteracao As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(If(chkUltimosValores.Checked = True, 1, 0), "567")
        If Not retornoDaAlteracao Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        Dim ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' dtConfigGeral is reloaded in full, but dv is not rebuilt here, so it still views the
        ' table that was loaded before.
        dtConfigGeral = ObterValorChaveConfigBo.ObterDadosChave("", "")
        ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        System.GC.Collect()

    End Sub
    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCVend.Enter
        ' When apenasoVendedorPodealteraroDocumento is set, the field is disabled as soon as focus
        ' enters it, so it can't be edited.
        If apenasoVendedorPodealteraroDocumento Then
            txtCVend.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The chosen option is stored in key 630 when the combo loses focus: index 1 writes 1, index 2
    ''' writes 2, and index 0 or no selection writes nothing.
    ''' </summary>
    Private Sub cboManterPadrao_Leave(sender As Object, e As EventArgs) Handles cboManterPadrao.Leave
        ' Filtering the shared dv on key 630 tells whether the key already exists; the filter
        ' stays on dv unless a branch below rebuilds it.
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        Dim KeyExiste As Boolean = False
        If dv.Count > 0 Then
            KeyExiste = True
        End If
        If cboManterPadrao.SelectedIndex = 1 Then
            ' A missing key is created with value "1", and manterPadrao is set to 1. Both
            ' dtConfigGeral and dv are then rebuilt from a fresh read, which also drops the
            ' filter.
            If Not KeyExiste Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
                If Not retorno Then
                    Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    Exit Sub
                Else
                    manterPadrao = 1
                    Dim ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = ObterValorChaveConfigBo.ObterDadosChave("", "")
                    ObterValorChaveConfigBo = Nothing
                    System.GC.Collect()
                    dv = New DataView(dtConfigGeral)

                    Exit Sub
                End If

            Else
                ' An existing key only has its value changed. manterPadrao and dv are left as they
                ' were, and a failed write throws.
                Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
                Dim retornoDaAlteracao As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 630)
                If Not retornoDaAlteracao Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChaveConfigBo.ObterDadosChave("", "")
                ObterValorChaveConfigBo = Nothing
                _AlterarValorKey_SysBo = Nothing
                System.GC.Collect()

                Exit Sub

            End If
        ElseIf cboManterPadrao.SelectedIndex = 2 Then
            ' These are the same steps as for index 1, with value 2. With key 630 present,
            ' choosing index 2 calls AlterarValorKey_Sys(2, 630); without it, the key is inserted
            ' with "2" and manterPadrao becomes 2.
            If Not KeyExiste Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "2", False)
                If Not retorno Then
                    Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    Exit Sub
                Else
                    manterPadrao = 2
                    Dim ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = ObterValorChaveConfigBo.ObterDadosChave("", "")
                    ObterValorChaveConfigBo = Nothing
                    System.GC.Collect()
                    dv = New DataView(dtConfigGeral)

                    Exit Sub
                End If

            Else
                Dim _AlterarValorKey_SysBo As AlterarValorKey_SysBo = New AlterarValorKey_SysBo()
                Dim retornoDaAlteracao As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(2, 630)
                If Not retornoDaAlteracao Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChaveConfigBo.ObterDadosChave("", "")
                ObterValorChaveConfigBo = Nothing
                _AlterarValorKey_SysBo = Nothing
                System.GC.Collect()
                Exit Sub
            End If

        End If
    End Sub


    Private Sub cboManterPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboManterPadrao.SelectedIndexChanged

    End Sub

    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        ' Repeating needs the Permis02 flag and a document number already in txtDoc.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If txtDoc.Text.Trim = "" Then

            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Não há o que repetir.", "Você precisa pesquisar um documento EXISTENTE para repeti-lo !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub

        End If
        ' Clearing txtDoc and calling NovoCodigoDoc puts the loaded data under a fresh document
        ' number. btnNovo then becomes the Save button, printing and editing are switched off, and
        ' repetindo is set for the rest of the class to read.
        txtDoc.Text = ""
        NovoCodigoDoc()
        btnNovo.Tag = "sim"
        pnDados.Enabled = True
        tm2.Enabled = True
        btnNovo.Text = "&Salvar"
        btnImprimir.Enabled = False
        Me.TopMost = False
        btnEditar.Enabled = False
        btnNovo.Enabled = True
        btnNovo.Focus()
        repetindo = True
        ' The emission date is reset to today, so the copy does not keep the date of the document
        ' it came from.
        dtEmissao.Value = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    Private Sub btnCadastroRapido_Click(sender As Object, e As EventArgs) Handles btnCadastroRapido.Click
        Dim dtPermissao As New DataTable
        Try

            ' Permission is read for the CLIENTES module rather than for this form. Lookup errors
            ' are shown, but the code still goes on to read the first row of dtPermissao.
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            dtPermissao = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, ButtonImage.Error, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        If Not CBool(dtPermissao.Rows(0).Item("Permis02")) Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", ButtonImage.Warning, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' The permission table is released before the confirmation, where only an explicit No
        ' cancels.
        dtPermissao = Nothing
        GC.Collect()
        Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
        Me.frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Return
            Case Else
        End Select
        Try
            Dim nome As String
            Dim i As Integer = 0
            ' The name prompt repeats while the answer is blank. i counts blank answers, and the
            ' sixth blank one (i reaches 6) ends the handler. The typed value is read from the
            ' Text property of the input form.
            While True
                nome = ""
                Dim frmImputBox As Form = New Solar.Core.MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.", "", "")
                frmImputBox.ShowDialog()
                If frmImputBox.Text.Trim <> "" Then nome = frmImputBox.Text.Trim
                If nome.Trim <> "" Then Exit While
                i += 1
                If i > 5 Then Exit Sub
            End While
            ' A match found with the name in the second argument is shown from the first row of
            ' dtPessoa. Only if the user goes on is a second lookup made with the name in the
            ' third argument, and its match must also be accepted.
            Call DadosPessoaRapido(0, nome, "")
            Dim retornoPessoaConsulta As DialogResult
            If dtPessoa.Rows.Count > 0 Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbNewLine & ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbNewLine & " Deseja mesmo continuar.?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                retornoPessoaConsulta = frmModalGlobal.DialogResult
                If retornoPessoaConsulta = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    Call DadosPessoaRapido(0, "", nome)


                    If dtPessoa.Rows.Count > 0 Then
                        Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbNewLine & ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbNewLine & " Deseja mesmo continuar.?", ButtonImage.Question, DialogButtons.Ok, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                        retornoPessoaConsulta = frmModalGlobal.DialogResult
                        If retornoPessoaConsulta = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    Else

                    End If

                End If
            Else

            End If
            ' CadastrarPessoa sets retornoC. On success the user is told to type the new name to
            ' continue; on failure the handler ends without a message of its own.
            Call CadastrarPessoa(nome)
            If retornoC Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." & vbNewLine & "Agora é hora de você prosseguir com seu lançamento." & vbNewLine & "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!", ButtonImage.Information, DialogButtons.Ok, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Exit Sub

            Else
                Exit Sub
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, ButtonImage.Error, DialogButtons.Ok, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub
#End Region
End Class
