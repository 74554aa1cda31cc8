' Sets up the sales order form and the handlers for its recipient (txtCClifor) and
' internal-operation (cboCOi) fields and their indicator icons. On load it reads the general
' configuration table into form-level flags; for keys 616, 655, 617, 627 and 630 a missing key is
' first inserted with a default value. After the reads it formats the grids, can start a separate
' alert program, and turns on a timer last. The recipient and operation fields share dtPessoa and
' dtCOI with the Leave, TextChanged and hover handlers. A Tag of "p", "v" or "a" on each icon
' stores its current state.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports View.Fiscal
Imports Vendas.BLL
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Loguin
Imports Solar.Core
Imports Key.EmpresaBLL
Imports Key.BLL
Imports Key.LOG
Imports Financeiro.BLL
Imports RPT.Vendas.Generic
Imports View.Cadastros

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    Private Sub frmPedidoDeVendas_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' This is a static setting for the whole application, so the cross-thread check is turned
        ' off for every control, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        EliminarProcesso_Windows("view.alerta", True)

        ' dv and filtro are reused by every key lookup below. Each lookup only changes RowFilter
        ' on the same view. When a key has to be inserted, the table is reloaded and dv is rebuilt
        ' over the new table.
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 616"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' A missing key 616 is inserted with the default "0". A False result only shows a
                ' warning asking for manual insertion, and the flag is not set. On success the
                ' whole table is reloaded so the new row can be read.
                Dim tes As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)
                If tes = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616", "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Dim bo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = bo.ObterDadosChave("", "")
                    bo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' The value is read back from the reloaded table rather than assumed, so
                        ' it is whatever the insertion stored.
                        umVendedosopodeversuasvendas = dv.Item(0).Row.Item("Dados").ToString()
                    End If
                End If

            Catch ex As IncluirKey_SysExceptions
                ' When the insertion throws, the flag falls back to False before the error is
                ' shown.
                umVendedosopodeversuasvendas = False
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            umVendedosopodeversuasvendas = dv.Item(0).Row.Item("Dados").ToString()
        End If


        ' The flag is reset first, so a missing key 441 leaves it False. Dados is compared
        ' numerically with 0, so any non-zero number turns it on.
        bloqueioestoqueminimo = False
        filtro = "CHAVE = 441"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If dv.Item(0).Row.Item("Dados").ToString() <> 0 Then
                bloqueioestoqueminimo = True
            End If
        End If

        movimentarestoquemesmoqueachave440seja0 = False
        filtro = "CHAVE = 655"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' VB converts the Dados text to the flag here: "0" gives False and any other number
            ' gives True.
            movimentarestoquemesmoqueachave440seja0 = dv.Item(0).Row.Item("Dados").ToString()
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim tes As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(655, _
                                                                        "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO.", _
                                                                        "0", _
                                                                        False)
                If tes = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 655", "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO." & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' After a successful insert the table is not reloaded, so the new row is only
                    ' visible in dtConfigGeral after a later reload. The flag takes the inserted
                    ' default directly.
                    movimentarestoquemesmoqueachave440seja0 = False
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' The user number is appended to the label's existing design-time text.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim vrs As Version = My.Application.Info.Version
            ' If reading the logged-in company data throws, the catch below shows only the
            ' assembly version.
            lblVersao.Text = "Versão:  " + Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            vrs = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' The range covers the whole current month. dtFim1 is derived from dtInicio1, so dtInicio1
        ' must be set first.
        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        ' The product grid's contents are captured into a table before the formatting calls below.
        ' dgvProdutosTMP refers to the same grid object, not a copy.
        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)
        dgvProdutosTMP = dgvProdutos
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

        'LE CHAVE 567 - LEMBRAR DE ULTIMOS VALORES
        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only the exact text "1" checks the box, and any other value unchecks it. A missing
            ' key leaves the designer's setting.
            If dv.Item(0).Row.Item("Dados").ToString = "1" Then
                chkUltimosValores.Checked = True
            Else
                chkUltimosValores.Checked = False
            End If
        End If

        'LE CHAVE 172
        filtro = "CHAVE = 172"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only the exact text "0" clears the flag. Any other text, including empty, sets it. A
            ' missing key leaves the field unchanged.
            If dv.Item(0).Row.Item("Dados").ToString = "0" Then
                apenasoVendedorPodealteraroDocumento = False
            Else
                apenasoVendedorPodealteraroDocumento = True
            End If
        End If

        'LER CHAVE 617
        filtro = "CHAVE = 617"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Key 617 uses the same insert-then-reload sequence as key 616, with the default
                ' "0".
                Dim tes As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(617, _
                                                                        "BLOQUEAR CLIENTE AUTOMATICAMENTE", _
                                                                        "0", _
                                                                        False)
                If tes = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 617", "BLOQUEAR CLIENTE AUTOMATICAMENTE" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Dim bo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = bo.ObterDadosChave("", "")
                    bo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 617"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' Val returns 0 for non-numeric text, so only a value of 1 enables
                        ' automatic customer blocking. "0", "2" or text all give False.
                        If Val(dv.Item(0).Row.Item("Dados").ToString()) = 1 Then
                            bloquearclienteAutomaticamente = True
                        Else
                            bloquearclienteAutomaticamente = False
                        End If
                    End If
                End If

            Catch ex As IncluirKey_SysExceptions
                bloquearclienteAutomaticamente = False
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Val(dv.Item(0).Row.Item("Dados").ToString()) = 1 Then
                bloquearclienteAutomaticamente = True
            Else
                bloquearclienteAutomaticamente = False
            End If
        End If

        'LER CHAVE 627
        filtro = "CHAVE = 627"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim tes As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(627, _
                                                                        "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", _
                                                                        "0", _
                                                                        False)
                If tes = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627", "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' A newly inserted key means zero days, so the alert program is not started in
                    ' this session.
                    diasAvisoOrcamentoPedidoPendenteConversao = 0
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Negative or non-numeric values fall to 0. For example, "15" gives 15 days and "-3"
            ' gives 0.
            If Val(dv.Item(0).Row.Item("Dados").ToString()) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = Val(dv.Item(0).Row.Item("Dados").ToString())
            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If
        End If

        'Codigo para chamar alerta de conversao
        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            Dim pth As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
            Dim cmdstr As String
            ' The arguments are the database location, the company CGC, the user code and the day
            ' count, separated by spaces. The provider prefix is removed only when it appears in
            ' exactly this uppercase form. Otherwise the whole connection string is passed.
            cmdstr = pth & "\View.Alerta.exe" & _
            " " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & _
            " " & DadosEmpresaLogada.CGC & _
            " " & usuario.CUsuario & " " & _
            diasAvisoOrcamentoPedidoPendenteConversao
            ' Wait is False, so loading continues while the alert program runs minimized without
            ' focus.
            Shell(cmdstr, AppWinStyle.MinimizedNoFocus, False)
        End If

        'LER CHAVE 630
        Dim chv630adicionada As Boolean = False
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            chv630adicionada = False
        Else
            chv630adicionada = True
        End If
        If chv630adicionada = False Then
            _IncluirKey_SysBo = New IncluirKey_SysBo
            ' Unlike the other keys, key 630 is inserted with the default "1" and outside any Try
            ' block. On success the table is reloaded so the lookup below finds the new row.
            Dim tes As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, _
                                                                   "MANTER PADRÃO DA IMPRESSÃO", _
                                                                   "1", _
                                                                   False)
            If tes = False Then
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                manterPadrao = 1
                Dim bo As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = bo.ObterDadosChave("", "")
                bo = Nothing
                GC.Collect()
                dv = New DataView(dtConfigGeral)
            End If
        End If

        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' A value of 1 selects index 1 and hides the form immediately, and 2 selects index 2.
            ' If the key is still missing, for example after a failed insert, index 0 is chosen.
            manterPadrao = Val(dv.Item(0).Row.Item("Dados").ToString())
            If Val(manterPadrao) = 1 Then
                cboManterPadrao.SelectedIndex = 1
                Me.Hide()
            ElseIf Val(manterPadrao) = 2 Then
                cboManterPadrao.SelectedIndex = 2
            End If
        Else
            cboManterPadrao.SelectedIndex = 0
        End If
        ' Whatever key 630 selected above, the combo ends on index 2 and is disabled, so the user
        ' cannot change it.
        cboManterPadrao.SelectedIndex = 2
        cboManterPadrao.Enabled = False

        'ler chave 521
        filtro = "CHAVE = 521"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a value of 1 sets the flag. Any other value leaves it as it was and never
            ' resets it to False.
            If Val(dv.Item(0).Row.Item("Dados").ToString()) = 1 Then
                clienteRamoImobiliario = True
            End If
        End If


        ' The timer is enabled only after every configuration flag above has been set.
        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' On Enter, the first five characters of the text are read as a code. Val stops at the first
    ''' non-digit, so "00123 - NAME" gives 123 and loads that person. A non-numeric prefix shows the
    ''' "select a recipient" message, and an empty field opens the person search for every type.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim kid As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        kid = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(kid, "")
                        ' tm2 is started only after a person code was found and passed to
                        ' RelacaoPessoa.
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(frmPedidoDeVendas.TipoPessoa.Todos)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(frmPedidoDeVendas.TipoPessoa.Todos)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus stays in the field until an internal operation has been loaded into dtCOI.
    ''' </summary>
    Private Sub cboCOi_Leave(sender As Object, e As System.EventArgs) Handles cboCOi.Leave
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If
    End Sub

    Private Sub txtCClifor_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCClifor.Leave
        ' dtPessoa is created when it is Nothing, so the row count check below cannot fail on a
        ' null table.
        If dtPessoa Is Nothing Then
            dtPessoa = New DataTable
        End If
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field empties dtPessoa and resets every indicator icon to its black image with
    ''' Tag "p". The hover and click handlers read this Tag as their state.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCClifor.TextChanged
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
    ''' The same five-character code rule as the recipient field applies here. The code is stored in
    ''' idCoiPadrao before RelacaoCOI is called, and an empty field opens the operation search.
    ''' </summary>
    Private Sub cboCOi_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim kid As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        kid = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        idCoiPadrao = kid
                        RelacaoCOI(kid)
                    Else
                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCOI(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the operation text hides the info icon and clears dtCOI, which makes the Leave
    ''' handler keep focus in the field.
    ''' </summary>
    Private Sub cboCOi_TextChanged(sender As Object, e As System.EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' The tooltip lists one line for each movement flag set on the first row of dtCOI. For
    ''' example, Areceber and Fisico set with Tipo "S" gives "Contas à Receber" and "Saída de
    ''' Estoque FÍSICO". Only Tipo "E" produces the entry wording.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As System.EventArgs) Handles picInfoCoi.MouseHover
        If dtCOI.Rows.Count > 0 Then
            Dim t As String = "A operação interna " + cboCOi.Text + vbNewLine
            t += "Está previamente configurada para movimentar." & vbNewLine
            t += "---------------------------------------------------" & vbNewLine

            If dtCOI.Rows(0).Item("Areceber") Then
                t += "Contas à Receber" & vbNewLine
            End If
            If dtCOI.Rows(0).Item("Apagar") Then
                t += "Contas à Pagar" & vbNewLine
            End If
            If dtCOI.Rows(0).Item("CXV") Then
                t += "Movimento de Caixa" & vbNewLine
            End If
            If dtCOI.Rows(0).Item("Comis") Then
                t += "Comissão" & vbNewLine
            End If
            If dtCOI.Rows(0).Item("Fisico") Then
                t += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbNewLine
            End If
            If dtCOI.Rows(0).Item("Fiscal") Then
                t += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbNewLine
            End If

            t += "---------------------------------------------------"

            ToolTip1.SetToolTip(picInfoCoi, t)
        End If
    End Sub

    ''' <summary>
    ''' The tooltip depends on the Tag. With "p" the person's registered address is used. With "v"
    ''' the billing fields are listed with an invitation to click. With "a" the same fields are
    ''' shown as already selected.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles picEnderecoCobranca.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picEnderecoCobranca.Tag = "p" Then
                Dim t As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picEnderecoCobranca, t)
            End If
            If picEnderecoCobranca.Tag = "v" Then
                ' Hovering in state "v" previews the blue image. MouseLeave puts the green image
                ' back while the Tag is still "v".
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim t As String = "Este Destinatário tem como endereço para correspondência.:" & vbNewLine
                t += vbNewLine
                t += dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                t += vbNewLine
                t += "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbNewLine
                t += "Você precisa clicar AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(picEnderecoCobranca, t)
            End If
            If picEnderecoCobranca.Tag = "a" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim t As String = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbNewLine
                t += vbNewLine
                t += dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                t += dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                t += vbNewLine
                t += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                t += "Clique AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(picEnderecoCobranca, t)
            End If
        Else
            ' With no person loaded, the icon is forced back to state "p" so a later click does
            ' nothing.
            picEnderecoCobranca.Tag = "p"
            Dim t As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picEnderecoCobranca, t)
        End If
    End Sub

    ''' <summary>
    ''' A click switches between "v" and "a" after a confirmation. Only a No result cancels, and any
    ''' other dialog result goes ahead. Clicking in state "p" does nothing.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picEnderecoCobranca.Click
        If picEnderecoCobranca.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim dr As DialogResult = frmModalGlobal.DialogResult
            If dr = DialogResult.No Then
                Me.Select()
                Exit Sub
            End If

            picEnderecoCobranca.Tag = "a"
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        ElseIf picEnderecoCobranca.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim dr As DialogResult = frmModalGlobal.DialogResult
            If dr = DialogResult.No Then
                Me.Select()
                Exit Sub
            End If

            picEnderecoCobranca.Tag = "v"
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If
    End Sub

    ''' <summary>
    ''' Restores the image that matches the Tag, undoing any colour change made while hovering.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picEnderecoCobranca.MouseLeave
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
    ''' With no person loaded, the tooltip keeps its previous text. A Tag of "v" shows the person's
    ''' Obs field, and "p" says there are no observations.
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picObsdoCliente.Tag = "v" Then
                Dim texx As String = "Esta pessoa possui observações em seu cadastro." & vbNewLine
                texx += dtPessoa.Rows(0).Item("Obs").ToString & vbNewLine
                texx += vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, texx)
            End If
            If picObsdoCliente.Tag = "p" Then
                Dim texx As String = "Não Existem Observações para cadastro." & vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, texx)
            End If
        End If

    End Sub


End Class
