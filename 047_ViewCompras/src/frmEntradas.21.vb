' Runs the purchase-entry screen. On load it prepares the grids, filters, environment labels and
' an empty attachment table, then a one-shot timer fills the entry list once loading has finished.
' Enter-key handlers move focus between filter fields and resolve a supplier before reloading the
' list. btnNovo works in two states held in its Tag: "nao" opens frmNovaEntrada, takes its XML
' file or note data and rejects duplicate documents, while "sim" saves through AdicionarENTRADA
' and its follow-up steps. Short timers such as tm2 take over focus handling after a dialog
' closes, and double-clicking the environment label switches AmbienteCodigo and writes a log
' entry.
Imports System.Runtime.InteropServices
Imports System.IO
Imports Solar.Core.Solar.Reporte
Imports Compras.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports System.Xml.Serialization

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    Private Sub frmEntradas_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        fade_in()
        Me.Maximizar()
        cboFiltrarPor.SelectedIndex = 0
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim ssVersao As Version = My.Application.Info.Version

            ' The label shows the assembly version plus the logged company's CGC and Fant; if
            ' reading the company data throws, the Catch writes the version alone.
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ssVersao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' The permission check runs before any grid is formatted or loaded, and dv is built over
        ' dtConfigGeral before the filters are cleared.
        ChecarPermissaoUsuarioModulo()
        dv = New DataView(dtConfigGeral)
        LimpaFiltros()
        PFormataGridView()
        VerificaDadosGridView()
        PFormataGridViewProdutos()
        VerificaDadosGridViewProdutos()
        PFormataGridViewScanner()
        VerificaDadosGridViewScanner()
        PFormataGridViewFrete()
        VerificaDadosGridViewFrete()
        VerificaDadosGridViewProdutos2()
        PFormataGridViewProdutos2()

        ' Only administrators can tick chkFinanceiro.
        If usuario.Admin Then
            chkFinanceiro.Enabled = True
        Else
            chkFinanceiro.Enabled = False
        End If

        ' Entries are not loaded during Load itself; Timer1 fires once later, switches itself off
        ' and runs CarregarEntradas.
        Timer1.Enabled = True


        ' dtProdutosDGV takes a DataTable built from the product grid's current layout.
        ' dgvProdutosTMP keeps a reference to the same grid object, so btnNovo can put dgvProdutos
        ' back after rebinding it.
        dtProdutosDGV = Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)
        dgvProdutosTMP = dgvProdutos
        ' A missing configuration table only brings up a warning and loading goes on. The next Try
        ' then fails on the Nothing table and silently leaves both labels with their designer
        ' text.
        If dt_uninfeEmpresaSelecionada Is Nothing Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Configurações", "Não conseguimos coletar dados de Configurações iniciais." & controlChars.NewLine & _
                "Informe ao Suporte.")

            frmModalGlobal.ShowDialog()
        End If

        Try
            If dt_uninfeEmpresaSelecionada.Rows.Count > 0 Then
                ' Codes 1 to 4 map to the emission-mode caption; any other value leaves
                ' lblTipoEmissao unchanged.
                Select Case dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString
                    Case "1"
                        lblTipoEmissao.Text = "Emissão: 1-Normal"
                    Case "2"
                        lblTipoEmissao.Text = "Emissão: 2-Contingência FS"
                    Case "3"
                        lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
                    Case "4"
                        lblTipoEmissao.Text = "Emissão: 4-Contingência DPEC"
                End Select


                ' Only "1" counts as production; every other value, an empty one included, is
                ' shown as homologação.
                If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                    lblAmbiente.Text = "Ambiente: 1-Produção"
                Else
                    lblAmbiente.Text = "Ambiente: 2-Homologação"
                End If
            End If
        Catch ex As Exception

        End Try

        ' dtAnexo starts empty with seven columns, all String except DMovAnexos, which is typed
        ' Date.
        Dim dta As New DataTable
        dta.Columns.Add("Nota", GetType(String))
        dta.Columns.Add("DOCAnexos", GetType(String))
        dta.Columns.Add("CliforAnexo", GetType(String))
        dta.Columns.Add("Origem", GetType(String))
        dta.Columns.Add("DMovAnexos", GetType(Date))
        dta.Columns.Add("TipoAnexo", GetType(String))
        dta.Columns.Add("Caminho", GetType(String))
        dtAnexo = dta

        TodasCST()
        TodasCFOP()

        Dim oBo As New GENERIC.BLL.AlterarTabelaBo
        Try
            oBo = New GENERIC.BLL.AlterarTabelaBo
            ' The NUM_DA column of ENTRADA is widened to Text(200) on every load. Only
            ' AlterarTabelaExceptions is swallowed; any other exception type leaves the Load
            ' handler.
            Dim sql As String = "ALTER TABLE ENTRADA ALTER COLUMN  NUM_DA Text(200) "
            oBo.AlterarTabela(sql, False, "NUM_DA", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions
            'não apresenta erros 
        Finally
            oBo = Nothing
            GC.Collect()
        End Try


    End Sub

    ''' <summary>
    ''' Enter moves focus forward within each pair of date filters: dtInicio to dtFim to txtNNF,
    ''' dtInicioAnexo to dtFimAnexo to Button2, and dtInicioFrete to dtFinFrete to txtCriterio.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub dtFim_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNNF.Focus()
        End If
    End Sub

    Private Sub dtInicioAnexo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicioAnexo.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFimAnexo.Focus()
        End If
    End Sub

    Private Sub dtFimAnexo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFimAnexo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button2.Focus()
        End If
    End Sub

    Private Sub dtInicioFrete_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicioFrete.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFinFrete.Focus()
        End If
    End Sub

    Private Sub dtFinFrete_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFinFrete.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCriterio.Focus()
        End If
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        LimpaFiltros()
        ' The selected tab's TabIndex tells LimparControles which controls to reset, and tm1 is
        ' switched back on afterwards.
        LimparControles(True, TabEntradas.SelectedTab.TabIndex)
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' On Enter the supplier is resolved from the first five characters. For "00012-ACME", Left
    ''' gives "00012", Val gives 12 and DadosPessoaRapido looks that code up. A blank box, or text
    ''' whose prefix is zero or not a number, opens the person search form instead.
    ''' </summary>
    Private Sub txtCCLiforNF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCLiforNF.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim iCCLifor As Integer = 0
                If txtCCLiforNF.Text.Trim <> "" Then
                    Try
                        If Val(Solar.Extencao.ExtencaoSolar.Left(txtCCLiforNF.Text.Trim, 5)) > 0 Then
                            iCCLifor = Val(Solar.Extencao.ExtencaoSolar.Left(txtCCLiforNF.Text.Trim, 5))
                            DadosPessoaRapido(iCCLifor, "", "", "", "")
                            If dtPessoa.Rows.Count > 0 Then
                                ' The box is rewritten as the zero-filled code, a dash and the
                                ' name, so a later Enter parses the same code again. When no
                                ' person is found, the box is cleared.
                                Me.txtCCLiforNF.Text = Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                txtNNF.Focus()
                                CarregarEntradas(0, False, "", "", 0, False, "")
                            Else
                                Me.txtCCLiforNF.Text = ""
                            End If
                        Else
                            If Val(Solar.Extencao.ExtencaoSolar.Left(txtCCLiforNF.Text.Trim, 5)) <= 0 Then
                                ChamaFormPesquisaPessoa()

                                If dtPessoa.Rows.Count > 0 Then
                                    Me.txtCCLiforNF.Text = Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                                    txtNNF.Focus()
                                    CarregarEntradas(0, False, "", "", 0, False, "")
                                Else
                                    Me.txtCCLiforNF.Text = ""
                                End If
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.MessageIcon.iconError)
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaPessoa()

                    If dtPessoa.Rows.Count > 0 Then
                        Me.txtCCLiforNF.Text = Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString.Trim
                        txtNNF.Focus()
                        CarregarEntradas(0, False, "", "", 0, False, "")
                    Else
                        Me.txtCCLiforNF.Text = ""
                    End If
                End If
                ' Enter is marked as handled so the key is not processed further; any exception
                ' outside the inner Try is ignored.
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Leaving the end date reloads the entry list with the new period.
    ''' </summary>
    Private Sub dtFim_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFim.Leave
        CarregarEntradas(0, False, "", "", 0, False, "")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Timer1 is disabled first so the tick runs only once.
        Timer1.Enabled = False
        dtInicio.Focus()
        CarregarEntradas(0, False, "", "", 0, False, "")

    End Sub

    Private Sub btnLimparCX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparCX.Click
        LimpaFiltros()
    End Sub
    Private Sub SolarUIButtonRodape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape3.Click

        ' Choosing No keeps the product data and lets tm2 restore focus; choosing Yes clears the
        ' product fields and starts Timer3.
        frmModalGlobal = New Solar.Core.MetroMessageBox("Você tem Opção.", "Deseja limpar os dados do produto excluido da tela ?", _
               Solar.Core.MetroMessageBox.DialogButtonActivate.iconButtonYesNo)
        frmModalGlobal.ShowDialog()

        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            Me.tm2.Enabled = True
            MyBase.Select()
            Return
        End If

        LimpaCamposProduto()

        Timer3.Enabled = True

    End Sub
    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        ' tm2 is one-shot. It re-enables the product code and reference boxes and, in save mode,
        ' switches from tab 0 to tab 1.
        tm2.Enabled = False
        Me.txtCProd.Enabled = True
        Me.txtRef.Enabled = True
        If btnNovo.Tag Is "sim" Then
            If TabEntradas.SelectedIndex = 0 Then
                TabEntradas.SelectedIndex = 1
            End If
        End If

        ' Focus goes to the first missing piece: the operation combo when dtCOI has no rows, then
        ' the supplier box when no person is loaded, otherwise FocoNoCampo.
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
            txtCClifor.SelectAll()
        Else
            ' dtPessoa is created empty if it is Nothing so the row count can be read.
            If dtPessoa Is Nothing Then dtPessoa = New DataTable
            If dtPessoa.Rows.Count = 0 Then
                txtCClifor.Focus()
                txtCClifor.SelectAll()
            Else
                FocoNoCampo()
            End If

        End If
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        ' Permis02 in the first permission row controls both steps of the button, starting an
        ' entry and saving it.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!")
            frmModalGlobal.ShowDialog()
        Else
            Dim bNFe As Boolean = False
            ' Tag "nao" is the idle state. The click clears tab 1, switches the button to "Salvar"
            ' and Tag "sim", and the dialog is opened next.
            If btnNovo.Tag = "nao" Then

                LimparControles(True, 1)
                btnNovo.Tag = "sim"
                TabDados.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
                Me.TopMost = False
                If TabEntradas.SelectedIndex <> 1 Then
                    TabEntradas.SelectedIndex = 1
                    btnNovo.Enabled = False
                End If

                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oForm = New frmNovaEntrada


                frmNovaEntrada.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                ' The dialog receives the configuration, uninfe paths, permissions, user, company
                ' and connection before it is shown, because it works from these values.
                oForm.dtConfigGeral = dtConfigGeral
                oForm._pathApp = _pathApp
                oForm.executavelUninfe = executavelUninfe
                oForm.permissaoUsuario = permissaoUsuario
                oForm.usuario = usuario
                oForm.DadosEmpresaLogada = DadosEmpresaLogada
                oForm.LinhaConexao = LinhaConexao

                oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

                oForm.ShowInTaskbar = True
                Wait.BLL.Wait.Close()

                ' ShowDialog blocks until frmNovaEntrada closes; everything after it reads results
                ' from oForm's fields.
                oForm.ShowDialog()

                ' The product grid is reset: the snapshot table is emptied, the binding is dropped
                ' and the original grid reference is restored. Rows.Clear can throw while rows are
                ' still bound, so its error is ignored.
                dtProdutosDGV.Clear()
                dgvProdutos.DataSource = Nothing
                dgvProdutos = dgvProdutosTMP

                Try
                    dgvProdutos.Rows.Clear()
                Catch ex As Exception
                    'não apresenta erros
                End Try

                dgvProdutos.Refresh()

                Dim xInt As Integer
                Dim xnumChaveNfe As String

                xInt = 0
                xnumChaveNfe = ""
                Try
                    ' If the dialog's key box cannot be read, the key stays empty.
                    xnumChaveNfe = oForm.txtChave.Text.Trim

                Catch ex As Exception
                End Try

                ' bNFe becomes True only for a key that is present but fails ValidaChavenfe; an
                ' empty key leaves it False.
                If xnumChaveNfe.Trim = "" = False Then
                    If Solar.Extencao.ExtencaoSolar.ValidaChavenfe(xnumChaveNfe.Trim) = False Then
                        bNFe = True
                    End If
                End If

                ' The XML path is taken only when the key is valid or empty and the dialog's
                ' sCaminProt names an existing file. ImportaNfe fills dtProdutosDGV, which is then
                ' bound to the grid.
                If bNFe = False AndAlso oForm.sCaminProt.Trim() = "" = False AndAlso File.Exists(oForm.sCaminProt) Then
                    ImportaNfe(oForm.sCaminProt.Trim())
                    dgvProdutos.DataSource = dtProdutosDGV

                    dtEmis.CustomFormat = "dd/MM/yyyy"
                    ' The emission date comes from the imported ide.dhEmi, cut to a short date,
                    ' and the movement date is set to today.
                    dtEmis.Value = FormatDateTime(CDate(iNFe.infNFe.ide.dhEmi.ToString()), DateFormat.ShortDate)
                    dtEmis.Refresh()
                    dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    If txtCClifor.Text.Trim() <> "" AndAlso txtDoc.Text.Trim <> "" Then
                        Dim sCOI As String
                        Try
                            ' The operation code is the first two characters of cboTipo. A numeric
                            ' prefix is converted to an integer and zero-filled back to two
                            ' digits, for example "07" becomes 7 and then "07". A non-numeric
                            ' prefix is passed on as it is.
                            sCOI = CStr(CInt(Solar.Extencao.ExtencaoSolar.Left(cboTipo.Text, 2)))
                        Catch ex As Exception
                            sCOI = Solar.Extencao.ExtencaoSolar.Left(cboTipo.Text, 2)
                        End Try

                        If IsNumeric(sCOI) Then
                            sCOI = Solar.Extencao.ExtencaoSolar.ZeroFill(sCOI.ToString(), 2)
                        End If

                        ' Duplicate check: entries with the same document, series, supplier code
                        ' and operation code are loaded into dtEntradas, and any row found aborts
                        ' the new entry after clearing the screen.
                        CarregarEntradas(0, True, txtDoc.Text.Trim, txtSerie.Text.Trim, Val(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, sCOI)

                        If dtEntradas.Rows.Count > 0 Then

                            frmModalGlobal = New Solar.Core.MetroMessageBox("Documento já Lançado", "Já existe uma nota fiscal lançada no sistema com este mesmo número e série para o fornecedor selecionado." & vbNewLine & _
                                "Não iremos prosseguir.")
                            frmModalGlobal.ShowDialog()
                            btnLimpar_Click(Nothing, Nothing)
                            dtEntradas = Nothing
                            dtEntradas = New DataTable
                            Exit Sub
                        End If
                    End If
                    ' dtEntradas is replaced with an empty table so the duplicate-check rows do
                    ' not remain in the entry list data.
                    dtEntradas = Nothing
                    dtEntradas = New DataTable
                Else
                    ' Without an importable file, the note number, series and key are copied from
                    ' the dialog. An empty note number cancels the whole entry through btnLimpar.
                    If oForm.txtNota.Text.Trim <> "" Then
                        txtDoc.Text = oForm.txtNota.Text.Trim
                        txtSerie.Text = oForm.txtSerie.Text.Trim
                        sChaveNfe = oForm.txtChave.Text.Trim
                        txtChaveEditar.Text = sChaveNfe.Trim
                        If txtCClifor.Text.Trim() <> "" AndAlso txtDoc.Text.Trim <> "" Then
                            Dim sCOI As String
                            Try
                                sCOI = CStr(CInt(Solar.Extencao.ExtencaoSolar.Left(cboTipo.Text, 2)))
                            Catch ex As Exception
                                sCOI = Solar.Extencao.ExtencaoSolar.Left(cboTipo.Text, 2)
                            End Try

                            If IsNumeric(sCOI) Then
                                sCOI = Solar.Extencao.ExtencaoSolar.ZeroFill(sCOI.ToString(), 2)
                            End If

                            CarregarEntradas(0, True, txtDoc.Text.Trim, txtSerie.Text.Trim, Val(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, sCOI)


                            If dtEntradas.Rows.Count > 0 Then

                                frmModalGlobal = New Solar.Core.MetroMessageBox("Documento já Lançado", "Já existe uma nota fiscal lançada no sistema com este mesmo número e série para o fornecedor selecionado." & vbNewLine & _
                                  "Não iremos prosseguir.")
                                frmModalGlobal.ShowDialog()
                                btnLimpar_Click(Nothing, Nothing)
                                dtEntradas = Nothing
                                dtEntradas = New DataTable
                                Exit Sub
                            End If
                        End If
                        dtEntradas = Nothing
                        dtEntradas = New DataTable

                        ' An empty key selects the third cboTipo item.
                        If sChaveNfe.Trim = "" = True Then
                            cboTipo.SelectedIndex = 2
                        End If
                        Dim R As Integer
                        Try
                            sChaveNfe = oForm.txtChave.Text.Trim
                            txtChaveEditar.Text = sChaveNfe.Trim
                            ' The key text then overrides that choice through FindString; a key
                            ' that matches no item gives -1, which clears the selection.
                            R = cboTipo.FindString(sChaveNfe.Trim)
                            cboTipo.SelectedIndex = R
                        Catch ex As Exception

                        End Try

                        ' Without an internal operation, the user is prompted in a loop. A pick is
                        ' accepted when cboCOi is not blank and its number is not negative. After
                        ' four failed attempts, xInt reaches 4, the screen is cleared and the
                        ' method returns.
                        If dtCOI.Rows.Count = 0 Then
                            Do
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Defina a Operação Interna.", "Informe a operação interna para iniciar. !!")
                                frmModalGlobal.ShowDialog()
                                ChamaFormPesquisaCOI(False)

                                ' Inside the loop cboTipo is reset to item 1 for an invalid key
                                ' and item 2 otherwise, then item 0 when the key validates.
                                If bNFe Then
                                    cboTipo.SelectedIndex = 1
                                Else
                                    cboTipo.SelectedIndex = 2
                                End If

                                If Solar.Extencao.ExtencaoSolar.ValidaChavenfe(xnumChaveNfe.Trim) = True Then
                                    cboTipo.SelectedIndex = 0
                                End If

                                If cboCOi.Text.Trim = "" OrElse Val(Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cboCOi.Text.Trim)) < 0 Then

                                Else
                                    Exit Do
                                End If

                                xInt += 1
                                If xInt > 3 Then
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Está ficando cansativo não ?", "Vamos deixar você tentar novamente mais tarde.")
                                    frmModalGlobal.ShowDialog()
                                    btnLimpar_Click(Nothing, Nothing)
                                    Exit Sub
                                End If
                            Loop

                            ' Once an operation is chosen, the handler ends here: Timer4 is
                            ' started when dtEmis holds a valid date, Timer3 otherwise, and the
                            ' final cboTipo focus is skipped.
                            If IsDate(dtEmis.Text) Then
                                Timer4.Enabled = True
                            Else
                                Timer3.Enabled = True
                            End If
                            Exit Sub
                        End If
                    Else
                        btnLimpar_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
                cboTipo.Focus()
            ElseIf btnNovo.Tag Is "sim" Then
                togravando = True
                If txtDoc.Text.Trim = "" Then

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Nota Fiscal Disponível em sua base de dados. !!!")
                    frmModalGlobal.ShowDialog()

                    Exit Sub
                End If
                Try
                    Label53.Focus()
                    btnNovo.Enabled = False

                    ' sCaminProt is copied from the dialog kept by the first click before
                    ' AdicionarENTRADA runs.
                    sCaminProt = oForm.sCaminProt
                    retorno = AdicionarENTRADA()

                    ' Only a successful insert goes on to AdicionoDFE, updates the supplier's last
                    ' purchase, offers price calculation and clears the screen with TabDados
                    ' disabled.
                    If retorno Then
                        AdicionoDFE()

                        AlterarUltimaCompraFoenecedor()

                        If dtCOI.Rows.Count > 0 Then
                            ' The Fisico and Fiscal columns of the first dtCOI row are used as
                            ' booleans; if either is true, the user is asked about recalculating
                            ' sale prices.
                            If dtCOI.Rows(0).Item("Fisico") OrElse dtCOI.Rows(0).Item("Fiscal") Then

                                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja Calcular o Preço de Venda para o(s) produtos(s) desta Entrada ?", _
                                       Solar.Core.MetroMessageBox.DialogButtonActivate.iconButtonYesNo)
                                frmModalGlobal.ShowDialog()
                                If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.Yes Then
                                    btnCalcularPreco_Click(Nothing, Nothing)
                                End If
                            End If
                        End If

                        Me.LimparControles(True, 0)
                        TabDados.Enabled = False
                    End If

                Catch ex As Exception
                Finally
                    ' The button is enabled again even when saving throws, because the Catch keeps
                    ' the exception from leaving the handler.
                    btnNovo.Enabled = True
                End Try

            End If

        End If

    End Sub

    Private Sub lblAmbiente_DoubleClick(sender As Object, e As EventArgs) Handles lblAmbiente.DoubleClick
        ' The label text decides the direction: homologação switches to production ("1") and
        ' production to homologação ("2"). Only the in-memory first row of
        ' dt_uninfeEmpresaSelecionada is changed.
        If lblAmbiente.Text.Trim.Contains("Homologação") = True Then
            lblAmbiente.Text = "Ambiente:  1-Produção"
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "1"

            _log = New Key.LOG.KeyLog
            Dim Descricao As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
            ' The log line joins the action, user code and name, Windows user name and a timestamp
            ' with "|" separators, and is written under the application's LOG folder.
            msgLog = "Alterou modo de Transmissão para Produção. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Descricao)
            _log = Nothing
            GC.Collect()

        ElseIf lblAmbiente.Text.Trim.Contains("Produção") = True Then
            ' This is the reverse of the branch above, with its own log line naming homologação.
            lblAmbiente.Text = "Ambiente:  2-Homologação"
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "2"

            _log = New Key.LOG.KeyLog
            Dim Descricao As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
            msgLog = "Alterou modo de Transmissão para Homologação. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Descricao)
            _log = Nothing
            GC.Collect()
        End If

    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        ' Minimizes the window.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Closes the form.
        Me.Close()
    End Sub


End Class
