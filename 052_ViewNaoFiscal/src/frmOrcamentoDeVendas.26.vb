' Handles the buttons and controls of a sales quote form. Most actions check the user's permission
' row, confirm through the shared frmModalGlobal message box and then act. The code reads
' frmModalGlobal.DialogResult after each ShowDialog call. The form hands its connection, company
' and user context to child forms (receipt, release, observations) and reads their result flags
' when they close. blPesquisando marks that a searched document is loaded, and it decides whether
' saving, deleting or printing goes ahead. dtConfigGeral and its view dv hold configuration keys,
' and key 630 stores the chosen print default.
Option Explicit On
Imports Wait.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Vendas.BLL
Imports Loguin.BLL
Imports System.Media
Imports View.Fiscal
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search criteria selector; each member carries an explicit integer from 0 to 5.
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
    ''' <summary>
    ''' Cancelled-document filter; note that Sim is 0 and Nao is 1, so the order is not the usual
    ''' No-first.
    ''' </summary>
    Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum

    ''' <summary>
    ''' Opens a fresh receipt (installment) form for the current total and copies this form's
    ''' context into it. After the dialog closes, it restarts the new or edit flow if the receipt
    ''' form reports that it kept data.
    ''' </summary>
    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click

        ' isNumero converts the trimmed text to a number, so a total such as "0,00" or a blank box
        ' stops here. Any wait indicator is closed first so the message box is not hidden behind
        ' it.
        If isNumero(txtVTotal.Text.Trim) <= 0 Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Esta certo disso ?", "Seu documento não tem um valor Total !!!", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Releases an earlier receipt form that still holds data. If oFormRecebimento has not been
        ' created yet, reading temDados throws, and the empty Catch lets the handler go on.
        Try
            If oFormRecebimento.temDados = True Then
                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New View.Fiscal.frmRecebimento
            End If
        Catch ex As Exception

        End Try

        ' A new instance is created in every case, so the dialog never reuses state from a
        ' previous opening.
        oFormRecebimento = New frmRecebimento

        ' This value is assigned through the type name rather than through oFormRecebimento,
        ' unlike the instance properties below.
        View.Fiscal.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormRecebimento.dtConfigGeral = dtConfigGeral

        oFormRecebimento._pathApp = _pathApp
        oFormRecebimento.executavelUninfe = executavelUninfe
        oFormRecebimento.permissaoUsuario = permissaoUsuario
        oFormRecebimento.usuario = usuario
        oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
        oFormRecebimento.LinhaConexao = LinhaConexao

        oFormRecebimento.ShowInTaskbar = True

        ' Reset so that temDados is True after ShowDialog only if the receipt form itself sets it.
        oFormRecebimento.temDados = False

        ' The total is formatted to two decimal places before it is handed over, for example
        ' 1234.5 becomes 1234.50 with the current culture's separators.
        oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
        oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim
        oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
        ' The person and document item tables are passed by reference, so the receipt form works
        ' on the same DataTable objects as this form.
        oFormRecebimento.oDtPessoa = dtPessoa
        oFormRecebimento.oDtCoi = dtCOI


        oFormRecebimento.ShowDialog()
        ' A simulated click continues the workflow: btnNovo for a document being created,
        ' btnEditar when blPesquisando says a searched document is loaded.
        If oFormRecebimento.temDados Then
            If Not blPesquisando Then
                btnNovo.PerformClick()
            Else
                btnEditar.PerformClick()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the observation text from ListaObssT, but only when products are listed. When
    ''' btnPesquisar.Tag is "nao", it can first clear an observation form that already holds data.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click

        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbCrLf & "Sem produtos não há como prosseguir com sua solicitação.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If
        ' The clearing prompt applies only while btnPesquisar.Tag is "nao". Answering No leaves
        ' everything unchanged and exits.
        If btnPesquisar.Tag Is "nao" Then
            If oFormOBS.temDados Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select() : Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        ' Yes disposes the observation form and empties the observation box before
                        ' the text is rebuilt below.
                        oFormOBS.Dispose()
                        GC.Collect()
                        txtObsDiversas_1.Text = ""
                End Select
            Else
                'CONTINUA O CÓDIGO
            End If
        End If


        ' Joins the non-empty list items, each trimmed and followed by CRLF, then passes the
        ' result through PreparaStringNFe and trims both ends. Example: items "A ", "" and "B"
        ' give "A" & vbCrLf & "B" & vbCrLf before that call.
        obsSt1 = ""
        For Each oValorItemLista In ListaObssT.Items
            If oValorItemLista.ToString <> "" Then
                obsSt1 &= oValorItemLista.ToString.Trim & vbCrLf
            End If
        Next
        obsSt1 = RTrim(LTrim(PreparaStringNFe(obsSt1, False, False)))

        ' This check uses = rather than Is. It appends obsCoi to the observation box whenever the
        ' tag is "nao".
        If btnPesquisar.Tag = "nao" Then
            txtObsDiversas_1.Text += obsCoi
        End If

    End Sub


    ''' <summary>
    ''' Deletes the loaded document. It requires the Permis04 flag in the first permission row, at
    ''' least one product row and a confirmation. For a searched document it also requires a
    ''' password release from frmBloqueio before ExcluirRegistro runs.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click

        ' permissaoUsuario must contain at least one row; Rows(0) is read directly.
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If

        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EXCLUIR !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only No exits here; the handler continues on any other result.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select() : Exit Sub
        End Select


        ' When blPesquisando is False, the handler ends after the confirmation without deleting
        ' anything.
        If blPesquisando = True Then
            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbCrLf & "Deseja Abrir pedido de Liberação ?", 5, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    Dim oFormBloqueio As New frmBloqueio
                    View.Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    oFormBloqueio.dtConfigGeral = dtConfigGeral

                    oFormBloqueio._pathApp = _pathApp
                    oFormBloqueio.executavelUninfe = executavelUninfe
                    oFormBloqueio.permissaoUsuario = permissaoUsuario
                    oFormBloqueio.usuario = usuario
                    oFormBloqueio.DadosEmpresaLogada = DadosEmpresaLogada
                    oFormBloqueio.LinhaConexao = LinhaConexao

                    oFormBloqueio.ShowInTaskbar = True


                    ' The release form receives the reason text and the document number so the
                    ' request names the document.
                    oFormBloqueio.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbCrLf & "Documento : " & txtDoc.Text.Trim
                    oFormBloqueio._Doc = txtDoc.Text.Trim

                    oFormBloqueio.ShowDialog()

                    ' The release form is disposed whichever way it closes. Only LIBERADO lets the
                    ' deletion continue.
                    If oFormBloqueio.LIBERADO Then
                        oFormBloqueio.Dispose()
                        GC.Collect()
                    Else
                        oFormBloqueio.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog() : Exit Sub
            End Select

            ' ExcluirRegistro reports success through the form-level retorno flag. On success the
            ' form is cleared by simulating btnLimpar.
            ExcluirRegistro()
            If retorno = True Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                btnLimpar.PerformClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the result grid and the period totals, runs VerificaGrid and enables Timer1, which
    ''' leaves further work to its Tick event.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        ' Exceptions from clearing the grid are ignored. For example, Rows.Clear throws when a
        ' DataGridView is data-bound.
        Try
            dgNFProcessos.Rows.Clear()
            dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try

        VerificaGrid()
        txtCanceladas.Text = "0,00"
        txtTotalPeriodo.Text = "0,00"
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks for confirmation before closing; No sets e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub frmOrcamentoDeVendas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
                Me.Select() : Exit Sub
        End Select

        ' The form is disposed right away only when no document number is shown.
        If txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Printing is allowed only for a document loaded through a search (blPesquisando).
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If blPesquisando = True Then
            ImprimirDocumento()
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Tab index 1 focuses the search parameter. Other tabs focus btnEditar when its Tag is "sim",
    ''' otherwise btnNovo.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            txtParametro1.Focus() : Exit Sub
        End If
        If btnEditar.Tag Is "sim" Then
            btnEditar.Focus()
            Exit Sub
        End If
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Steps txtCClifor through input modes stored in its Tag: "d" switches to name entry with a
    ''' watermark, and "s" switches to code entry with Tag "ds". Any other tag, "ds" included,
    ''' leaves the box unchanged, so two clicks from "d" end in "ds" and further clicks do nothing.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape3.Click
        If txtCClifor.Tag Is "d" Then
            txtCClifor.Tag = "s"
            txtCClifor.MEUTipodeCampo = SolarTextBox_.TipoCampo.NomeCliente
            txtCClifor.WaterMarkText = "INFORME O NOME DO CLIENTE"
            txtCClifor.Focus()
            txtCClifor.SelectAll()
        ElseIf txtCClifor.Tag Is "s" Then
            txtCClifor.Tag = "ds"
            txtCClifor.MEUTipodeCampo = SolarTextBox_.TipoCampo.Codigo
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Relaciona()
    End Sub

    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCVend.Enter
        ' When this setting is on, the seller code box disables itself the first time it receives
        ' focus.
        If apenasoVendedorPodealteraroDocumento Then
            txtCVend.Enabled = False
        End If
    End Sub

    Private Sub cboManterPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboManterPadrao.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Quick person registration. It requires Permis02 for the CLIENTES module and a confirmation,
    ''' then asks for a name and checks for similar existing records twice. It calls CadastrarPessoa
    ''' and reads the outcome from retornoC.
    ''' </summary>
    Private Sub btnCadastroRapido_Click(sender As Object, e As EventArgs) Handles btnCadastroRapido.Click
        Dim permissaoModulo As New DataTable
        Try
            ' The inner Catch handles the permission-lookup exception and any other exception
            ' reaches the outer Catch. Either way a message is shown and execution continues to
            ' the permission check.
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
                permissaoModulo = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        ' Only the first row of the module permission table is checked.
        If Not CBool(permissaoModulo.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If

        permissaoModulo = Nothing
        GC.Collect()
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select() : Exit Sub
        End Select
        Try
            'pejar uma pessoa e se pressionado cancelar , sair 
            Dim t As Integer = 0
            Dim sPessoa As String
Pessoa:
            sPessoa = ""
            Dim _oFormPessoaRapido As Form
            _oFormPessoaRapido = New Solar.Core.MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.", "", "")

            _oFormPessoaRapido.ShowDialog()
            ' The input box returns the typed name through its Text property.
            If _oFormPessoaRapido.Text.Trim <> "" Then
                sPessoa = _oFormPessoaRapido.Text.Trim
            End If

            If sPessoa.Trim = "" Then
                t = t + 1 : If t > 5 Then Exit Sub
                GoTo Pessoa
            End If


            ' DadosPessoaRapido fills dtPessoa; this call passes the name as the second argument
            ' and the later call as the third. A match shows the first row's code zero-filled to
            ' five digits, for example 42 becomes 00042.
            DadosPessoaRapido(0, sPessoa, "")

            If dtPessoa.Rows.Count > 0 Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbCrLf & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    ' No cancels the registration; any other answer continues to the next
                    ' similarity check.
                    Case Windows.Forms.DialogResult.No : Exit Sub
                End Select
                DadosPessoaRapido(0, "", sPessoa)
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbCrLf & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No : Exit Sub
                    End Select
                Else
                End If
            Else
            End If
            ' CadastrarPessoa sets retornoC. The user is then told to search for the new name to
            ' continue the document.
            CadastrarPessoa(sPessoa)

            If retornoC = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." & vbCrLf & "Agora é hora de você prosseguir com seu lançamento." & vbCrLf & "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()


            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Copies a loaded document as a new one. It requires Permis02 and a document number, then
    ''' clears the number, calls NovoCodigoDoc(False) and switches the form to save mode with
    ''' repetindo set.
    ''' </summary>
    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If

        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não há o que repetir.", "Você precisa pesquisar um documento EXISTENTE para repeti-lo !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog() : Exit Sub
        End If

        ' The number is blanked before NovoCodigoDoc so the copy does not keep the original
        ' document number.
        txtDoc.Text = ""
        NovoCodigoDoc(False)
        btnNovo.Tag = "sim"
        pnDados.Enabled = True
        tm2.Enabled = True
        ' The ampersand makes Alt+S the keyboard shortcut for saving.
        btnNovo.Text = "&Salvar"
        btnImprimir.Enabled = False
        Me.TopMost = False
        btnEditar.Enabled = False
        btnNovo.Enabled = True
        btnNovo.Focus()
        repetindo = True

        ' The emission date is reset to today's date, so the repeated document does not keep the
        ' original date.
        dtEmissao.Value = FormatDateTime(Now, DateFormat.ShortDate)

    End Sub


    ''' <summary>
    ''' Stores the print default chosen in cboManterPadrao in configuration key 630. Index 1 stores
    ''' "1", index 2 stores "2", and other indices store nothing. The key is inserted when dv lacks
    ''' it and updated when it exists.
    ''' </summary>
    Private Sub cboManterPadrao_Leave(sender As Object, e As EventArgs) Handles cboManterPadrao.Leave

        ' dv keeps this row filter after the handler unless it is rebuilt below. bl records
        ' whether key 630 already exists.
        filtro = "CHAVE = " & 630
        dv.RowFilter = filtro

        Dim bl As Boolean = False
        If dv.Count > 0 Then bl = True


        If cboManterPadrao.SelectedIndex = 1 Then
            If Not bl Then
                ' Insert branch: it creates the key with value "1", sets manterPadrao and reloads
                ' dtConfigGeral and dv so they contain the new key.
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
                ' A failed insert shows a message asking for manual entry and exits without
                ' changing manterPadrao.
                If Not retorno Then frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog() : Exit Sub

                manterPadrao = 1

                Dim ObterValorChave As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChave.ObterDadosChave("", "")
                ObterValorChave = Nothing : GC.Collect()

                dv = New DataView(dtConfigGeral)

            Else
                ' Update branch: it reloads dtConfigGeral after the change but leaves dv and
                ' manterPadrao as they were.
                Dim AlterarValorKey_SysBo As New AlterarValorKey_SysBo
                Dim retorno As Boolean = AlterarValorKey_SysBo.AlterarValorKey_Sys("1", "630")
                ' A failed update throws, and nothing in this handler catches the exception.
                If Not retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim ObterValorChave As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChave.ObterDadosChave("", "")
                ObterValorChave = Nothing

                AlterarValorKey_SysBo = Nothing : GC.Collect()
            End If
            Exit Sub
        End If

        If cboManterPadrao.SelectedIndex = 2 Then
            If Not bl Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Same insert logic as above, with value "2".
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "2", False)
                If Not retorno Then frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog() : Exit Sub

                manterPadrao = 2

                Dim ObterValorChave As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChave.ObterDadosChave("", "")
                ObterValorChave = Nothing : GC.Collect()

                dv = New DataView(dtConfigGeral)
            Else
                ' Same update logic as above, with value "2".
                Dim AlterarValorKey_SysBo As New AlterarValorKey_SysBo
                Dim retorno As Boolean = AlterarValorKey_SysBo.AlterarValorKey_Sys("2", "630")
                If Not retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim ObterValorChave As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterValorChave.ObterDadosChave("", "")
                ObterValorChave = Nothing

                AlterarValorKey_SysBo = Nothing : GC.Collect()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts converting the selected documents. It needs a non-zero txtTotalConverter and rejects
    ''' filter index 3.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If isNumero(txtTotalConverter.Text.Trim) = 0 Then frmModalGlobal = New MetroMessageBox("Erro Esperado", "Só se pode iniciar uma conversão que tenha pelo menos 1 documento selecionado.", 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog() : Exit Sub


        If cboFiltrar.SelectedIndex = 3 Then frmModalGlobal = New MetroMessageBox("Erro Esperado", "Por favor escolha uma opção válida.", 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog() : Exit Sub

        ' dtCOI is replaced with an empty table so ConverteemOA starts clean. The same field is
        ' later handed to the receipt form as oDtCoi.
        dtCOI.Clear()
        dtCOI.Dispose()
        dtCOI = New DataTable
        ConverteemOA()
    End Sub

    Private Sub dgNFProcessos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellContentClick

    End Sub

    ''' <summary>
    ''' Clicking the code option moves the cursor to the search parameter box.
    ''' </summary>
    Private Sub optCodigo_Click(sender As Object, e As EventArgs) Handles optCodigo.Click
        txtParametro1.Focus()
    End Sub


End Class
