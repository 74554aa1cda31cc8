' Sets up and drives a Windows Forms sales-quote screen. On load it reads configuration keys from
' the shared table dtConfigGeral through the DataView dv, filtering one key at a time on CHAVE and
' reading its Dados column. When a key is absent it inserts it with a default and reloads the
' table. The remaining handlers handle the customer and internal-operation entry fields. They also
' drive a set of status icons whose Tag value ("p", "v", "a", "vv") selects the icon image and the
' tooltip text shown on hover, and clearing the customer field resets every icon to its "p" state.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Data.SqlTypes
Imports System.IO
Imports System.Data.SqlClient
Imports Extencoes_Solar.Solar.Extencao
Imports System.Reflection
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports Key.DTO
Imports System.Drawing.SystemIcons
Imports Extencoes_Solar
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Loguin.BLL
Imports View.Alterar
Imports View.Fiscal
Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Load runs its steps in a fixed order: config keys 616, 567, 172, 627 and 630 are resolved in
    ''' turn, and the grids are formatted before the clear button runs. Key 627 may launch an
    ''' external alert program, and key 630 decides the print-mode combo and whether the form hides
    ''' itself.
    ''' </summary>
    Private Sub frmOrcamentoDeVendas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the Windows Forms check that raises an exception when a control is touched
        ' from a thread other than the one that created it, so later code on other threads can
        ' update controls here without that exception.
        Control.CheckForIllegalCrossThreadCalls = False
        Me.ChecarPermissaoUsuarioModulo()
        ' Receives the name view.alerta with True, the same helper executable that this method may
        ' launch further down when key 627 is positive.
        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.EliminarProcesso_Windows("view.alerta", True)
        'Verificar se está flegada a configuração para permitir que o Vendedor só pode ver as suas Vendas
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 616"
        Dim rtn As Boolean = False
        dv.RowFilter = filtro
        ' Key 616 is missing: it is inserted with default "0", and on success the whole
        ' configuration table is reloaded so the new row can be read back.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                rtn = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)
                If rtn = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616", "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Else
                    Dim bo As New ObterValorChaveConfigBo()
                    dtConfigGeral = New DataTable
                    ' Replaces dtConfigGeral entirely, so dv must be rebuilt on the new table
                    ' before filtering, which the next lines do.
                    dtConfigGeral = bo.ObterDadosChave("", "")
                    bo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString

                End If

            Catch x As IncluirKey_SysExceptions
                ' On an insert exception the flag falls back to False and the error is shown, so
                ' loading continues instead of aborting.
                umVendedosopodeversuasvendas = False
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", x.Message, 2, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Key 616 already exists, so its Dados text is stored directly in the flag.
            umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString
        End If
        ' Appends the user name to the label's existing text rather than replacing it.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim v As Version = My.Application.Info.Version
            ' The version comes from the executing assembly, followed by the logged company's CGC
            ' and Fant fields.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - " & "CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            ' If building the full caption throws, the label shows only the assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        ' The end date is computed from the start value just assigned, so these two lines must
        ' stay in this order.
        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        ' Snapshots the product grid into a DataTable before the formatting calls below change it,
        ' and keeps a second reference to the same grid control in dgvProdutosTMP.
        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)
        dgvProdutosTMP = dgvProdutos
        PFormataGridViewProdutos()
        PFormataGridViewProdutos2()
        PFormataGridViewP()
        VerificaGrid()
        ' Fires the clear button's Click handler so the form starts from the same state as a
        ' manual clear.
        btnLimpar.PerformClick()

        VerificaDadosDataGridProdutosVenda2()
        fade_in()
        Maximizar()
        optDoc.Checked = True
        Relaciona()

        ' Reuses dv for key 567: only the exact text "1" ticks the checkbox, any other value
        ' unticks it, and a missing key leaves the checkbox as designed.
        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If dv.Item(0).Row("Dados").ToString = "1" Then
                chkUltimosValores.Checked = True
            Else
                chkUltimosValores.Checked = False
            End If
        End If
        'Somente o Vendedor do Documento pode Alterá-lo
        filtro = "CHAVE = 172"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Any Dados value other than "0" (including "" or "2") restricts editing to the
            ' document's salesperson; if key 172 is absent the flag keeps its previous value.
            If dv.Item(0).Row("Dados").ToString <> "0" Then
                apenasoVendedorPodealteraroDocumento = True
            Else
                apenasoVendedorPodealteraroDocumento = False
            End If
        End If

        'Chave 627
        filtro = "CHAVE = 627"
        dv.RowFilter = filtro
        ' Key 627 is missing: it is inserted with "0" and the warning period is set to 0, which
        ' disables the alert launch below; the table is not reloaded here.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                rtn = _IncluirKey_SysBo.IncluirKey_SysBo(627, "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", "0", False)
                If rtn = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627", "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                Else
                    diasAvisoOrcamentoPedidoPendenteConversao = 0
                End If

            Catch x As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", x.Message, 2, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Val reads the leading number of the text, for example "15" gives 15 and "abc" gives
            ' 0, so non-numeric or negative values both end up as 0.
            If Val(dv.Item(0).Row("Dados").ToString) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = Val(dv.Item(0).Row("Dados").ToString)
            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If
        End If
        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            ' Builds a command line of the form <assembly folder>\View.Alerta.exe <connection
            ' text> <CGC> <user code> <days>, with the connection text reduced by removing the Jet
            ' provider prefix; Replace is case-sensitive, so only that exact upper-case prefix is
            ' stripped.
            Dim NomeExeInfo2 As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\View.Alerta.exe " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & DadosEmpresaLogada.CGC & " " & usuario.CUsuario & " " & diasAvisoOrcamentoPedidoPendenteConversao
            ' Launches the alert program minimized without taking focus; Wait is False, so Load
            ' continues immediately without waiting for it.
            Shell(NomeExeInfo2, AppWinStyle.MinimizedNoFocus, False, -1)
        End If

        ' Starts timer tm1 only after the configuration values above have been resolved.
        tm1.Enabled = True

        'Chave de manterPadrao
        Dim jaTem2 As Boolean = False
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            jaTem2 = False
        Else
            jaTem2 = True
        End If
        ' Key 630 is missing: it is inserted with "1", manterPadrao is set to 1, and the table is
        ' reloaded and dv rebuilt so the lookup below finds the new row.
        If jaTem2 = False Then
            _IncluirKey_SysBo = New IncluirKey_SysBo
            rtn = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
            If rtn = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
            Else
                manterPadrao = 1
                Dim bo As New ObterValorChaveConfigBo()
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
            ' Maps key 630 onto the combo: 1 selects index 1 and hides the form, 2 selects index
            ' 2, any other value leaves the combo unchanged, and a missing key selects index 0.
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
        ' Whatever the branch above chose, the combo ends at index 2 and is then disabled, so the
        ' user cannot change it on this screen.
        cboManterPadrao.SelectedIndex = 2
        cboManterPadrao.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 to key 567 from the checkbox state, raises an exception when the update
    ''' reports failure, and otherwise reloads dtConfigGeral so later lookups see the new value.
    ''' </summary>
    Private Sub chkUltimosValores_Click(sender As Object, e As EventArgs) Handles chkUltimosValores.Click
        Dim bo As New AlterarValorKey_SysBo
        Dim rtn As Boolean = bo.AlterarValorKey_Sys(IIf(chkUltimosValores.Checked = True, 1, 0), "567")
        If rtn = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim bo2 As New ObterValorChaveConfigBo()
        dtConfigGeral = New DataTable
        dtConfigGeral = bo2.ObterDadosChave("", "")
        bo2 = Nothing
        bo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' On Enter, a Tag of "s" with non-empty text just enables tm2 and skips the lookup. Otherwise
    ''' the first five characters of the text are read as a person code, for example "00345 -
    ''' CLIENTE" gives 345, which is loaded through RelacaoPessoa before tm2 starts.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim idPessoa As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                If txtCClifor.Tag Is "s" Then
                    tm2.Enabled = True
                    Exit Sub
                End If
            End If
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        idPessoa = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(idPessoa, "")
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
                        Else
                            ' Reached when the first five characters do not give a positive
                            ' number, so the user is told to pick a recipient first.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6, 0, "", "", False, False, "")
                            Call frmModalGlobal.ShowDialog()

                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty field opens the person search instead of showing an error.
                Call ChamaFormPesquisaPessoa(TipoPessoa.Todos, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends focus back to the combo while no internal operation is loaded, so the user cannot
    ''' leave it empty; clearing the combo's text empties dtCOI, which triggers this.
    ''' </summary>
    Private Sub cboCOi_Leave(sender As Object, e As EventArgs) Handles cboCOi.Leave
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the customer field until a person row is loaded, unless the Tag is "s"; the
    ''' null guard lets this run before any person has been loaded.
    ''' </summary>
    Private Sub txtCClifor_Leave(sender As Object, e As EventArgs) Handles txtCClifor.Leave
        If dtPessoa Is Nothing Then
            dtPessoa = New DataTable
        End If
        If txtCClifor.Tag Is "s" Then
            Exit Sub
        End If
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the customer text discards the loaded person and resets every status icon to its
    ''' black image with Tag "p", the state the hover handlers treat as having no information.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged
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
    ''' Same Enter logic as the customer field: "00012 - VENDA" gives 12, which is kept in
    ''' idCoiPadrao and loaded through RelacaoCOI, while an empty combo opens the operation search.
    ''' </summary>
    Private Sub cboCOi_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim idPessoa As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        idPessoa = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        idCoiPadrao = idPessoa
                        RelacaoCOI(idPessoa, "")
                    Else
                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0, "", "", False, False, "")
                            Call frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    Call frmModalGlobal.ShowDialog()
                End Try
            Else
                Call ChamaFormPesquisaCOI(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty combo hides the info icon and replaces dtCOI with an empty table, which makes the
    ''' Leave handler hold focus here.
    ''' </summary>
    Private Sub cboCOi_TextChanged(sender As Object, e As EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Builds the tooltip from the boolean flags of the first dtCOI row, adding one line per
    ''' movement the operation performs. For the two stock lines, Tipo "E" reads as an entry, and
    ''' any other Tipo reads as an exit.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover

        If dtCOI.Rows.Count > 0 Then
            Dim mensagem As String = "A operação interna " & cboCOi.Text & vbNewLine
            mensagem &= "Está previamente configurada para movimentar." & vbNewLine
            mensagem &= "---------------------------------------------------" & vbNewLine
            If CBool(dtCOI.Rows(0).Item("Areceber")) Then
                mensagem &= "Contas à Receber" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0).Item("Apagar")) Then
                mensagem &= "Contas à Pagar" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0).Item("CXV")) Then
                mensagem &= "Movimento de Caixa" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0).Item("Comis")) Then
                mensagem &= "Comissão" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                mensagem += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbNewLine
            End If
            If CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                mensagem += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbNewLine
            End If
            mensagem &= "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, mensagem)
        End If

    End Sub

    ''' <summary>
    ''' The Tag encodes the billing-address state: "p" means the registration address is used, "v"
    ''' means an alternate billing address exists but is not chosen, and "a" means the alternate
    ''' address is chosen. Hovering over "v" or "a" switches the image to blue and lists the EndCob,
    ''' BairCob, CidCob/UFCob, CepCob and FoneCob fields of the first person row.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picEnderecoCobranca.Tag = "p" Then
                Dim Mensagem As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picEnderecoCobranca, Mensagem)
            End If
            If picEnderecoCobranca.Tag = "v" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim Mensagem As String = "Este Destinatário tem como endereço para correspondência.:" & vbNewLine
                Mensagem &= vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                Mensagem &= vbNewLine
                Mensagem &= "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbNewLine
                Mensagem &= "Você precisa clicar AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(picEnderecoCobranca, Mensagem)
            End If
            If picEnderecoCobranca.Tag = "a" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim Mensagem As String = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbNewLine
                Mensagem &= vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                Mensagem &= vbNewLine
                Mensagem &= "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                Mensagem &= "Clique AQUI !!!" & vbNewLine
                ToolTip1.SetToolTip(picEnderecoCobranca, Mensagem)
            End If
        Else
            ' With no person loaded, the icon is forced back to "p" so a later click does nothing.
            picEnderecoCobranca.Tag = "p"
            Dim Mensagem As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picEnderecoCobranca, Mensagem)
        End If

    End Sub

    ''' <summary>
    ''' Toggles between "v" and "a" after confirmation: "v" becomes "a" with a blue image, and "a"
    ''' becomes "v" with a green image. Only an explicit No from the dialog cancels, and a Tag of
    ''' "p" does nothing.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(sender As Object, e As EventArgs) Handles picEnderecoCobranca.Click
        If picEnderecoCobranca.Tag = "v" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
            Call frmModalGlobal.ShowDialog()
            Dim result As DialogResult = frmModalGlobal.DialogResult
            If result = Windows.Forms.DialogResult.No Then
                MyBase.Select()
                Exit Sub
            Else
                picEnderecoCobranca.Tag = "a"
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
            End If
        Else
            If picEnderecoCobranca.Tag = "a" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
                Dim result As DialogResult = frmModalGlobal.DialogResult
                If result = Windows.Forms.DialogResult.No Then
                    MyBase.Select()
                    Exit Sub
                Else
                    picEnderecoCobranca.Tag = "v"
                    picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the image matching the Tag when the mouse leaves, undoing the blue preview that
    ''' hovering sets for "v".
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseLeave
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
    ''' "v" shows the person's Obs column in the tooltip, and "p" reports that there are no
    ''' observations.
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(sender As Object, e As EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picObsdoCliente.Tag = "v" Then
                Dim Mensagem As String = "Esta pessoa possui observações em seu cadastro." & vbNewLine
                Mensagem &= dtPessoa.Rows(0).Item("Obs").ToString & vbNewLine
                Mensagem &= vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, Mensagem)
            End If
            If picObsdoCliente.Tag = "p" Then
                Dim Mensagem As String = "Não Existem Observações para cadastro." & vbNewLine
                ToolTip1.SetToolTip(picObsdoCliente, Mensagem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Here the active state is "vv", not "v": the FatuAcimaDE value is converted with CDbl and
    ''' shown with two decimal places in the current culture's number format.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(sender As Object, e As EventArgs) Handles picFaturarAcima.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picFaturarAcima.Tag = "vv" Then
                Dim Mensagem As String = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbNewLine
                Mensagem &= "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbNewLine
                Mensagem &= FormatNumber(CDbl(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString), 2) & vbNewLine
                Mensagem &= vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, Mensagem)
            End If
            If picFaturarAcima.Tag = "p" Then
                Dim Mensagem As String = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, Mensagem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For this icon "vv" means the registration is blocked, "v" means it is in order, and "p"
    ''' means no status is defined; nothing is shown when no person is loaded.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As EventArgs) Handles picStatus.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picStatus.Tag = "vv" Then
                Dim Mensagem As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                Mensagem &= "Este cadastro Encontra-se BLOQUEADO." & vbNewLine
                Mensagem &= "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbNewLine
                Mensagem &= "que trata dados da Observação do Cadastro." & vbNewLine
                Mensagem &= vbNewLine
                ToolTip1.SetToolTip(picStatus, Mensagem)
            End If
            If picStatus.Tag = "p" Then
                Dim Mensagem As String = "Não há indicação de Status definido." & vbNewLine
                ToolTip1.SetToolTip(picStatus, Mensagem)
            End If
            If picStatus.Tag = "v" Then
                Dim Mensagem As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                Mensagem &= "Este cadastro Encontra-se OK." & vbNewLine
                Mensagem &= "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbNewLine
                Mensagem &= "Esta é uma boa prática de Negócio." & vbNewLine
                Mensagem &= vbNewLine
                ToolTip1.SetToolTip(picStatus, Mensagem)
            End If
        End If

    End Sub


End Class
