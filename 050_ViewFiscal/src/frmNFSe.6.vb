' Resets the service-invoice form to a fresh state and reloads its defaults from the configuration
' table. The entity objects and the dtPessoa and dtVendedor tables are recreated on every call.
' Everything else runs only when Limpar is True, including clearing the panel controls, reading
' configuration keys, recreating the sub-forms and resetting totals and flags. Configuration
' values come from dtConfigGeral one key at a time through a DataView row filter, and keys 589 and
' 590 are inserted with a default through IncluirKey_SysBo when absent. The salesperson is filled
' through RelacaoVendedor and DadosDOVendedorConfig.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core


Partial Public Class frmNFSe
    Inherits Form




#Region "Controle de Tela e Interação do Usuário"


    ''' <summary>
    ''' pagina selects the tab shown after the reset. With Limpar False, only the entity objects,
    ''' the two tables and txtCNAE are touched.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        'rotina apaga todos os dados dos campos
        'verifica se o checkbox do form esta marcado, se estiver
        'coloca zero no interior do text 

        'zerados para não carregar elementos/dados antigos
        dvDOI = Nothing
        _Pessoa = Nothing
        _Cliente = Nothing
        _Funcionario = Nothing
        _Fornecedor = Nothing

        'novas instacias
        _Pessoa = New Pessoa()
        _Cliente = New Cliente()
        _Funcionario = New Funcionario()
        _Fornecedor = New Fornecedor()

        ' Fresh empty tables make later Rows.Count checks see zero rows instead of data left from
        ' the previous document.
        dtPessoa = Nothing
        dtPessoa = New DataTable


        dtVendedor = Nothing
        dtVendedor = New DataTable


        If Limpar = True Then
            ' Numeric SolarTextBox_ fields get 0 formatted with their own decimal count, for
            ' example 0,00 for two decimals. Other text boxes, check boxes and combos are emptied.
            ' Only direct children of pnCadastros are visited, not controls nested inside them.
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctl As SolarTextBox_ = ctrl
                    If ctl.MEUTipodeCampo = SolarTextBox_.TipoCampo.Numerico Then
                        If Limpar = True Then
                            ctl.Text = FormatNumber(0, ctl.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctl.Text = ""
                        End If
                    End If
                End If

                If TypeOf ctrl Is CheckBox Then
                    Dim ctl As CheckBox = ctrl
                    If Limpar = True Then
                        ctl.Checked = False
                    End If
                End If

                'zera o texto do combo
                If TypeOf ctrl Is SolarComboBox_ Then
                    Dim ctl As SolarComboBox_ = ctrl
                    If Limpar = True Then
                        ctl.Text = ""
                    End If
                End If

            Next

            Button6.Enabled = True

            If oFormOBS.temDados = True Then 'dispor o fomr de observções pois um novo cliente foi selecionado/informado
                oFormOBS.Dispose()
                oFormOBS = New frmObservacao
                oFormOBS.txtObsDiversas.Text = ""
                oFormOBS.txtObsCoi.Text = ""
                oFormOBS.txtDeolhoNoImposto.Text = ""
                oFormOBS.temDados = False
            End If


            If oFormParcelas.temDados = True Then 'dispor o form de parcelas pois um novo cliente foi selecionado/informado
                oFormParcelas.Dispose()
                oFormParcelas = New frmRecebimento
                oFormParcelas.temDados = False
            End If

            dgvProdutos.Rows.Clear()
            dgvProdutos.Refresh()

            RelacaoCentroDecustos(0)
            txtCClifor.Text = ""

            filtro = "CHAVE = 215"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' FindString returns -1 when no item starts with the zero-filled code, and that
                ' index leaves the combo with no selection.
                Dim idx1 As Integer = cboCCusto.FindString(ZeroFill(dv.Item(0).Row("Dados").ToString, 5))
                cboCCusto.SelectedIndex = idx1
            End If

            filtro = "CHAVE = 1107"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' Keys 1107 and 1109 hold the PIS and COFINS rates as text converted by CDbl. A
                ' missing key keeps the previous rate.
                aliqPis = CDbl(dv.Item(0).Row("Dados").ToString)
            End If


            filtro = "CHAVE = 1109"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                aliqCofins = CDbl(dv.Item(0).Row("Dados").ToString)
            End If

            filtro = "CHAVE = 539"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            ' Only a present, non-null key 539 loads the default COI through RelacaoCOI; otherwise
            ' idCoiPadrao is 0.
            If dv.Count > 0 AndAlso IsDBNull(dv.Item(0).Row("Dados")) = False Then
                If dv.Count > 0 Then
                    idCoiPadrao = dv.Item(0).Row("Dados").ToString
                End If
                RelacaoCOI(idCoiPadrao)
            Else
                idCoiPadrao = 0
            End If

            filtro = "CHAVE = 562"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' Keys 562 and 492 are flags. Only the value 1 turns them on, any other integer
                ' turns them off, and a missing key keeps the previous value.
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    bloquarVisaoClientesBloqueados = 1
                Else
                    bloquarVisaoClientesBloqueados = 0
                End If
            End If

            filtro = "CHAVE = 492"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    usarBloqueioEmVendas = True
                Else
                    usarBloqueioEmVendas = False
                End If
            End If

            'agora tipo de notas
            filtro = "CHAVE = 580"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                txtSerie.Text = ZeroFill(CInt(dv.Item(0).Row("Dados").ToString).ToString, 3)
            End If

            filtro = "CHAVE = 589"
            ' The view built for key 580 is refiltered instead of rebuilt; it still reads
            ' dtConfigGeral. Key 71 below reuses the key 223 view the same way.
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                contaPadraoCX_VENDA = CInt(dv.Item(0).Row("Dados").ToString)
            End If


            ' When key 589 is absent and nothing was set earlier, the key is created with "0". On
            ' success the form uses "0" at once; on failure the user is told to add the key by
            ' hand and the value stays empty.
            If contaPadraoCX_VENDA.Trim = "" Then
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo

                    Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", "0", False)
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.TipoMensagem.Atencao)
                        frmModalGlobal.ShowDialog()
                    Else
                        contaPadraoCX_VENDA = "0"
                    End If
                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipoMensagem.Informacao)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            End If


            filtro = "CHAVE = 223"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' Key 223 feeds nnTempo; without it the value is 1.
                nnTempo.Text = CInt(dv.Item(0).Row("Dados").ToString)
            Else
                nnTempo.Text = "1"
            End If

            filtro = "CHAVE = 71"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' CStr(CInt(...)) normalizes the stored text, so "007" becomes "7".
                idFormaParcelamentoPadrao = CStr(CInt(dv.Item(0).Row("Dados").ToString))
            End If

            'vamos ver qual o modo
            If dt_uninfeEmpresaSelecionada Is Nothing Then
                ' Without the UniNFe company row, the wait dialog is closed first, then the
                ' warning is shown and deuRUIM is set.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("O Sistema ainda não está completamente Configurado.", "Para utilizar este recurso você precisa configurar nosso Programa de Apoio UNINFE." & vbNewLine &
                                                      "Ele precisa estar instalado e Configurado." & vbNewLine &
                                                      "Caso não tenha certeza se tudo está realmente OK entre em contato com o suporte." & vbNewLine &
                                                      "Este módulo será Encerrado para que cuide do restante das configurações.", MetroMessageBox.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                deuRUIM = True
            Else

                If dt_uninfeEmpresaSelecionada.Rows.Count > 0 Then
                    ' tpEmis values outside 1 to 4 leave lblTipoEmissao unchanged, and any
                    ' AmbienteCodigo other than "1" is shown as homologation.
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

                    If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                        lblAmbiente.Text = "Ambiente: 1-Produção"
                    Else
                        lblAmbiente.Text = "Ambiente: 2-Homologação"
                    End If
                End If

            End If

            filtro = "CHAVE = 95"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    ' Either key 95 or key 120 equal to 1 marks the company as Simples Nacional.
                    ' This method never sets the flag back to 0, and the flag later decides
                    ' whether PIS and COFINS start ticked.
                    OptantePeloSimplesNacional = 1
                End If
            End If

            filtro = "CHAVE = 120"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    OptantePeloSimplesNacional = 1
                End If
            End If

            filtro = "CHAVE = 47"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    ' Key 47 equal to 1 lets the user change the issue date; in either case the
                    ' date is reset to today.
                    dtEmissao.Enabled = True
                Else
                    dtEmissao.Enabled = False
                End If
            End If

            ' FormatDateTime with vbShortDate drops the time part, so the picker holds today's
            ' date at midnight.
            dtEmissao.Value = FormatDateTime(Date.Now(), vbShortDate)

            'pega a chave 572 que contem o codigo do Vendedor Padrão
            If Val(usuario.CCLifor) > 0 Then
                ' The logged user's own code is tried first. If it yields no row, or an exception
                ' follows (such as dtVendedor being Nothing after a failed lookup), key 572
                ' supplies the seller instead. A user code of 0 goes straight to key 572.
                Try
                    RelacaoVendedor(usuario.CCLifor)
                    If dtVendedor.Rows.Count > 0 Then
                        txtCVend.Text = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    Else
                        txtCVend.Text = ""
                        txtCVend.Enabled = True

                        DadosDOVendedorConfig()

                    End If
                Catch ex As Exception
                    DadosDOVendedorConfig()
                End Try
            Else
                DadosDOVendedorConfig()
            End If

            ' dv here is still the key 47 view over dtConfigGeral, refiltered for key 590.
            filtro = "CHAVE = 590"
            dv.RowFilter = filtro

            If dv.Count = 0 Then
                ' When key 590 is missing, it is inserted with "0" only if the day limit still
                ' holds 9999. The limit then becomes 0 unless the insert fails or throws, in which
                ' case 9999 stays.
                If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                    Try
                        _IncluirKey_SysBo = New IncluirKey_SysBo

                        Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590, "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS", "0", False)
                        If retorno = False Then
                            frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590", "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.TipoMensagem.Atencao)
                            frmModalGlobal.ShowDialog()
                        Else
                            BloquearClienteQueEstiverVencidoAMaisDe = 0
                        End If
                    Catch ex As IncluirKey_SysExceptions
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipoMensagem.Informacao)
                        frmModalGlobal.ShowDialog()
                    Finally
                        _IncluirKey_SysBo = Nothing
                        GC.Collect()
                    End Try
                Else
                    BloquearClienteQueEstiverVencidoAMaisDe = 0
                End If
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv.Item(0).Row("Dados").ToString)
            End If


            filtro = "CHAVE = 160"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' Only a positive key 160 replaces the sale-value limit; zero, a negative value or
                ' a missing key keeps the previous limit.
                If CDbl(dv.Item(0).Row("Dados").ToString) > 0 Then
                    bloquearVendasquandooValorforSueriorA = CDbl(dv.Item(0).Row("Dados").ToString)
                End If
            End If

            ' The sub-forms are replaced by new instances on every clear, so notes, installments
            ' and conversion data from the last document do not carry over.
            toEmusoaindaAnimal = False
            oFormParcelas.temDados = False
            oFormOBS.temDados = False
            oFormConverter.temDados = False
            oFormConverter = Nothing
            oFormConverter = New frmConverte
            oFormOBS = Nothing
            oFormOBS = New frmObservacao
            oFormParcelas = Nothing
            oFormParcelas = New frmRecebimento

            'check para calcular pis e cofins
            If OptantePeloSimplesNacional = 1 Then
                chkCalcPIS.Checked = False
                chkCofins.Checked = False
            Else
                chkCalcPIS.Checked = True
                chkCofins.Checked = True
            End If

            jaAviseiaAnta = False

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"

            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"

            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"

            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"

            cboExigibilidadeISS.SelectedIndex = 0 'Exigível
            cboISSRetido.SelectedIndex = 1 '2-Não
            cboRegimeEspecialTributacao.SelectedIndex = 5 'Sem Regime Especial de Tributação
            cboBeneficioProcesso.SelectedIndex = 1 '2-Suspensa por ação Judicial

            ' Zeroes the retention amounts held in fields; the matching text boxes are reset to
            ' "0,00" further down.
            otxtValorPis = 0
            otxtValorCofins = 0
            otxtValorInss = 0
            otxtValorIr = 0
            otxtValorCsll = 0
            otxtValorDeducoes = 0

            Button6.Enabled = True
            btnPbs.Enabled = True

            btnParcelamento.Enabled = True

            btnNovo.Tag = "nao"
            btnRepetir.Tag = "nao"
            btnPesquisar.Tag = "nao"
            btnExcluir.Tag = "nao"

            btnNovo.Text = "&Novo"

            obsConversao = ""
            strUFNF = ""

            _ListaNFe_TMP = Nothing

            txtRPS.Text = ""
            txtNF.Text = ""
            txtDOC.Text = ""
            txtParametro.Text = ""
            txtSerie.Text = "001"
            txtCProd.Text = ""
            txtNProd.Text = ""

            txtValor.Text = "0,00"
            txtVTotProd.Text = "0,00"
            txtvDesc.Text = "0,00"
            txtDeducoes.Text = "0,00"
            txtValorPis.Text = "0,00"
            txtValorCofins.Text = "0,00"
            txtValorInss.Text = "0,00"
            txtValorIr.Text = "0,00"
            txtValorCsll.Text = "0,00"
            txtAliquota.Text = "0,00"
            txtValorIss.Text = "0,00"
            txtTotalRetencoes.Text = "0,00"
            txtItemLei.Text = ""

            btnPesquisar.Tag = "nao"
            btnNovo.Enabled = True
            btnNovo.Tag = "nao"

            btnExcluir.Enabled = False

            pnCadastros.Enabled = True

            btnNovo.Text = "&Novo"

            lstDados.Visible = False
            btnCancelado.Visible = False

            ' Per-document flags and protocol strings are cleared so that a status or protocol
            ' from the last NFS-e is not shown on the next one.
            temConexaocomInternet = False
            usarBloqueioEmVendas = False
            deuRUIM = False
            retorno = False
            blUsouNumero = False
            cLocal = 0

            obsCoi = ""

            MotivoBloqueio = ""
            msgLog = ""

            ultimaNFse = ""

            sCaminProt = ""
            sChaveNFe = ""
            snProt = ""
            sStatusNFe = ""
            chkPergunta.Checked = True

            qRowSelecionada = 99999

            ' Any exception while resetting _NFSeSollemex is swallowed, including a
            ' NullReferenceException when it is Nothing.
            Try
                _NFSeSollemex.CaminProt = ""
                _NFSeSollemex.cStat = ""
                _NFSeSollemex.Origem = ""
                _NFSeSollemex.xMotivo = ""
                _NFSeSollemex.chNFe = ""
                _NFSeSollemex.nProt = ""
                _NFSeSollemex.CaminProt = ""
            Catch ex As Exception

            End Try

            chkManterArquivoPastaRetorno.Checked = True

            If oListaArquivosAnexo.Items.Count > 0 Then
                oListaArquivosAnexo.Items.Clear()
            End If

            obsCoi = ""
            blUsouNumero = False

            Wait.BLL.Wait.Close()

            ' pagina picks the tab to show; the default of 0 is the first tab.
            tabNF.SelectedIndex = pagina

            ' An empty CNAE on the logged company blocks starting a new document. Novo stays
            ' disabled until the next clear runs with the field filled, because that clear enables
            ' the button again above.
            If DadosEmpresaLogada.CNAE.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Faltam dados para serem preenchidos no Cadastro do Prestador", "Falta preencher o campo CNAE na tabela KEY_EMPRESA.", MetroMessageBox.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                btnNovo.Enabled = False
                btnNovo.Tag = "nao"

            End If

            GC.Collect()
        End If
        ' Runs whether or not Limpar is True, so the CNAE box always mirrors the logged company.
        txtCNAE.Text = DadosEmpresaLogada.CNAE

    End Sub

#End Region


End Class
