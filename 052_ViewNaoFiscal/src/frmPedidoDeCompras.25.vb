' Handlers for a purchase-order form: delete a document, search, close, print, focus tabs, keep a
' print default, repeat a document, and quick-register a person. One dialog field, frmModalGlobal,
' is reused for every message, and each handler reads its DialogResult right after ShowDialog
' returns. The flag blPesquisando decides whether delete and print may run. ExcluirRegistro and
' CadastrarPessoa report their outcome through the fields retorno and retornoC rather than return
' values. The print-default handler reads configuration through dv and dtConfigGeral, and may
' rebuild both.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each choice carries an explicit integer value, 0 through 5, so it can be stored or compared
    ''' as a plain number; these enums define no behaviour of their own.
    ''' </summary>
    Public Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
    End Enum
    Public Enum TipoPessoa
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum
    Public Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum
    ''' <summary>
    ''' The checks run in a fixed order, and each failing check shows a warning and leaves: the
    ''' Permis04 permission, a non-empty product grid, the user's confirmation, then a password
    ''' release. Permis04 is read from row 0, so permissaoUsuario must hold at least one row.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        '   VERIFICANDO PERMISSÕES DE EXCLUSÃO
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                  "Usuário sem níveis de permissões para completar a autenticação !!!",
                  Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If Me.dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não podemos prosseguir.",
                  "Você precisa pesquisar um documento antes de EXCLUIR !!!",
                  Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?",
                Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
        Call frmModalGlobal.ShowDialog()
        ' Only a No result stops here; any other DialogResult lets the deletion go on.
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
        End Select
        ' All of the deletion happens inside this block, so when blPesquisando is False the
        ' handler ends after the confirmation and nothing is removed.
        If blPesquisando = True Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbCrLf &
                    "Deseja Abrir pedido de Liberação ?",
                    Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)

            Call frmModalGlobal.ShowDialog()
            ' Yes opens the release request and No aborts; any other result skips both branches
            ' and goes straight on to ExcluirRegistro.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    ' The release form gets this form's connection, user, company, permission and
                    ' configuration values, so it can check and record the request on its own. It
                    ' is also given the trimmed document number, both in the reason text and in
                    ' _Doc.
                    Dim bq As New View.Fiscal.frmBloqueio
                    bq.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    bq.dtConfigGeral = dtConfigGeral
                    bq._pathApp = _pathApp
                    bq.executavelUninfe = Me.executavelUninfe
                    bq.permissaoUsuario = Me.permissaoUsuario
                    bq.usuario = Me.usuario
                    bq.DadosEmpresaLogada = Me.DadosEmpresaLogada
                    bq.LinhaConexao = Me.LinhaConexao
                    bq.ShowInTaskbar = True
                    bq.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbCrLf &
                                        "Documento : " & txtDoc.Text.Trim

                    bq._Doc = txtDoc.Text.Trim
                    bq.ShowDialog()
                    ' The release form is disposed on both paths, but only a True LIBERADO lets
                    ' the deletion continue.
                    If bq.LIBERADO = True Then
                        bq.Dispose()
                        GC.Collect()
                    Else
                        bq.Dispose()
                        GC.Collect()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf &
                                                                        "Você deve resolver o problema para que este processo seja liberado.",
                                                                        Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                        Call frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída",
                                                                    Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                    Call frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select

            ' ExcluirRegistro gives no return value; its result is read from the shared retorno
            ' field. When retorno is False, this handler shows nothing more.
            Call ExcluirRegistro()

            If retorno = True Then
                ' The wait indicator is closed only on the success path before the confirmation
                ' message appears.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!",
                                                                Solar.Core.MensagemBoxViwe.MsgBox_Image.Information, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                Call frmModalGlobal.ShowDialog()
                ' PerformClick reuses the clear button's own handler to reset the form after a
                ' successful deletion.
                Me.btnLimpar.PerformClick()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Any exception from clearing or refreshing dgNFProcessos is swallowed, so a failing grid
    ''' never blocks the new search.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Me.dgNFProcessos.Rows.Clear()
            Me.dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try

        Call VerificaGrid()
        ' The totals are reset as text with a comma decimal, "0,00", to match how the form shows
        ' amounts.
        Me.txtCanceladas.Text = "0,00"
        Me.txtTotalPeriodo.Text = "0,00"
        ' Timer1 is enabled last, so its Tick handler starts only after the grid has been cleared
        ' and the totals reset.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' A No answer cancels the close by setting e.Cancel. Any other answer lets the form close.
    ''' </summary>
    Private Sub frmPedidoDeVendas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?",
                 Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
        Call frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No
                e.Cancel = True
                Me.Select()
                Exit Sub
        End Select


        ' With no document loaded, the form disposes itself at once. When a document is loaded,
        ' the handler returns without cancelling, so the normal close still goes ahead.
        If Me.txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()
        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Printing is allowed only while blPesquisando is True, that is, for a document that was
    ''' searched for; otherwise the user is told to search first.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If blPesquisando = True Then
            ImprimirDocumento()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Buscar um Documento antes.",
                                                            "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf &
                                                            "Então pesquise um documento para iniciar a impressão dele !!!",
                                                            Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab index 1 sends focus to the first search parameter. On any other tab, the edit button
        ' gets focus when its Tag marks editing, and the new/save button gets it otherwise.
        If Me.TabControl1.SelectedIndex = 1 Then
            Me.txtParametro1.Focus()
        Else
            If Me.btnEditar.Tag Is "sim" Then
                Me.btnEditar.Focus()
            Else
                Me.btnNovo.Focus()
            End If

        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Relaciona()

    End Sub

    ''' <summary>
    ''' When only the salesperson may change the document, the field is disabled the moment it gains
    ''' focus, so it cannot be typed into.
    ''' </summary>
    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCVend.Enter
        If apenasoVendedorPodealteraroDocumento = True Then
            Me.txtCVend.Enabled = False
        End If

    End Sub

    Private Sub cboManterPadrao_Leave(sender As Object, e As EventArgs) Handles cboManterPadrao.Leave

        ' This filter is set on the shared dv and stays in place after the handler ends. Any later
        ' reader of dv sees only key 630 unless dv is rebuilt.
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        Dim registro As Boolean = False
        If dv.Count > 0 Then
            registro = True
        End If

        ' Index 1 or 2 is written as key 630 with the value "1" or "2". Any other index writes
        ' nothing. For example, choosing index 2 when no row for 630 exists inserts key 630 with
        ' the value "2" and sets manterPadrao to 2.
        If Me.cboManterPadrao.SelectedIndex = 1 Then
            'Se já existir não é preciso registrar
            '   Temos que gravar....
            If registro = False Then
                '   Iremos gravar....
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                ' The key does not exist yet, so it is inserted with a description and the
                ' selected value. The final False argument is passed through unchanged.
                Dim resultadoDa_inclusao As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
                ' A failed insert only warns and asks for a manual insert; manterPadrao and the
                ' configuration stay unchanged.
                If resultadoDa_inclusao = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbCrLf & "INCLUA MANUALMENTE.",
                                                            Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                    Call frmModalGlobal.ShowDialog()
                    Exit Sub
                Else
                    manterPadrao = 1

                    Dim obj As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    ' The whole configuration table is reloaded with empty arguments. dv is then
                    ' rebuilt over the new table, which also drops the CHAVE filter set above.
                    dtConfigGeral = obj.ObterDadosChave("", "")
                    obj = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                End If
            Else
                Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
                ' The key already exists, so only its value changes. The value comes first and the
                ' key number second. A failure throws, and nothing in this handler catches it.
                Dim resultadoDa_Alteracao As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 630)
                If resultadoDa_Alteracao = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                '   ATUALIZANDO O REGISTRO
                Dim obj As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = obj.ObterDadosChave("", "")
                obj = Nothing
                _AlterarValorKey_SysBo = Nothing
                GC.Collect()
            End If
        ElseIf Me.cboManterPadrao.SelectedIndex = 2 Then
            'Se já existir não é preciso registrar
            '   Temos que gravar....
            If registro = False Then
                '   Iremos gravar....
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                ' Same insert as in the index 1 branch, but with the value "2".
                Dim resultadoDa_inclusao As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "2", False)
                If resultadoDa_inclusao = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbCrLf & "INCLUA MANUALMENTE.",
                                                            Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                    Call frmModalGlobal.ShowDialog()
                    Exit Sub
                Else
                    manterPadrao = 2

                    Dim obj As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = obj.ObterDadosChave("", "")
                    obj = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                End If
            Else
                Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
                ' Same update as in the index 1 branch, with the value 2 for key 630.
                Dim resultadoDa_Alteracao As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(2, 630)
                If resultadoDa_Alteracao = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                '   ATUALIZANDO O REGISTRO
                Dim obj As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = obj.ObterDadosChave("", "")
                obj = Nothing
                _AlterarValorKey_SysBo = Nothing
                GC.Collect()
            End If

        End If

    End Sub
    Private Sub cboManterPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboManterPadrao.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Repeating needs the Permis02 permission, read from row 0, and a loaded document number.
    ''' </summary>
    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        '   VERIFICANDO PERMISSÕES
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                  "Usuário sem níveis de permissões para completar a autenticação !!!",
                  Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If Me.txtDoc.Text.Trim = "" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não há o que repetir.",
                "Você precisa pesquisar um documento EXISTENTE para repeti-lo !!!",
                Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Only the document number is cleared before NovoCodigoDoc runs. The other fields in
        ' pnDados keep their contents, so the repeat starts from the data already on screen.
        Me.txtDoc.Text = ""
        Call NovoCodigoDoc()
        ' These steps put the form in new-document mode: the Tag marks it as new, the button reads
        ' Salvar with Alt+S as its shortcut, and print and edit are switched off until the save.
        Me.btnNovo.Tag = "sim"
        Me.pnDados.Enabled = True
        Me.tm2.Enabled = True
        Me.btnNovo.Text = "&Salvar"
        Me.btnImprimir.Enabled = False
        Me.TopMost = False
        Me.btnEditar.Enabled = False
        Me.btnNovo.Enabled = True
        Me.btnNovo.Focus()
        ' repetindo records that the pending save began as a repeat rather than a blank new
        ' document.
        repetindo = True
        ' FormatDateTime gives a short-date string, and assigning it back to Value drops the time
        ' part, so the emission date becomes today at midnight.
        Me.dtEmissao.Value = FormatDateTime(Now, DateFormat.ShortDate)

    End Sub

    ''' <summary>
    ''' Quick registration checks the user's Permis02 permission on the CLIENTES module, not this
    ''' form's permissions. It then asks for a name, warns about similar existing records, and calls
    ''' CadastrarPessoa.
    ''' </summary>
    Private Sub btnCadastroRapido_Click(sender As Object, e As EventArgs) Handles btnCadastroRapido.Click
        Dim tabelaPermissaoUsuarios As New DataTable
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                ' A query failure shows a message, but the handler keeps going to the permission
                ' check below, which reads row 0 of the returned table.
                tabelaPermissaoUsuarios = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                                Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                Call frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                                            Solar.Core.MensagemBoxViwe.MsgBox_Image.Critico, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        If CBool(tabelaPermissaoUsuarios.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                  "Usuário sem níveis de permissões para completar a autenticação !!!",
                  Solar.Core.MensagemBoxViwe.MsgBox_Image.Warning, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        tabelaPermissaoUsuarios = Nothing
        GC.Collect()
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?",
                Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
        Call frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
        End Select

        Try


            Dim _validaNome As String
            ' n counts blank answers. The loop ends on the first non-blank name, or gives up after
            ' six blanks: the sixth makes n equal 6, which is greater than 5.
            Dim n As Integer = 0
            Do
                _validaNome = ""

                Dim msg As Form = New Solar.Core.MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.", "", "")
                Call msg.ShowDialog()

                ' The typed name is read back from the input dialog's Text property once the
                ' dialog closes.
                If msg.Text.Trim() <> "" Then
                    _validaNome = msg.Text.Trim()

                End If

                If _validaNome.Trim() <> "" Then
                    Exit Do
                Else
                    n += 1
                    If n > 5 Then Exit Sub
                End If
            Loop

            ' The first lookup passes the name in the second argument and fills dtPessoa. A match
            ' is shown with its code padded by ZeroFill(5), its name and its trade name, and the
            ' user may stop there.
            Call DadosPessoaRapido(0, _validaNome, "")
            If dtPessoa.Rows.Count > 0 Then
                '   Significa que tem cadastro com um nome parecido
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbCrLf & dtPessoa.Rows(0).Item("CClifor").ToString.Trim.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?",
                        Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                Call frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case System.Windows.Forms.DialogResult.No
                        Exit Sub
                End Select
                ' The second lookup passes the name in the third argument instead. It runs only
                ' when the first lookup found something, and it can raise a second confirmation.
                Call DadosPessoaRapido(0, "", _validaNome)
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbCrLf & dtPessoa.Rows(0).Item("CClifor").ToString.Trim.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?",
                        Solar.Core.MensagemBoxViwe.MsgBox_Image.Question, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                    Call frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case System.Windows.Forms.DialogResult.No
                            Exit Sub
                    End Select
                End If
            End If
            ' CadastrarPessoa reports success through retornoC; when retornoC is False, no message
            ' is shown here. The success message tells the user to type the new name to select the
            ' person.
            Call CadastrarPessoa(_validaNome)
            If retornoC = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." & vbCrLf & "Agora é hora de você prosseguir com seu lançamento." & vbCrLf & "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!",
                                                            Solar.Core.MensagemBoxViwe.MsgBox_Image.Information, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
                Call frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            ' Any error from the prompt, the lookups or the registration ends up here and is shown
            ' as a critical message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, Solar.Core.MensagemBoxViwe.MsgBox_Image.Critico, Solar.Core.MensagemBoxViwe.MsgBox_Buttons.OK)
            Call frmModalGlobal.ShowDialog()
        End Try

    End Sub

End Class
