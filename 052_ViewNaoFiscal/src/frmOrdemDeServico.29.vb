' Event handlers for a form that lists sales and service documents, opens the selected one and
' reads its startup settings from a configuration table. The Load handler builds the shared
' DataView dv over dtConfigGeral. It reads setting keys one at a time by rewriting RowFilter
' through filtro, and inserts missing keys with defaults. The date-leave and text-changed handlers
' reuse the same dv to read a minimum search length, then re-run a listing routine. cboFiltrar
' chooses that routine: Relaciona for index 1, RelacionaOSAX otherwise; the second tab always uses
' RelacionaOSA. Because dv is only created in Load, every handler that filters it depends on Load
' having run first.
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Fiscal.BLL
Imports ChamaBoleto.BLL
Imports System.Data
Imports System.Data.SqlClient
Imports Loguin.Entidades.LoguinEntidades
Imports System.Threading.Thread
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Security.Permissions
Imports System.ComponentModel.TypeConverter
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

#Region "Eventos"

    Private Sub dgNFProcessos_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick
        ' Skips the header row and the column header (index -1) and the grid's blank new-row
        ' placeholder, so only real document rows are opened.
        If (e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ' Sets the shared searching flag before the document loads; nothing in this handler
            ' resets it.
            blPesquisando = True
            Dim AnoBaseDoc As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc").Value.ToString
            Dim CClifor As Integer = dgNFProcessos.Rows(e.RowIndex).Cells("CClifor").Value.ToString
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            ' The document key from the Doc cell is passed on first, with 0 and False, before the
            ' document data itself is fetched.
            ServicoTecnicoRelacaoPraAddaoForm(AnoBaseDoc, 0, False)

            ' With filter index 1 the document is fetched as a VENDA in the first tab's date range
            ' and shown only if rows come back. Any other index hands the key to the OSA loader
            ' and leaves at once.
            If cboFiltrar.SelectedIndex = 1 Then
                Try

                    dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, AnoBaseDoc, "", "VENDA", "", True)
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()

                Finally
                    ' The Finally clears the business object whether or not the fetch failed,
                    ' which is why a fresh instance is created on every double-click.
                    _ObterDadosDocumento = Nothing
                    GC.Collect()

                End Try

                If dsDadosDocumento.Tables(0).Rows.Count > 0 Then
                    ObterResultadoLinhaSelecionada()
                End If
            Else
                ObterResultadoLinhaSelecionada_OSA(AnoBaseDoc)
                Exit Sub
            End If
        End If


    End Sub

    Private Sub dtInicio1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio1.KeyDown
        ' Key code 13 is Enter, so Enter moves from the start date to the end date and then into
        ' the search text.
        If e.KeyCode = 13 Then dtFim1.Focus()
    End Sub

    Private Sub dtFim1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim1.KeyDown
        If e.KeyCode = 13 Then
            txtParametro1.Focus()
            txtParametro1.SelectAll()
        End If
    End Sub

    Private Sub dtInicio1_Leave(sender As Object, e As EventArgs) Handles dtInicio1.Leave
        ' Leaving the start date refreshes the list with the routine that matches the filter
        ' combo, so a changed date takes effect without pressing a button.
        If cboFiltrar.SelectedIndex = 1 Then
            Relaciona()
        Else
            RelacionaOSAX()
        End If
    End Sub

    Private Sub dtInicio2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio2.KeyDown
        If e.KeyCode = 13 Then dtFim2.Focus()
    End Sub

    Private Sub dtFim2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim2.KeyDown
        If e.KeyCode = 13 Then
            txtParametro2.Focus()
            txtParametro2.SelectAll()
        End If
    End Sub

    Private Sub dtInicio2_Leave(sender As Object, e As EventArgs) Handles dtInicio2.Leave
        RelacionaOSA()
    End Sub

    Private Sub txtParametro1_TextChanged(sender As Object, e As EventArgs) Handles txtParametro1.TextChanged
        Try
            Dim LengthTextInicio As Integer = 0
            ' Key 61 holds the minimum number of typed characters before a search runs. The shared
            ' dv is re-filtered here, replacing whatever filter the last lookup left.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' The Dados text is converted implicitly to Integer. If key 61 is absent the limit
                ' stays 0, so every keystroke searches.
                LengthTextInicio = dv(0).Row("Dados").ToString
            End If
            ' With a limit of 3, typing "ab" does nothing, "abc" searches, and clearing the box
            ' (length 0) also searches so the full list comes back.
            If txtParametro1.Text.Trim.Length >= LengthTextInicio OrElse txtParametro1.Text.Trim.Length = 0 Then
                If cboFiltrar.SelectedIndex = 1 Then
                    Relaciona()
                Else
                    RelacionaOSAX()
                End If
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas",
              "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro1.Text.Trim _
              & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNVend_.KeyDown, txtParametro1.KeyDown
        ' Down arrow hands keyboard focus to the first cell of the result grid so the user can
        ' move through results without the mouse.
        If e.KeyCode = Windows.Forms.Keys.Down Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
    End Sub

    Private Sub txtCriterioS_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCriterioS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            dgServicos.CurrentCell = dgServicos.Rows(0).Cells(0)
            dgServicos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same minimum-length rule as the first search box, but this box always refreshes the second
    ''' listing with RelacionaOSA.
    ''' </summary>
    Private Sub txtParametro2_TextChanged(sender As Object, e As EventArgs) Handles txtParametro2.TextChanged
        Try
            Dim LengthTextInicio As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                LengthTextInicio = dv(0).Row("Dados").ToString
            End If
            If txtParametro2.Text.Trim.Length >= LengthTextInicio OrElse txtParametro2.Text.Trim.Length = 0 Then
                RelacionaOSA()
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas",
              "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro1.Text.Trim _
              & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtParametro2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro2.KeyDown, txtNVend2_.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            gridOSa.CurrentCell = gridOSa.Rows(0).Cells(0)
            gridOSa.Focus()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the tick run only once. The form then stops being
        ' topmost, switches to tab 1 and focuses the search box.
        Timer1.Enabled = False
        Me.TopMost = False
        TabControl1.SelectedIndex = 1
        txtParametro1.Focus()
    End Sub

    ''' <summary>
    ''' Shared by the four search-type option buttons: picking one returns focus to the search text
    ''' with it selected, ready to be retyped.
    ''' </summary>
    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optDoc.Click, optNCli.Click, optCCli.Click, optCOI.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()
    End Sub

    ''' <summary>
    ''' Same key-61 length rule as txtParametro1, applied to this text box and routed through the
    ''' same filter-dependent listing choice.
    ''' </summary>
    Private Sub txtNVend__TextChanged(sender As Object, e As EventArgs) Handles txtNVend_.TextChanged
        Try
            Dim LengthTextInicio As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                LengthTextInicio = dv(0).Row("Dados").ToString
            End If
            If txtNVend_.Text.Trim.Length >= LengthTextInicio OrElse txtNVend_.Text.Trim.Length = 0 Then
                If cboFiltrar.SelectedIndex = 1 Then
                    Relaciona()
                Else
                    RelacionaOSAX()
                End If
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas",
              "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro1.Text.Trim _
              & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same key-61 rule as the other boxes, but it always refreshes the second listing, like
    ''' txtParametro2.
    ''' </summary>
    Private Sub txtNVend2_TextChanged(sender As Object, e As EventArgs) Handles txtNVend2_.TextChanged
        Try
            Dim LengthTextInicio As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                LengthTextInicio = dv(0).Row("Dados").ToString
            End If
            If txtNVend2_.Text.Trim.Length >= LengthTextInicio OrElse txtNVend2_.Text.Trim.Length = 0 Then
                RelacionaOSA()
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas",
              "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro1.Text.Trim _
              & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub frmPedidoDeVendas_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        ' Called with the same executable name that is launched near the end of this handler.
        EliminarProcesso_Windows("view.alerta", True)

        ' The one DataView used for every configuration lookup in this form. Each lookup
        ' overwrites RowFilter, so a lookup reads only the row from its own filter line.
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 616"
        dv.RowFilter = filtro
        ' When key 616 is missing it is inserted with value "0". The whole configuration table is
        ' then reloaded and dv rebuilt, so this lookup and the later ones see the new row.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)
                If Retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616",
                                   "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbCrLf &
                                   "INCLUA MANUALMENTE.", 6, 0)
                    frmModalGlobal.ShowDialog()
                Else
                    Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave(, )
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        umVendedosopodeversuasvendas = dv(0).Row("Dados").ToString
                    End If
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                ' If the insert throws, the setting is forced off before the error is shown.
                umVendedosopodeversuasvendas = False
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try
        Else
            ' The Dados text is assigned as it is and converted implicitly to the field's type.
            umVendedosopodeversuasvendas = dv(0).Row("Dados").ToString
        End If
        bloqueioestoqueminimo = False
        filtro = "CHAVE = 441"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Dim dtRetorno As String = dv(0).Row("Dados").ToString
            ' A string compared with 0 is compared as a number: "0" gives False, and any other
            ' number, such as "2", gives True.
            If dtRetorno = 0 Then
                bloqueioestoqueminimo = False
            Else
                bloqueioestoqueminimo = True
            End If
        End If
        filtro = "CHAVE = 172"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Dim valorChave As String = dv(0).Row("Dados").ToString
            ' A text comparison is used here, so only the exact text "0" turns the option off;
            ' "00" or "1" turn it on.
            If valorChave <> "0" Then
                apenasoVendedorPodealteraroDocumento = True
            Else
                apenasoVendedorPodealteraroDocumento = False
            End If
        End If
        'FAZER MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0
        movimentarestoquemesmoqueachave440seja0 = False
        filtro = "CHAVE = 655"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 655 exists, so its stored text decides the flag through implicit conversion.
            movimentarestoquemesmoqueachave440seja0 = dv(0).Row("Dados").ToString
        Else
            ' When key 655 is missing it is inserted with "0" and the flag stays False. Unlike 616
            ' and 617, the table is not reloaded, so dv only sees the new key on the next load.
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(655, "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO.", "0", False)
                If Retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 655", "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0)
                    frmModalGlobal.ShowDialog()
                Else
                    movimentarestoquemesmoqueachave440seja0 = False
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        filtro = "CHAVE = 617"
        dv.RowFilter = filtro
        ' Key 617 follows the 616 pattern: insert with "0", reload the table, rebuild dv, then
        ' read it.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(617, "BLOQUEAR CLIENTE AUTOMATICAMENTE", "0", False)
                If Retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 617",
                                   "BLOQUEAR CLIENTE AUTOMATICAMENTE" & vbCrLf &
                                   "INCLUA MANUALMENTE.", 6, 0)
                    frmModalGlobal.ShowDialog()
                Else
                    Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave(, )
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    filtro = "CHAVE = 617"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' Val reads the leading number, so only a value equal to 1 turns automatic
                        ' blocking on; "2" or "" leave it off.
                        If Val(dv(0).Row("Dados").ToString) = 1 Then
                            bloquearclienteAutomaticamente = True
                        Else
                            bloquearclienteAutomaticamente = False
                        End If
                    End If
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                bloquearclienteAutomaticamente = False
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try
        Else
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                bloquearclienteAutomaticamente = True
            Else
                bloquearclienteAutomaticamente = False
            End If
        End If
        ' Appends to the label's existing text, so the designer text works as a prefix for the
        ' user name.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim _versao As Version = My.Application.Info.Version
            ' If the logged-in company's data can't be read, the catch still shows the version,
            ' just without the company part.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' Both tabs start on the current month, for example 1st to 31st; the second end date is
        ' derived from dtInicio1, which holds the same first day.
        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)
        dtInicio2.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim2.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        ' Each product grid's rows are copied into a DataTable and a reference to the grid is
        ' kept, before the grids are formatted and cleared below.
        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)
        dgvProdutosTMP = dgvProdutos

        dtProdutosDGVOSa = GetDataTableFromDataGridView(dgProdutosOSa)
        dgvProdutosTMPOSa = dgProdutosOSa

        ' Setting the filter before the listing calls below makes them take the Relaciona branch.
        cboFiltrar.SelectedIndex = 1

        filtro = "CHAVE = 412"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a positive value for key 412 is stored; otherwise bytEstoq_OSA keeps its
            ' previous value.
            If dv(0).Row("Dados").ToString > 0 Then
                bytEstoq_OSA = dv(0).Row("Dados").ToString
            End If
        End If

        fade_in()
        Maximizar()

        PFormataGridViewProdutos()
        PFormataGridViewProdutos2()
        PFormataGridViewP()
        PFormataGridViewServicos()
        PFormataGridViewServicosVeiculo()
        PFormataGridViewdgProdutosOSa()
        PFormataGridViewgridOSa()
        VerificaGridgridServicos()
        VerificaGridgridServicosVeiculos()
        VerificaGrid()
        ' Runs the Clear button's click handler in code, so the form starts in the same empty
        ' state the user gets from that button.
        btnLimpar.PerformClick()
        VerificaDadosDataGridProdutosVenda2()
        VerificaGridgridProdutosOSa()
        VerificaGridgridOSa()
        optDoc.Checked = True
        If cboFiltrar.SelectedIndex = 1 Then
            Relaciona()
        Else
            RelacionaOSAX()
        End If
        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 567 must be exactly "1" to tick the last-values checkbox; any other text unticks
            ' it.
            If dv(0).Row("Dados").ToString = "1" Then
                chkUltimosValores.Checked = True
            Else
                chkUltimosValores.Checked = False
            End If
        End If
        filtro = "CHAVE = 627"
        dv.RowFilter = filtro
        ' Key 627 is the number of days for the pending-conversion alert. A missing key is
        ' inserted with "0", which leaves the alert off for this session.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(627, "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", "0", False)
                If Retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627",
                                   "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbCrLf &
                                   "INCLUA MANUALMENTE.", 6, 0)
                    frmModalGlobal.ShowDialog()
                Else
                    diasAvisoOrcamentoPedidoPendenteConversao = 0
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Val lets a value like "5" give 5 days; zero, negative or non-numeric text disables
            ' the alert.
            If Val(dv(0).Row("Dados").ToString) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = Val(dv(0).Row("Dados").ToString)

            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If
        End If
        ' With alert days above 0, View.Alerta.exe is started from this assembly's folder. It gets
        ' the connection string without its Jet provider prefix, the company CGC, the user code
        ' and the day count as space-separated arguments.
        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            Dim cmdLinha = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\View.Alerta.exe " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & DadosEmpresaLogada.CGC & " " & usuario.CUsuario & " " & diasAvisoOrcamentoPedidoPendenteConversao
            ' Runs minimized without taking focus; Wait is False, so loading goes on without
            ' waiting for the alert program.
            Call Shell(cmdLinha,
                       AppWinStyle.MinimizedNoFocus, False)

        End If

        ' Loads technical services for today only: the same instant is both start and end.
        relacionaServicosTecnico(System.DateTime.Now, System.DateTime.Now)

        Dim TemChaveConfig630 As Boolean = False
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        ' Only the presence of key 630 is checked here; its stored value is never read in this
        ' handler.
        If dv.Count = 0 Then
            TemChaveConfig630 = False
        Else
            TemChaveConfig630 = True
        End If

        If TemChaveConfig630 = False Then
            _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            ' A missing key 630 is created with "1" and manterPadrao set to 1, then the
            ' configuration table and dv are rebuilt. This insert has no Try, unlike the earlier
            ' ones.
            Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
            If Retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630",
                               "MANTER PADRÃO DA IMPRESSÃO" & vbCrLf &
                               "INCLUA MANUALMENTE.", 6, 0)
                frmModalGlobal.ShowDialog()
            Else
                manterPadrao = 1
                Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave(, )
                _ObterValorChaveConfigBo = Nothing
                GC.Collect()
                dv = New DataView(dtConfigGeral)
            End If
        End If

        ' Whatever key 630 says, the print combo is fixed at index 2 and locked.
        cboManterPadrao.SelectedIndex = 2
        cboManterPadrao.Enabled = False
        ' tm1 is switched on last, after all settings, grids and listings are ready.
        tm1.Enabled = True
    End Sub

    Private Sub txtCClifor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        ' Enter confirms the client code. An empty box opens the person search for all person
        ' types instead.
        If e.KeyCode = 13 Then
            Dim CClifor As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    ' Only the first five characters count, and Val stops at the first non-digit:
                    ' "00042ABC" gives "00042", so client 42 is loaded and tm2 started.
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        CClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(CClifor, "")
                        tm2.Enabled = True
                    Else
                        ' When those five characters give no positive number, the user is asked to
                        ' select a recipient.
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.",
                               "Selecione antes um Destinatário.",
                               6, 0)
                            frmModalGlobal.ShowDialog()
                        End If

                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                       ex.Message,
                       2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Todos)
            End If

        End If
    End Sub
    Private Sub cboCOi_Leave(sender As Object, e As EventArgs) Handles cboCOi.Leave

        ' Focus is sent back to the combo while no operation rows are loaded in dtCOI, so the user
        ' cannot leave it empty.
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If

    End Sub

    Private Sub txtCClifor_Leave(sender As Object, e As EventArgs) Handles txtCClifor.Leave
        ' A table is created if none exists, so the row count check below works before any person
        ' has been looked up.
        If dtPessoa Is Nothing Then
            dtPessoa = New DataTable
        End If
        ' Focus is held in the client box until a person has been loaded into dtPessoa.
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub
#End Region


End Class
