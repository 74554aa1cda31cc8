' Handles keyboard-driven lookups and the load-time setup for a form with several grids. When
' Enter is pressed in a code field, the code reads the first five characters as a number. A
' positive number is looked up directly, and any other value opens a search form. The result is
' then read back from the shared tables dtPessoa or dtCOI and written into the box as a
' zero-filled code plus a name. On load, configuration keys are read from dtConfigGeral through a
' DataView filtered by CHAVE. Missing keys are created with a default value, and the whole table
' is reloaded so later filters see them. Leave and TextChanged handlers keep those shared tables
' tied to the box text, so focus cannot leave an empty lookup.
Imports System.Data.SqlClient
Imports System.Data
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Linq
Imports Key.BLL
Imports Wait.BLL

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Down arrow, focus moves to the first cell of dgNFProcessos, but only when it has rows. On
    ''' Enter, the optCCli and optCOI blocks are separate Ifs, so each checked option runs its own
    ''' lookup against the same text.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro1.KeyDown
        If e.KeyCode = Keys.Down AndAlso dgNFProcessos.Rows.Count > 0 Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
        ' Button1 is enabled on every key press. Only the Enter branches below can disable it
        ' again, when a lookup finds nothing.
        Button1.Enabled = True
        Try
            If e.KeyCode = Keys.Enter Then
                If optCCli.Checked = True Then
                    Dim tCod As Integer = 0
                    If txtParametro1.Text.Trim <> "" Then
                        Try
                            ' Val parses the leading digits of the first five characters. For
                            ' example, "00042-NOME" gives "00042" and then 42, so that code is
                            ' looked up directly. Text such as "ABC" gives 0 and goes to the
                            ' search form instead.
                            If Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) > 0 Then
                                tCod = Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5))
                                DadosPessoaRapido(tCod, "", "")
                                If dtPessoa.Rows.Count > 0 Then
                                    ' The box is rewritten as a five-digit code, a dash and the
                                    ' name, for example "00042-NOME". Pressing Enter again on that
                                    ' text yields code 42 again, because only the first five
                                    ' characters are parsed.
                                    txtParametro1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                    txtParametro1.Focus()
                                    Button1.Enabled = True
                                Else
                                    txtParametro1.Text = ""
                                    Button1.Enabled = False
                                End If
                            ElseIf Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) <= 0 Then
                                ' The search form is expected to leave its choice in dtPessoa.
                                ' Only its first row is used.
                                ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                                If dtPessoa.Rows.Count > 0 Then
                                    txtParametro1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                    Button1.Enabled = True
                                Else
                                    txtParametro1.Text = ""
                                    Button1.Enabled = False
                                End If
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa / Unidade-Fazenda.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        Catch ex As Exception
                            ' Lookup errors are shown to the user here. Anything that escapes to
                            ' the outer Try is swallowed without a message.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    Else
                        ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                        If dtPessoa.Rows.Count > 0 Then
                            txtParametro1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                            Button1.Enabled = True
                        Else
                            txtParametro1.Text = ""
                            Button1.Enabled = False
                        End If
                    End If
                End If
                ' For COI, idCoiPadrao is set to the typed code before RelacaoCOI runs. If dtCOI
                ' comes back empty, Rows(0) on the next line throws, and the Catch below shows the
                ' message.
                If optCOI.Checked = True Then
                    Dim tic As Integer = 0
                    If txtParametro1.Text.Trim <> "" Then
                        Try
                            If Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) > 0 Then
                                tic = Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5))
                                idCoiPadrao = tic
                                RelacaoCOI(tic)
                                ' The COI display uses two spaces between code and name, for
                                ' example "00007  NOME", rather than the dash used for persons.
                                txtParametro1.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                                Button1.Enabled = True
                            ElseIf Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) <= 0 Then
                                ' When the search returns no row, the text is left as typed.
                                ' Button1 also stays enabled from the start of the handler.
                                ChamaFormPesquisaCOI(False)
                                If dtCOI.Rows.Count > 0 Then
                                    txtParametro1.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                                    Button1.Enabled = True
                                End If
                            Else
                                Button1.Enabled = False
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna / Cultura.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        Catch ex As Exception
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    Else
                        ChamaFormPesquisaCOI(False)
                        If dtCOI.Rows.Count > 0 Then
                            txtParametro1.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                            Button1.Enabled = True
                        End If
                    End If
                End If
                ' Only the Enter key is marked handled in this handler. Other keys pass through
                ' normally.
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs the same person lookup as the optCCli branch, but on txtNTalhao1 and with no option
    ''' check. Unlike txtParametro_KeyDown, this handler marks every key as handled, not only Enter.
    ''' </summary>
    Private Sub txtNTalhao1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNTalhao1.KeyDown
        If e.KeyCode = Keys.Down AndAlso dgNFProcessos.Rows.Count > 0 Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
        Button1.Enabled = True
        Try
            If e.KeyCode = Keys.Enter Then
                If txtNTalhao1.Text.Trim <> "" Then
                    Try
                        ' A positive five-character prefix such as "00015" gives code 15 for a
                        ' direct lookup. Zero or non-numeric text opens the person search instead.
                        If Val(ExtencaoSolar.Left(txtNTalhao1.Text.Trim, 5)) > 0 Then
                            Dim tCod As Integer = Val(ExtencaoSolar.Left(txtNTalhao1.Text.Trim, 5))
                            DadosPessoaRapido(tCod, "", "")
                            If dtPessoa.Rows.Count > 0 Then
                                txtNTalhao1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                txtNTalhao1.Focus()
                                Button1.Enabled = True
                            Else
                                txtNTalhao1.Text = ""
                                Button1.Enabled = False
                            End If
                        ElseIf Val(ExtencaoSolar.Left(txtNTalhao1.Text.Trim, 5)) <= 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                            If dtPessoa.Rows.Count > 0 Then
                                txtNTalhao1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                Button1.Enabled = True
                            Else
                                txtNTalhao1.Text = ""
                                Button1.Enabled = False
                            End If
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa / Unidade-Fazenda.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' An empty box goes straight to the search form. The box is cleared and
                    ' Button1 disabled when nothing is chosen.
                    ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                    If dtPessoa.Rows.Count > 0 Then
                        txtNTalhao1.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                        Button1.Enabled = True
                    Else
                        txtNTalhao1.Text = ""
                        Button1.Enabled = False
                    End If
                End If
            End If
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The timer disables itself first, so this tick runs only once. It then drops TopMost, selects
    ''' the second tab (index 1) and puts the cursor in txtParametro1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
        Me.TabControl1.SelectedIndex = 1
        txtParametro1.Focus()
    End Sub
    ''' <summary>
    ''' All four option buttons share this handler. Any choice returns focus to txtParametro1 and
    ''' selects its text, so the next typed code replaces the old one.
    ''' </summary>
    Private Sub optNCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCOI.Click, optNCli.Click, optCCli.Click, optDoc.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()
    End Sub
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters here. Configuration keys are resolved first, then labels, dates and grids
    ''' are prepared, the alert process may be launched, and tm1 is started last.
    ''' </summary>
    Private Sub frmPedidoDeVendas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This static setting turns off cross-thread checks for every control in the process, not
        ' only this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ChecarPermissaoUsuarioModulo()

        EliminarProcesso_Windows("view.alerta", True)

        ' Each key below follows the same pattern. The view is filtered by CHAVE, and when there
        ' is no row, the key is created with a default. After that, dtConfigGeral is reloaded and
        ' dv is rebuilt, so later filters also see the new key.
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 616"
        dv.RowFilter = filtro

        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Key 616 is created with Dados "0".
                Dim gravou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)
                If gravou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616", "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbNewLine &
                                                                    "INCLUA MANUALMENTE.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()

                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then umVendedosopodeversuasvendas = dv(0).Row.Item("Dados").ToString

                End If
            Catch ex As IncluirKey_SysExceptions
                umVendedosopodeversuasvendas = False
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            umVendedosopodeversuasvendas = dv(0).Row.Item("Dados").ToString
        End If

        ' Key 172 uses whichever view dv currently holds. Any Dados other than "0", such as "1" or
        ' "S", sets the flag to True. A missing key leaves the flag unchanged.
        filtro = "CHAVE = 172"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If dv(0).Row.Item("Dados").ToString <> "0" Then apenasoVendedorPodealteraroDocumento = True Else apenasoVendedorPodealteraroDocumento = False
        End If

        filtro = "CHAVE = 617"
        dv.RowFilter = filtro

        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Key 617 is created with Dados "0".
                Dim gravou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(617, "BLOQUEAR CLIENTE AUTOMATICAMENTE", "0", False)
                If gravou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 617", "BLOQUEAR CLIENTE AUTOMATICAMENTE" & vbNewLine &
                                                                    "INCLUA MANUALMENTE.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()

                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 617"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' The flag is True only when Val(Dados) equals 1. For example, "2" or "0"
                        ' gives False.
                        If Val(dv(0).Row.Item("Dados").ToString) = 1 Then bloquearclienteAutomaticamente = True Else bloquearclienteAutomaticamente = False
                    End If
                End If

            Catch ex As IncluirKey_SysExceptions
                bloquearclienteAutomaticamente = False
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Val(dv(0).Row.Item("Dados").ToString) = 1 Then bloquearclienteAutomaticamente = True Else bloquearclienteAutomaticamente = False
        End If

        ' The user name is appended to whatever text the label already holds.
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim title As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            title = Nothing
        Catch ex As Exception
            ' If reading the logged-in company data throws, the label falls back to showing only
            ' the assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        ' The start picker takes PrimeiroDiaMes of today. The end picker takes UltimoDiaMes of the
        ' start picker's value, so the start must be set first.
        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)
        ' dgvProdutosTMP refers to the same grid object as dgvProdutos, not a copy. dtProdutosDGV
        ' is built from the grid before it is formatted below.
        dgvProdutosTMP = dgvProdutos

        filtro = "CHAVE = 412"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' The Dados string is compared with 0 through late-bound numeric conversion. For
            ' example, "3" is stored in bytEstoq_OSA, while "0" leaves bytEstoq_OSA unchanged.
            If dv(0).Row.Item("Dados").ToString > 0 Then
                bytEstoq_OSA = dv(0).Row.Item("Dados").ToString
            End If
        End If

        fade_in()
        Maximizar()
        PFormataGridViewProdutos()
        PFormataGridViewProdutos2()
        PFormataGridViewP()
        VerificaGrid()

        btnLimpar.PerformClick()
        VerificaDadosDataGridProdutosVenda2()
        optDoc.Checked = True

        Relaciona()
        'Alerta de dias vencidos da data para converter o orçamento em pedido e pedidos em NF-e(notas fiscais).
        filtro = "CHAVE = 627"
        dv.RowFilter = filtro

        ' Key 627 is created with "0", so the alert process is not launched on the run that
        ' creates it.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim gravou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(627, "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", "0", False)
                If gravou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627", "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbNewLine &
                                                                    "INCLUA MANUALMENTE.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    diasAvisoOrcamentoPedidoPendenteConversao = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' An existing value such as "15" gives 15 days. Zero or non-numeric text gives 0,
            ' which turns the alert off.
            If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = CInt(Val(dv(0).Row.Item("Dados").ToString))
            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If
        End If

        ' The alert executable is taken from this assembly's folder and run only when the day
        ' count is positive. Its arguments are space-separated: the connection string with the Jet
        ' provider prefix removed, the company CGC, the user code, and the day count. Shell starts
        ' it minimized without focus and does not wait for it.
        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            Dim processo = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\View.Alerta.exe " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & DadosEmpresaLogada.CGC & " " & usuario.CUsuario & " " & diasAvisoOrcamentoPedidoPendenteConversao
            Shell(processo, AppWinStyle.MinimizedNoFocus)
        End If


        Dim grava As Boolean = False
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro

        If dv.Count = 0 Then
            grava = False
        Else
            grava = True
        End If


        ' Key 630 defaults to "1". manterPadrao is set here only when the key is created. Unlike
        ' the earlier keys, this creation has no Try, so an exception from it leaves Load.
        If grava = False Then
            'Não existindo a chave 630 a crio : MANTER PADRÃO DA IMPRESSÃO.
            _IncluirKey_SysBo = New IncluirKey_SysBo
            Dim gravou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
            If gravou = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine &
                                                                "INCLUA MANUALMENTE.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                manterPadrao = 1
                Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                _ObterValorChaveConfigBo = Nothing
                GC.Collect()

                ' The view is rebuilt without a filter over the reloaded table.
                dv = New DataView(dtConfigGeral)
            End If
        End If


        _ObterUltimoDoc = New ObterUltimoDocBo
        'Check se a tabela para o mapa de chuvas esta criada.
        _ObterUltimoDoc.TabelaChuvaExiste()

        PFormataGridViewChuva()
        ' The rain period uses the same pattern as the earlier date range: the first day of the
        ' current month to the last day of that month.
        dtIniChuva.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFimChuva.Value = FormatDateTime(UltimoDiaMes(dtIniChuva.Value), DateFormat.ShortDate)

        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' On Enter, a positive five-character prefix calls RelacaoPessoa and starts tm2. An empty box
    ''' opens the person search. Non-numeric text shows the "Selecione antes um Destinatário"
    ''' warning. Unlike the other lookups, the box text is not rewritten here.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim tCod As Integer = 0
            If Me.txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        tCod = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(tCod, "")
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                            Exit Sub
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus returns to the combo while dtCOI has no rows. Because clearing the text empties dtCOI,
    ''' the user cannot leave until a COI has been loaded.
    ''' </summary>
    Private Sub cboCOi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCOi.Leave
        If dtCOI.Rows.Count = 0 Then
            Me.cboCOi.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A missing table is replaced with an empty one before Rows is read. Focus is then held in the
    ''' box until a person has been loaded into dtPessoa.
    ''' </summary>
    Private Sub txtCClifor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCClifor.Leave
        If dtPessoa Is Nothing Then dtPessoa = New DataTable
        If dtPessoa.Rows.Count = 0 Then
            Me.txtCClifor.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box discards both dtVeiculos and dtPessoa as new empty tables. This empty
    ''' dtPessoa is what makes the Leave handler keep focus in the box.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCClifor.TextChanged
        If txtCClifor.Text.Trim = "" Then
            dtVeiculos.Clear()
            dtVeiculos = Nothing
            dtVeiculos = New DataTable
            dtPessoa = Nothing
            dtPessoa = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a positive prefix such as "00003" sets idCoiPadrao to 3 and then calls RelacaoCOI.
    ''' An empty box opens the COI search. Non-numeric text shows a warning.
    ''' </summary>
    Private Sub cboCOi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim tempStr As Integer = 0
            If Me.cboCOi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        tempStr = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        idCoiPadrao = tempStr
                        RelacaoCOI(tempStr)
                    Else
                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                            Exit Sub
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", MessageBoxType.Exclamation, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MessageBoxType.Error, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End Try
            Else
                ChamaFormPesquisaCOI(False)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing the combo hides picInfoCoi and replaces dtCOI with an empty table. That empty table
    ''' makes cboCOi_Leave hold focus.
    ''' </summary>
    Private Sub cboCOi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCOi.TextChanged

        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable


        End If

    End Sub

End Class
