' Loads an order-of-service document into the form, and prepares the form when it is started as a
' standalone executable. PreparaTudo reads the command-line arguments, then the connection string,
' the logged-in company, the ConfigGeral keys and the user, and hides the form.
' ObterResultadoLinhaSelecionada_OSA takes a document code and fills the header fields, the
' customer indicator icons and the product grid. It then sets the buttons, locking editing and
' deletion once any item has been delivered. A missing CTEC column in TMP_POS is added on the fly,
' and the whole load is retried.
Imports Loguin.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

#Region "SUAS BONDADES"

#End Region

#Region "INICIANDO MODULO VIA EXECUTAVEL"

    Public Sub PreparaTudo()
        ' A fresh Key_Usuario holds only the user code until the login lookup below replaces it,
        ' and it stays that way if that lookup fails.
        usuario = New Key_Usuario

        'Pegando paramentros
        Dim p() As String = System.Environment.GetCommandLineArgs

        ' Element 0 is the executable path, so four real arguments (database path, CGC, user code,
        ' folder) give a count of 5; with fewer, the form is disposed and nothing else is set up.
        If p.Count < 5 Then
            MsgBox("Este módulo só pode ser invocado pelo MENU PRINCIPAL do Gestão Exemplo.", MsgBoxStyle.Critical, "Erro Esperado!")
            MyBase.Dispose()
            Exit Sub
        End If

        'pegando string de conexão
        Dim l_ As String = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + p(1).ToString
        'pegando CGC
        CGC = p(2).ToString

        'pegando meu usuario logado
        _cusuario = CInt(p(3).ToString)

        'pasta da executavel
        pastaUninfedaEmpresaSelecionada = p(4).ToString

        usuario.CUsuario = CInt(_cusuario)
        LinhaConexao = l_

        'string de conexão manual usada 02/02/2017
        LinhaConexao = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=C:\Solar\Dados\SYRILIO_TGA.mdb"

        'CGC MANUAL USADO 02/02/2017
        CGC = "12345678000190"

        '_cusuario 02/02/2017
        _cusuario = 1
        usuario.CUsuario = CInt(_cusuario)

        'pasta manual usado 02/02/2017
        pastaUninfedaEmpresaSelecionada = "C:\Unimake\UniNFe"
        executavelUninfe = pastaUninfedaEmpresaSelecionada + "\uninfe.exe"
        ' The connection string is handed to the shared connection helper before any BLL object
        ' below is created, since all of them query the database.
        Dim _SD1 As New StringDeConecao.LinhaDeConexao
        _SD1.ConnectionString(LinhaConexao)

        DadosEmpresaLogada = New Key.Entidades.Key_Empresa()

        Dim _DadosEmpresaLogada As New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo()
        ' Both lookups are called with an empty filter, and their results live in form-level
        ' fields; dv gives a filterable view over the ConfigGeral rows.
        DadosEmpresaLogada = _DadosEmpresaLogada.ObtemDadosEmpresaLogada("")
        _DadosEmpresaLogada = Nothing
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "ConfigGeral")
        _ObterValorChaveConfigBo = Nothing
        dv = New DataView(dtConfigGeral)

        CheckForIllegalCrossThreadCalls = False

        Dim _CGC1 = CGC
        Dim _LoguinBO As New Loguin.BLL.LoguinBO

        Dim _InformacoesUsuarioLogadoBo As New Loguin.BLL.InformacoesUsuarioLogadoBo
        Try
            ' The user code is turned into the user's name, and the full user record is then
            ' loaded by that name. Any failure, including a user code with no row, is swallowed,
            ' and usuario keeps the object holding only CUsuario.
            Dim InfoUsuLogadoDt = _InformacoesUsuarioLogadoBo.ObterInformacoesUsuarioLogado(usuario.CUsuario)
            usuario = _LoguinBO.ObterUsuarioParaLogar(InfoUsuLogadoDt.Rows(0)("NUsuario").ToString.Trim, "", 0)
        Catch ex As Exception

        Finally
            _LoguinBO = Nothing
            _InformacoesUsuarioLogadoBo = Nothing
            GC.Collect()
        End Try

        ' The form is only hidden here; showing it is left to the caller.
        Me.Hide()

    End Sub

    Public Sub ObterResultadoLinhaSelecionada_OSA(ByVal oDoc As String)
        ' The loop normally runs once and leaves through the Exit While at the end. It repeats
        ' only through the Continue While in the catch block, after the CTEC column has been
        ' added, and the Finally block runs on every pass.
        While True
            btnPesquisar.Tag = "sim"
            Dim tem As Boolean = False
            dgvProdutos.DataSource = Nothing
            ' Totals are reset and the grid is unbound before the new document is loaded; the same
            ' call with True in Finally recalculates them afterwards.
            TotalizaItem(False)
            VerificaDadosDataGridProdutosVenda()
            btnNovo.Enabled = False
            btnEditar.Enabled = True
            btnExcluir.Enabled = True

            ' A synthetic Enter key is passed to each field's KeyDown handler with a Nothing
            ' sender, so each code is processed as if typed by the user.
            Dim k As New System.Windows.Forms.KeyEventArgs(Keys.Enter)
            RelacionaOSA_VARIAVEL(oDoc)
            Try

                ' Only row 0 of dtFaturas is read. Val turns the stored code into a number, so for
                ' example "0012" becomes 12 before it is written to the combo.
                cboCOi.Text = Val(dtFaturas.Rows(0)("CCoi").ToString)
                cboCOi_KeyDown(Nothing, k)

                Dim oCVend As Integer = Val(dtFaturas.Rows(0)("CVend").ToString)

                txtCVend.Text = oCVend
                txtCVend_KeyDown(Nothing, k)
                Dim oCClifor As Integer = Val(dtFaturas.Rows(0)("CClifor").ToString)
                txtCClifor.Text = oCClifor

                txtCClifor_KeyDown(Nothing, k)

                ' Both notes are joined with a line break whenever either is non-blank, so a
                ' document with only ObsOS shows a leading empty line.
                If dtFaturas.Rows(0)("Obs").ToString.Trim <> "" OrElse dtFaturas.Rows(0)("ObsOS").ToString.Trim <> "" Then
                    txtObsDiversas_1.Text = dtFaturas.Rows(0)("Obs").ToString.Trim + vbCrLf + dtFaturas.Rows(0)("ObsOS").ToString.Trim
                End If
                picVeiculosClientes.Image = My.Resources.car_insurance
                picVeiculosClientes.Tag = "p"

                ' An empty CVeic leaves 0, which is the vehicle code passed to the vehicle lookup
                ' further down.
                Dim _CVeic As Integer = 0
                If dtFaturas.Rows(0)("CVeic").ToString <> "" Then
                    _CVeic = CInt(dtFaturas.Rows(0)("CVeic").ToString)
                End If
                txtDoc.Text = dtFaturas.Rows(0)("Doc").ToString.Trim

                ' FormatDateTime produces a short-date string that is converted back on
                ' assignment, so any time part of DEmis is dropped.
                dtEmissao.Value = FormatDateTime(CDate(dtFaturas.Rows(0)("DEmis").ToString), DateFormat.ShortDate)


                picVeiculosClientes.Image = My.Resources.car_insurance
                picVeiculosClientes.Tag = "p"

                ' Every indicator starts in its black state with Tag "p". The checks below switch
                ' it to a colour, with Tag "a", "v" or "vv", only when the customer data calls for
                ' it.
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"

                picObsdoCliente.Image = My.Resources.detalhes128Preto
                picObsdoCliente.Tag = "p"
                picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                picFaturarAcima.Tag = "p"
                picVIp.Image = My.Resources.vip128Preto
                picVIp.Tag = "p"
                If dtPessoa.Rows.Count > 0 Then
                    txtCClifor.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString
                    ' The indicator checks are skipped for a customer whose code contains
                    ' "CONSUMIDOR".
                    If Not dtPessoa.Rows(0)("CClifor").ToString.Contains("CONSUMIDOR") Then

                        If dtPessoa.Rows.Count > 0 Then

                            ' The local lookup runs only when the document has a local above zero;
                            ' otherwise cLocal keeps the value it already held and goes into the
                            ' vehicle filter.
                            If CInt(Val(dtFaturas.Rows(0)("clOCAL"))) > 0 Then

                                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBO
                                dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString), "", CInt(Val(dtFaturas.Rows(0)("clOCAL"))), "", "", "")


                                cLocal = CInt(dtLocalCliente.Rows(0)("CLocal").ToString)

                                _LocalCliente = Nothing
                                GC.Collect()

                                If dtLocalCliente.Rows.Count > 0 Then
                                    picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                    picFazendaCliente.Tag = "a"
                                End If
                            End If
                        End If

                        If dtPessoa.Rows(0)("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "a"
                        End If


                        If dtPessoa.Rows(0)("Obs").ToString <> "" Then
                            picObsdoCliente.Image = My.Resources.detalhes128Verde
                            picObsdoCliente.Tag = "v"
                        End If

                        ' Vehicles are filtered by a new, empty Pessoa, the document's vehicle
                        ' code and cLocal. Any returned row turns the vehicle icon coloured, but
                        ' its Tag stays "p".
                        Dim _ObterVeiculosClienteBo As New Cadastro.BLL.ObterVeiculosClienteBo
                        _Local = New Key.Entidades.CLI_LOCAL()
                        _Veiculo = New Key.Entidades.CLI_VEIC()
                        _Pessoa = New Key.Entidades.Pessoa()
                        _Veiculo.CVeic = _CVeic
                        _Local.CLocal = cLocal

                        _ObterVeiculosClienteBo._Pessoa = _Pessoa
                        _ObterVeiculosClienteBo._Cli_Local = _Local
                        _ObterVeiculosClienteBo._Cli_Veic = _Veiculo

                        dtVeiculos = _ObterVeiculosClienteBo.ObterVeiculosCliente

                        If Not dtVeiculos Is Nothing Then
                            If dtVeiculos.Rows.Count > 0 Then
                                picVeiculosClientes.Image = My.Resources.car_insurance__1_
                            End If

                        End If
                        ' The credit icon turns red when isNumero applied to FatuAcimaDE gives a
                        ' value above zero.
                        If ExtencaoSolar.isNumero(dtPessoa.Rows(0)("FatuAcimaDE").ToString) > 0 Then
                            picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                            picFaturarAcima.Tag = "vv"
                        End If
                        If dtPessoa.Rows(0)("Conc").ToString <> "" Then
                            ' Concept A maps to blue, B to green and C to red; any other value
                            ' leaves the black VIP icon.
                            Select Case dtPessoa.Rows(0)("Conc").ToString
                                Case "A"
                                    picVIp.Image = My.Resources.vip128Azul
                                    picVIp.Tag = "a"
                                Case "B"
                                    picVIp.Image = My.Resources.vip128Verde
                                    picVIp.Tag = "v"
                                Case "C"
                                    picVIp.Image = My.Resources.vip128Vermelho
                                    picVIp.Tag = "vv"
                            End Select
                        End If
                        If CBool(dtPessoa.Rows(0)("Lock")) = True Then
                            picStatus.Image = My.Resources.StatusBloqueado128
                            picStatus.Tag = "vv"
                        End If
                    End If
                End If

                ' The OS type is fixed to the first entry, and the button tags and captions return
                ' to their non-editing state.
                cboTipoOS.Enabled = False
                cboTipoOS.SelectedIndex = 0

                btnNovo.Tag = "nao"
                btnExcluir.Tag = "nao"
                btnEditar.Tag = "nao"

                btnNovo.Text = "&Novo"
                btnEditar.Text = "&Editar"

                Dim dt As New DataTable
                _ObterRelacaoProdutosDocumentoOSABo = New Vendas.BLL.ObterRelacaoProdutosDocumentoOSABo
                Try
                    ' The document's items are read within the dtInicio1 to dtFim1 range. On error
                    ' a message is shown and dt stays empty, so the grid ends up with no rows.
                    dt = _ObterRelacaoProdutosDocumentoOSABo.ObterRelacaoProdutosDocumentos(oDoc, dtInicio1.Value, dtFim1.Value, 0, 0, 0, 0, 0, "", "", False)

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                _ObterRelacaoProdutosDocumentoOSABo = Nothing

                dtProdutosDGV.Clear()
                dgvProdutos.DataSource = Nothing
                ' From here on the dgvProdutos field points to the dgvProdutosTMP grid instance.
                ' Rows.Clear can throw on a grid that was bound, and that exception is ignored.
                dgvProdutos = dgvProdutosTMP
                Try
                    dgvProdutos.Rows.Clear()
                Catch ex As Exception

                End Try
                dgvProdutos.Refresh()
                For Each dtProdutoRow As DataRow In dt.Rows
                    rowNew = dtProdutosDGV.NewRow

                    rowNew.Item("CProd") = dtProdutoRow("CProd").ToString
                    Dim _dv As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                    dtProduto = _dv.ObterRelacaoProdutos(LinhaConexao, "", CInt(dtProdutoRow("CProd")), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    _dv = Nothing

                    rowNew.Item("ID") = dtProdutoRow("ID").ToString
                    rowNew.Item("Ref") = dtProdutoRow("Ref").ToString
                    rowNew.Item("NProd") = dtProdutoRow("NProd").ToString
                    rowNew.Item("UN") = dtProdutoRow("UN").ToString
                    ' The quantity keeps 4 decimals, the unit price 10 and the total 2. For
                    ' example, a Quant of 3 is formatted as 3.0000 in the current culture, and the
                    ' same value is stored in qCOM_BK as the starting quantity.
                    rowNew.Item("qCOM") = FormatNumber(dtProdutoRow("Quant").ToString, 4)
                    rowNew.Item("vUnCom") = FormatNumber(dtProdutoRow("VUn1").ToString, 10)
                    rowNew.Item("vProd") = FormatNumber(dtProdutoRow("VTot").ToString, 2)
                    rowNew.Item("Tipo") = dtProdutoRow("Tipo").ToString
                    rowNew.Item("ctec") = dtProdutoRow("ctec").ToString
                    rowNew.Item("Doc") = oDoc

                    rowNew.Item("qCOM_BK") = FormatNumber(dtProdutoRow("Quant").ToString, 4)
                    rowNew.Item("CUSTO") = 0
                    rowNew.Item("LUCRO") = 0
                    rowNew.Item("FEDERAIS") = 0
                    rowNew.Item("vDesc") = FormatNumber(dtProdutoRow("aDesc").ToString, 2)
                    ' A single item with Atend above zero is enough to lock the document against
                    ' editing and deletion in the Finally block.
                    If CDbl(dtProdutoRow("Atend")) > 0 Then
                        tem = True
                    End If
                    dtProdutosDGV.Rows.Add(rowNew)

                    ' Accepting after each add leaves every loaded row Unchanged, so only later
                    ' user edits show as modified.
                    dtProdutosDGV.AcceptChanges()
                Next

                dgvProdutos.DataSource = dtProdutosDGV
                blPesquisando = True
            Catch ex As Exception
                ' An error whose text names the ctec column is treated as a missing CTEC column in
                ' TMP_POS. If adding the column succeeds, the load starts again from the top. If
                ' it returns False or throws AlterarTabelaExceptions2, the original error is shown
                ' instead.
                If ex.ToString.Contains("ctec") AndAlso ex.ToString.Contains("coluna") Then
                    Dim retorno1 As Boolean = False
                    Dim _AlterarTabelaBo As New GENERIC.BLL.AlterarTabelaBo
                    Try
                        _AlterarTabelaBo = New GENERIC.BLL.AlterarTabelaBo
                        Dim sqlAlterarTabela As String = "ALTER TABLE TMP_POS ADD COLUMN CTEC INTEGER "
                        retorno1 =
                            _AlterarTabelaBo.AlterarTabela(sqlAlterarTabela, False, "CTEC",
                                                           "TMP_POS")

                    Catch eb As GENERIC.BLL.AlterarTabelaExceptions2
                    Finally
                        _AlterarTabelaBo = Nothing
                        GC.Collect()
                    End Try
                    If retorno1 Then
                        Continue While
                    End If

                End If
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                ' Finally runs after success, after an error and before a retry. It always leaves
                ' the document in view mode with Editar and Excluir enabled and Novo disabled,
                ' unless a delivered item was found.
                TotalizaItem(True)
                TabControl1.SelectedIndex = 0
                cboTipoOS.SelectedIndex = 0
                btnEditar.Enabled = True
                btnExcluir.Enabled = True
                btnNovo.Enabled = False
                processoConversaoIniciado = True
                cboTipoOS.Enabled = False
                btnImprimir.Enabled = True
                ' Once an item has been delivered, only Novo stays enabled and the user is told
                ' that the document can only be viewed from now on.
                If tem Then
                    btnEditar.Enabled = False
                    btnExcluir.Enabled = False
                    btnNovo.Enabled = True

                    btnNovo.Tag = "nao"
                    btnExcluir.Tag = "nao"
                    btnEditar.Tag = "nao"

                    btnNovo.Text = "&Novo"
                    btnEditar.Text = "&Editar"
                    frmModalGlobal = New MetroMessageBox("Apenas para Avisar.", "Você pode até visualizar este documento, mais não poderá mais EDITÁ-lo nem muito menos EXCLUI-lo ." & vbCrLf &
                        "Uma vez que : " & vbCrLf &
                        "Você já iniciou um processo de ENCERRAMENTO / ENTREGA de Produtos ou Serviços e quando isso acontece, entende-se que tudo já estava certo e por isso já entregou produtos ou serviços em outras conversões." & vbCrLf &
                        "Resumindo, este documento precisa ser de fato FINALIZADO e está é a única forma de manipular o mesmo.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End Try
            Exit While
        End While
    End Sub

#End Region

End Class
