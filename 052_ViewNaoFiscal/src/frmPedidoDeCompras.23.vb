' Drives a purchase-order form: its Load handler reads configuration keys from the shared
' dtConfigGeral table, creating any missing key with a default, and turns them into form flags
' before it sets up the grids and timers. Person and internal-operation lookups run on Enter in
' their text fields, and Leave handlers keep focus in a field until its lookup table has rows.
' Indicator pictures beside the person field track their state in their Tag string ("p", "v", "a",
' "vv"). The hover, click and leave handlers read that Tag to pick tooltip text and image, and
' clearing the person text resets every indicator to "p".
#Region "Imports"

Imports System.Data.OleDb

Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Data
#End Region

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "Variaveis"

#End Region

#Region "Controles"

#End Region

    ''' <summary>
    ''' Order matters here: each configuration block re-filters the shared dv, and a block that
    ''' creates a missing key rebuilds dtConfigGeral and points dv at the new table, so every later
    ''' key is read from that reloaded data. The grids are formatted before the clear button is
    ''' clicked, and tm1 is enabled only at the very end.
    ''' </summary>
    Private Sub frmPedidoDeVendas_Load(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets code running on other threads touch this form's controls without the cross-thread
        ' exception that WinForms raises by default.
        CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        ' Uses the same name as the alert executable that this handler may launch further down,
        ' once key 627 has been read.
        EliminarProcesso_Windows("view.alerta", True)

        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 616"
        dv.RowFilter = filtro
        ' Key 616 is missing: insert it with default "0". If the insert succeeds, reload the whole
        ' configuration table and read the key back. If it fails, dv stays on the old table.
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim validar As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)
                If validar = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616", "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    'pega o parâmetro principal do sistema!
                    Dim rnObterValorChaveConfigBo As New ObterValorChaveConfigBo

                    ' The full table is re-fetched rather than one row being added, so dv must be
                    ' rebuilt over the new table before any further filtering.
                    dtConfigGeral = New DataTable
                    dtConfigGeral = rnObterValorChaveConfigBo.ObterDadosChave("", "")
                    rnObterValorChaveConfigBo = Nothing
                    GC.Collect()

                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString
                    End If
                End If


            Catch ex As IncluirKey_SysExceptions
                umVendedosopodeversuasvendas = False
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.enuTipoBotao.OkErro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' The key already exists, so its Dados text is taken as stored.
            umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Versao do Sistema e informacoes na StatusBar
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '// Usuário Online
        lblUsuario.Text &= Me.usuario.NUsuario.ToString

        Try
            Dim Ver As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & Me.DadosEmpresaLogada.CGC & "-" & Me.DadosEmpresaLogada.Fant
            Ver = Nothing
        Catch Ex As System.Exception
            ' Reached when building the company suffix throws, so the label still shows the
            ' assembly version without the connection details.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        ' The default range is the whole current month: a mid-month day gives its month's first
        ' day as start, and the end is derived from that start, so the two always fall in the same
        ' month.
        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        'criando DataTable para eleminação de produtos
        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)

        ' A grid is a reference type, so both names refer to the same control and not to a copy.
        dgvProdutosTMP = dgvProdutos
        fade_in()
        Maximizar()
        PFormataGridViewProdutos()
        PFormataGridViewProdutos2()
        PFormataGridViewP()

        VerificaGrid()
        ' Raises the clear button's Click handler in code, so the form starts from the same reset
        ' state as a manual clear, after the grids have been formatted.
        btnLimpar.PerformClick()

        VerificaDadosDataGridProdutosVenda2()

        optDoc.Checked = True
        Relaciona()

        filtro = "CHAVE = 172"
        dv.RowFilter = filtro
        ' Any stored value other than "0" turns the restriction on. If key 172 is absent, the flag
        ' keeps whatever value it had before.
        If dv.Count > 0 Then
            If dv.Item(0).Row("Dados").ToString <> "0" Then
                apenasoVendedorPodealteraroDocumento = True
            Else
                apenasoVendedorPodealteraroDocumento = False
            End If
        End If

        filtro = "CHAVE = 617"
        dv.RowFilter = filtro
        ' Key 617 follows the same insert-then-reload pattern as key 616, but here only a numeric
        ' 1 turns automatic blocking on.
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim validar As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(617, "BLOQUEAR CLIENTE AUTOMATICAMENTE", "0", False)
                If validar = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 617", "BLOQUEAR CLIENTE AUTOMATICAMENTE" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    'pega o parâmetro principal do sistema!
                    Dim rnObterValorChaveConfigBo As New ObterValorChaveConfigBo

                    dtConfigGeral = New DataTable
                    dtConfigGeral = rnObterValorChaveConfigBo.ObterDadosChave("", "")
                    rnObterValorChaveConfigBo = Nothing
                    GC.Collect()

                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 617"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' Val gives 0 for text that isn't numeric, so "1" gives True, while "0",
                        ' "2" or "abc" give False.
                        If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                            bloquearclienteAutomaticamente = True
                        Else
                            bloquearclienteAutomaticamente = False
                        End If
                    End If
                End If


            Catch ex As IncluirKey_SysExceptions
                bloquearclienteAutomaticamente = False
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.enuTipoBotao.OkErro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                bloquearclienteAutomaticamente = True
            Else
                bloquearclienteAutomaticamente = False
            End If
        End If


        filtro = "CHAVE = 627"
        dv.RowFilter = filtro
        ' When key 627 has to be created, the table is not reloaded: the days value is simply set
        ' to 0, which matches the "0" default just inserted.
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim validar As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(627, "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", "0", False)
                If validar = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627", "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    diasAvisoOrcamentoPedidoPendenteConversao = 0

                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.enuTipoBotao.OkErro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Only a positive number enables alerts: "15" gives 15 days, while "0", "-3" or text
            ' that isn't numeric give 0 and no alert process starts.
            If Val(dv.Item(0).Row("Dados").ToString) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = Val(dv.Item(0).Row("Dados").ToString)
            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If
        End If

        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            ' Builds the command line: the alert executable in this assembly's folder, followed by
            ' four space-separated arguments. These are the connection line with the Jet provider
            ' prefix stripped (leaving the data source path), the company CGC, the user code and
            ' the number of days. Replace is case-sensitive, so only an upper-case prefix is
            ' removed.
            Dim c As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper()) & "\View.Alerta.exe" & _
                       " " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & _
                       " " & DadosEmpresaLogada.CGC & _
                       " " & usuario.CUsuario & _
                       " " & diasAvisoOrcamentoPedidoPendenteConversao
            ' Shell starts the process and returns at once, so Load continues while the alert
            ' program runs minimized without taking focus.
            Shell(c, AppWinStyle.MinimizedNoFocus)

        End If

        'KEY_CHAVECONFIGURACAO
        Dim achei As Boolean = False
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            achei = False
        Else
            achei = True
        End If

        ' Key 630 defaults to "1". After a successful insert the configuration table is reloaded
        ' so the read below can find the new row.
        If achei = False Then
            _IncluirKey_SysBo = New IncluirKey_SysBo
            Dim validar As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
            If validar = False Then
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                manterPadrao = 1
                Dim rnObterValorChaveConfigBo As New ObterValorChaveConfigBo

                dtConfigGeral = New DataTable
                dtConfigGeral = rnObterValorChaveConfigBo.ObterDadosChave("", "")
                rnObterValorChaveConfigBo = Nothing
                GC.Collect()
                dv = New DataView(dtConfigGeral)
            End If
        End If


        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        ' Value 1 selects index 1 and also hides the form, value 2 selects index 2, and any other
        ' stored value leaves the selection unchanged. A missing key selects index 0.
        If dv.Count > 0 Then
            manterPadrao = Val(dv.Item(0).Row("Dados").ToString)
            If Val(manterPadrao) = 1 Then
                cboManterPadrao.SelectedIndex = 1
                Me.Hide()
            ElseIf Val(manterPadrao) = 2 Then
                cboManterPadrao.SelectedIndex = 2
            End If
        Else
            cboManterPadrao.SelectedIndex = 0
        End If

        ' Whatever the key chose above, the combo ends on index 2 and is then disabled, so the
        ' user cannot change it on this form.
        cboManterPadrao.SelectedIndex = 2

        cboManterPadrao.Enabled = False

        filtro = "CHAVE = 521"
        dv.RowFilter = filtro
        ' Key 521 can only switch this flag on. If the key is absent or not 1, the flag keeps its
        ' previous value.
        If dv.Count > 0 Then
            If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                clienteRamoImobiliario = True
            End If
        End If

        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Only Enter acts here. Empty text opens the person search. Otherwise the code is read from
    ''' the first five characters, so "00012 - NAME" gives 12 through Val, loads that person and
    ''' starts tm2.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim idPessoa As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        idPessoa = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(idPessoa, "")
                        tm2.Enabled = True

                    Else

                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos)
                        Else
                            ' Shown when the first five characters don't give a positive number,
                            ' for example when text was typed instead of a code.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.",
                                                                            MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enuTipoBotao.OkErro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Todos)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the operation field until a lookup has filled dtCOI. dtCOI must not be
    ''' Nothing here, which the TextChanged handler ensures by replacing it with an empty table.
    ''' </summary>
    Private Sub cboCOi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCOi.Leave
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Creates an empty table when dtPessoa is Nothing so the row count can be checked, then holds
    ''' focus in the field until a person has been loaded.
    ''' </summary>
    Private Sub txtCClifor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCClifor.Leave
        If dtPessoa Is Nothing Then
            dtPessoa = New DataTable
        End If
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Clearing the person code discards the loaded person and sets every indicator back to its
    ''' black image with Tag "p". The hover handlers treat "p" as having nothing to show.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCClifor.TextChanged
        If txtCClifor.Text.Trim = "" Then
            dtPessoa = Nothing
            dtPessoa = New DataTable

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"

            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"

            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"

            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"

            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"

            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the person lookup: a positive number from the first five characters becomes both the
    ''' looked-up operation and idCoiPadrao, and empty text opens the operation search.
    ''' </summary>
    Private Sub cboCOi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim idCoi As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        idCoi = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        idCoiPadrao = idCoi
                        RelacaoCOI(idCoi)
                    Else
                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.",
                                                                            MetroMessageBox.enuTipoBotao.Ok, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enuTipoBotao.OkErro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCOI(False)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hides the info icon and swaps in an empty table, so the Leave and hover handlers see zero
    ''' rows until a new operation is loaded.
    ''' </summary>
    Private Sub cboCOi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Builds the tooltip from the first row's boolean flags, one line for each movement the
    ''' operation performs. For the two stock lines, Tipo "E" reads as entry and any other Tipo as
    ''' exit.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfoCoi.MouseHover
        If dtCOI.Rows.Count > 0 Then

            Dim lsInfoCOI As String = "A operação interna " & cboCOi.Text & vbNewLine
            lsInfoCOI += "Está previamente configurada para movimentar." & vbNewLine
            lsInfoCOI += "---------------------------------------------------" & vbNewLine

            If CBool(dtCOI.Rows(0).Item("Areceber")) = True Then
                lsInfoCOI += "Contas à Receber" & vbNewLine
            End If

            If CBool(dtCOI.Rows(0).Item("Apagar")) = True Then
                lsInfoCOI += "Contas à Pagar" & vbNewLine
            End If

            If CBool(dtCOI.Rows(0).Item("CXV")) = True Then
                lsInfoCOI += "Movimento de Caixa" & vbNewLine
            End If

            If CBool(dtCOI.Rows(0).Item("Comis")) = True Then
                lsInfoCOI += "Comissão" & vbNewLine
            End If

            If CBool(dtCOI.Rows(0).Item("Fisico")) = True Then
                lsInfoCOI += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbNewLine
            End If

            If CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then
                lsInfoCOI += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbNewLine
            End If

            lsInfoCOI += "---------------------------------------------------"

            ToolTip1.SetToolTip(picInfoCoi, lsInfoCOI)

        End If
    End Sub


    ''' <summary>
    ''' With no person loaded, the Tag is forced back to "p". Otherwise the text follows the Tag:
    ''' "p" means the registered address is used, "v" offers the billing address from the record,
    ''' and "a" means that billing address was chosen. Hovering over "v" or "a" shows the blue
    ''' image, and MouseLeave restores the image that matches the Tag.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEnderecoCobranca.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picEnderecoCobranca.Tag = "p" Then
                Dim lsEndCobVar As String
                lsEndCobVar = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."

                ToolTip1.SetToolTip(picEnderecoCobranca, lsEndCobVar)

            End If

            If picEnderecoCobranca.Tag = "v" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul

                Dim lsEndCobVer As String
                lsEndCobVer = "Este Destinatário tem como endereço para correspondência.:" & vbNewLine
                lsEndCobVer = lsEndCobVer & vbNewLine
                lsEndCobVer = lsEndCobVer & dtPessoa.Rows(0)("EndCob").ToString & vbNewLine
                lsEndCobVer = lsEndCobVer & dtPessoa.Rows(0)("BairCob").ToString & vbNewLine
                lsEndCobVer = lsEndCobVer & dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbNewLine
                lsEndCobVer = lsEndCobVer & dtPessoa.Rows(0)("CepCob").ToString & vbNewLine
                lsEndCobVer = lsEndCobVer & dtPessoa.Rows(0)("FoneCob").ToString & vbNewLine
                lsEndCobVer = lsEndCobVer & vbNewLine
                lsEndCobVer = lsEndCobVer & "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbNewLine
                lsEndCobVer = lsEndCobVer & "Você precisa clicar AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(picEnderecoCobranca, lsEndCobVer)

            End If

            If picEnderecoCobranca.Tag = "a" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul

                Dim lsEndCobAz As String
                lsEndCobAz = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbNewLine
                lsEndCobAz = lsEndCobAz & vbNewLine
                lsEndCobAz = lsEndCobAz & dtPessoa.Rows(0)("EndCob").ToString & vbNewLine
                lsEndCobAz = lsEndCobAz & dtPessoa.Rows(0)("BairCob").ToString & vbNewLine
                lsEndCobAz = lsEndCobAz & dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbNewLine
                lsEndCobAz = lsEndCobAz & dtPessoa.Rows(0)("CepCob").ToString & vbNewLine
                lsEndCobAz = lsEndCobAz & dtPessoa.Rows(0)("FoneCob").ToString & vbNewLine
                lsEndCobAz = lsEndCobAz & vbNewLine
                lsEndCobAz = lsEndCobAz & "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                lsEndCobAz = lsEndCobAz & "Clique AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(picEnderecoCobranca, lsEndCobAz)

            End If

        Else
            picEnderecoCobranca.Tag = "p"
            Dim lsEndCobPreto As String
            lsEndCobPreto = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picEnderecoCobranca, lsEndCobPreto)
        End If


    End Sub

    ''' <summary>
    ''' Switches between "v" (billing address offered) and "a" (billing address chosen) after
    ''' confirmation. Only an explicit No cancels and returns focus to the form, so any other dialog
    ''' result applies the change. A Tag of "p" is left as it is.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEnderecoCobranca.Click
        If picEnderecoCobranca.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?",
                                                                    MetroMessageBox.enuTipoBotao.YesNo, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picEnderecoCobranca.Tag = "a"
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        Else
            If picEnderecoCobranca.Tag = "a" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?",
                                                                    MetroMessageBox.enuTipoBotao.YesNo, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                End Select
                picEnderecoCobranca.Tag = "v"
                picEnderecoCobranca.Image = My.Resources.cobranca128Verde
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the resting image for the current Tag, undoing the blue preview that MouseHover set
    ''' for "v".
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEnderecoCobranca.MouseLeave

        If picEnderecoCobranca.Tag = "v" Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If

        If picEnderecoCobranca.Tag = "a" Then
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        End If

        If picEnderecoCobranca.Tag = "p" Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
        End If

    End Sub

    ''' <summary>
    ''' Shows the person's Obs text when the Tag is "v", and a no-observations message when it is
    ''' "p". With no person loaded, the tooltip is left unchanged.
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picObsdoCliente.Tag = "v" Then
                Dim lsObdVer As String
                lsObdVer = "Esta pessoa possui observações em seu cadastro." & vbNewLine
                lsObdVer = lsObdVer & dtPessoa.Rows(0)("Obs").ToString & vbNewLine
                lsObdVer = lsObdVer & vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, lsObdVer)
            End If

            If picObsdoCliente.Tag = "p" Then
                Dim lsObdPre As String = "Não Existem Observações para cadastro." & vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, lsObdPre)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the Tag "vv" shows the alert amount. FatuAcimaDE is parsed and formatted under the
    ''' current culture with two decimals, so 2500.5 shows as 2,500.50 or 2.500,50 depending on that
    ''' culture.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFaturarAcima.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picFaturarAcima.Tag = "vv" Then
                Dim lsFatVer As String
                lsFatVer = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbNewLine
                lsFatVer = lsFatVer + "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbNewLine
                lsFatVer = lsFatVer + FormatNumber(CDbl(dtPessoa.Rows(0)("FatuAcimaDE").ToString), 2) & vbNewLine
                lsFatVer = lsFatVer & vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, lsFatVer)
            End If

            If picFaturarAcima.Tag = "p" Then
                Dim lsFatPre As String = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, lsFatPre)

            End If
        End If
    End Sub


End Class
