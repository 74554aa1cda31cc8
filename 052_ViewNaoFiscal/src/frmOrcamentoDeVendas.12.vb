' The form's document-numbering, reset and lookup logic for the sales-quote screen. NovoCodigoDoc
' reserves a free document number from a numbering table, and Liberanumero marks that number free
' again. LimparControles puts the screen, grid, totals and child forms back to a blank state.
' ChamaFormPesquisaCOI and RelacaoCOI choose an internal operation and load it into dtCOI, whose
' first row's "Class" picks both the numbering table and the document prefix, so an operation must
' be loaded before a number is requested. RelacaoCentroDecustos fills the cost-center combo, and
' every Bo object used here is created per call and released to Nothing in its Finally block.
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Solar.Core.Estruturas._TelefoneClifor
Imports Solar.Core.Estruturas._S
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core.funcoes.Moedas
Imports Vendas.Entidades
Imports View
Imports Solar.Core.funcoes
Imports View.Fiscal
Imports VIew.Cadastros
Partial Public Class frmOrcamentoDeVendas
    Inherits Form

    ''' <summary>
    ''' Reserves the next free document number. By default it writes the number to txtDoc; with
    ''' retornarnavariavel True it stores it in oNumeroUltimoDocVr and leaves the screen alone. The
    ''' number is formatted as a prefix plus a seven-digit zero-filled value.
    ''' </summary>
    Sub NovoCodigoDoc(Optional retornarnavariavel As Boolean = False)
        ' Cleared first so a run that finds no number does not leave a previous number behind for
        ' callers that read the variable.
        oNumeroUltimoDocVr = ""
        Try

            _ObterUltimoDoc = New ObterUltimoDocBo()
            ' With no operation loaded, screen mode exits quietly. Variable mode calls
            ' ChamaFormPesquisaCOI_CONV and then goes on to read dtCOI.Rows(0), so that call must
            ' leave at least one row in dtCOI.
            If dtCOI.Rows.Count = 0 Then
                If retornarnavariavel = False Then Exit Sub
                ChamaFormPesquisaCOI_CONV()
            End If
            ' The numbering-table key is "OA" when cboFiltrar is at index 0, otherwise the
            ' operation's Class. Every later call to _ObterUltimoDoc repeats this same expression,
            ' and all of them must agree on the key.
            retorno = _ObterUltimoDoc.TabelaExiste(If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
            ' No table exists yet for this key. A starting sequence is defined, the table is
            ' created, and it is seeded with 1000 numerators beginning at ultimoDoc.
            If retorno = False Then
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions
                    End If
                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                    blUsouNumero = False
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                    End If
                Else
                    ' DefinirNumeroSequencia failed, so there is no starting number to seed the
                    ' table with.
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                    End If
                End If

            Else
                ' The table already exists. All issued documents are loaded ("TMP_DOS" source for
                ' filter index 0, "VENDA" otherwise) so each candidate number can be checked
                ' against numbers already in use.
                Dim dtDocumentos As New DataTable
                Try
                    dtDocumentos = _ObterUltimoDoc.RelacionaTodosDocumentos(If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()), If(cboFiltrar.SelectedIndex = 0, "TMP_DOS", "VENDA"))
                Catch ox As Exception
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
                End Try

                Wait.BLL.Wait.Show("Aguarde localizando um número de Documento disponível para uso.")
                ' Each pass asks the table for a candidate numerator and either reserves it or
                ' discards it. If none is returned, retorno is False, the loop ends, and the
                ' formatting block below is skipped.
                Do
                    retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                    If retorno = False Then Exit Do
                    ' The condition covers any candidate of 1 or less. The user is shown a
                    ' message, a new base is set with DefinirNumeroSequencia, and 1000 numerators
                    ' are added starting at that base plus one.
                    If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then
                        frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                        If retorno Then
                            ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                        Else
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions
                        End If

                        Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.") : retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString())) : blUsouNumero = False
                    End If
                    ' Builds the full document code of the candidate to look for among existing
                    ' documents. For example, Class "PEDIDO" and candidate 42 give "PD0000042".
                    If dtDocumentos.Rows.Count > 0 Then
                        Dim bbbView As String
                        Dim _bbbView As String = dtCOI.Rows(0).Item("Class").ToString().Trim()
                        Select Case _bbbView
                            Case "PROPOSTA" : bbbView = "OR"
                            Case "PEDIDO" : bbbView = "PD"
                            Case Else : bbbView = dtCOI.Rows(0).Item("Class").ToString().Trim()
                        End Select
                        Dim dtConsultor As New DataTable
                        Dim numeroDocLocalizar As String = bbbView & ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString(), 7)
                        Try
                            ' CopyToDataTable throws when no row matches. The empty catch then
                            ' leaves dtConsultor as the empty table created above, and the next
                            ' check reads that as "number not yet used".
                            dtConsultor = dtDocumentos.AsEnumerable().Where(Function(f As DataRow)
                                                                                Return Trim(f.Item("Ndoc").ToString()) = Trim(numeroDocLocalizar)

                                                                            End Function).CopyToDataTable
                        Catch ot As Exception
                            Wait.BLL.Wait.Close()
                        End Try

                        ' The candidate is not used by any document, so it is marked with status 1
                        ' in the table and the loop stops.
                        If dtConsultor.Rows.Count = 0 Then
                            retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                            If retorno = False Then
                                Wait.BLL.Wait.Close()
                                Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                            End If
                            blUsouNumero = False
                            Exit Do
                        End If
                        ' The candidate already belongs to a document. It is deleted from the
                        ' numbering table and the loop asks for the next one.
                        retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString(), If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                        End If
                    Else
                        ' There are no documents at all, so the first candidate is reserved
                        ' directly with status 1.
                        retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                        End If
                        blUsouNumero = False : Exit Do
                    End If
                Loop
            End If


            ' Formats the reserved number. The Class is mapped to a prefix the same way as inside
            ' the loop: "PROPOSTA" becomes "OR", "PEDIDO" becomes "PD", and any other value is
            ' used trimmed as it is.
            If retorno Then
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                Dim bbView As String
                Dim _bbView As String = dtCOI.Rows(0).Item("Class").ToString().Trim()
                Select Case _bbView
                    Case "PROPOSTA" : bbView = "OR"
                    Case "PEDIDO" : bbView = "PD"
                    Case Else : bbView = dtCOI.Rows(0).Item("Class").ToString().Trim()
                End Select
                ' With filter index 0 the prefix is forced to "OA", matching the table key used
                ' for the reservation.
                If cboFiltrar.SelectedIndex = 0 Then bbView = "OA"
                ' Screen mode shows the number in red and resets jaExecuteiele before re-running
                ' the grid check.
                If retornarnavariavel = False Then
                    txtDoc.Text = bbView & ZeroFill(ultimoDoc.ToString(), 7)
                    txtDoc.ForeColor = Color.Red
                    jaExecuteiele = False : VerificaDadosDataGridProdutosVenda()
                Else
                    oNumeroUltimoDocVr = bbView & ZeroFill(ultimoDoc.ToString(), 7)
                End If

                ' Appends 10 more numerators from ultimoDoc onward, the same call used with 1000
                ' when seeding. Its result only overwrites retorno.
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, If(cboFiltrar.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString()))
            End If


        Catch ex As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            ' Shows the error, and in screen mode clears the whole form through the Limpar button
            ' handler.
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & "Informe o problema ao Suporte.!!!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If retornarnavariavel = False Then
                btnLimpar_Click(Nothing, Nothing)
            End If
        Finally
            Wait.BLL.Wait.Close()
            ' Releases the business object and forces a collection, the same cleanup used by the
            ' other methods in this class.
            _ObterUltimoDoc = Nothing : GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Gives the reserved ultimoDoc back by setting its status to 0. The table key is the Class of
    ''' dtCOI, with no "OA" override, and nothing is done when txtDoc shows "Caixa Livre" or no
    ''' operation is loaded.
    ''' </summary>
    Sub Liberanumero()
        Try
            If dtCOI.Rows.Count = 0 Then Exit Sub
            If txtDoc.Text.Trim <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo
                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, dtCOI.Rows(0).Item("Class").ToString().Trim())
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroDoc = Nothing : GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Resets in-memory state, grid, flags and child forms on every call. Only with Limpar True are
    ''' the pnDados fields also blanked and the panel disabled.
    ''' </summary>
    Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
        picEnderecoCobranca.Tag = "p" : picFazendaCliente.Tag = "p"

        lblProdutosVenda.Visible = False
        txtDoc.Text = ""
        pnTotalSelecionado.Visible = False
        pnConvert.Visible = False
        txtTotalConverter.Text = "0,00"
        dgNFProcessos.Columns("Converti").Visible = False
        picInfoCoi.Visible = False

        ' Puts the filter back to index 3, which also means NovoCodigoDoc will use the Class-based
        ' key rather than "OA".
        txtDoc.Text = "" : cboFiltrar.SelectedIndex = 3

        repetindo = False
        dtProdutoA = Nothing : dtProdutoA = New DataTable
        oNumeroUltimoDocVr = ""
        dtPessoaS.Clear() : dtPessoaS.Dispose() : dtPessoaS = New DataTable
        dtProdutosDGV.Clear() : dtProdutosDGV = New DataTable

        ' Detaches the grid's data source and swaps in the dgvProdutosTMP reference, then clears
        ' its rows, ignoring any exception. dtProdutosDGV is then rebuilt from the emptied grid so
        ' the table's columns match the grid.
        dgvProdutos.DataSource = Nothing : dgvProdutos = dgvProdutosTMP : Try : dgvProdutos.Rows.Clear() : Catch ex As Exception : End Try
        dgvProdutos.Refresh() : dtProdutosDGV = ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos) : dgvProdutosTMP = dgvProdutos
        ' The Nothing checks guarantee an instance exists. The blocks below then dispose it and
        ' always create a fresh form.
        If oFormOBS Is Nothing Then
            oFormOBS = New frmObservacao
        End If

        If oFormRecebimento Is Nothing Then
            oFormRecebimento = New frmRecebimento
        End If

        Try
            If oFormRecebimento IsNot Nothing Then
                oFormRecebimento.Dispose() : oFormRecebimento = Nothing : oFormRecebimento = New frmRecebimento
            Else
                oFormRecebimento = New frmRecebimento
            End If
        Catch ex As Exception
        End Try
        Try
            If oFormOBS IsNot Nothing Then
                oFormOBS.Dispose() : oFormOBS = Nothing : oFormOBS = New frmObservacao
            Else
                oFormOBS = New frmObservacao
            End If
        Catch ex As Exception
        End Try

        ' Zeroes all running totals and cost or profit accumulators, and drops the reserved number
        ' reference and the reservation flag.
        dtPessoa = Nothing : dtPessoa = New DataTable : linhaTotalizada = 0 : tonoGrid = False : retorno = False : toEditandoaCelula = False : sLblCustoTT = 0.0 : sLucroLiq = 0.0 : sValorTT = 0.0 : sSngLucro = 0.0 : dblCusto = 0.0 : vMI = 0.0 : ultimoDoc = "" : blUsouNumero = False

        jaExecuteiele = False : blPesquisando = False : _JaPasseiPorIsso = False : adicioneiNovaLinha = False : _passeiPorumProcessoDeTroca = False
        percentual = False
        queroVermaisInformacoescomoessa = False
        VouusarAgrupados = False
        Try
            ' Wrapped in Try because oFormProduto may not exist yet when the form is first reset.
            oFormProduto.listaProdutosDoCaralho.Clear() : oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception
        End Try
        percentualDescontoAplicar = 0.0 : percentualAcresAplicar = 0.0
        qRowSelecionada = 99999
        MotivoBloqueio = ""
        If Limpar Then
            For Each ctrl As Control In pnDados.Controls
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim txt As SolarTextBox_ = ctrl
                    ' Value-type fields get zero formatted with their own decimal count, so
                    ' MEUDecimais 2 gives zero with two decimals. Other text fields are emptied.
                    If txt.MEUTipodeCampo = SolarTextBox_.TipoCampo.Valor Then
                        If Limpar Then txt.Text = FormatNumber(0, txt.MEUDecimais)
                    Else
                        If Limpar Then txt.Text = ""
                    End If
                End If
                If TypeOf ctrl Is CheckBox Then
                    Dim cb As CheckBox = ctrl
                    If Limpar Then cb.Checked = False
                End If
                If TypeOf ctrl Is SolarComboBox_ Then
                    Dim cb2 As SolarComboBox_ = ctrl
                    If Limpar Then cb2.Text = ""
                End If
            Next
        End If
        btnLimpar.Enabled = True
        btnNovo.Enabled = True

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"

        btnEditar.Enabled = False : btnExcluir.Enabled = False
        btnPesquisar.Tag = "nao" : txtCClifor.Tag = "d"
        ' Totals and grid checks run on the now-empty grid so labels show zero.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()
        If Limpar Then pnDados.Enabled = False
        Me.TopMost = False


        ' The emission date resets to today's short date.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        ' Configurations are reloaded last, after all state is reset.
        CarregaConfiguracoes()
    End Sub

    ''' <summary>
    ''' The lookup form is configured through shared fields, class "PROPOSTA" and type "SAIDAS",
    ''' before it is shown. The selection is read back from shared fields after ShowDialog returns.
    ''' </summary>
    Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral : oFormCOI.usuario = usuario : VIew.Cadastros.frmCOnsultaCOI._ScboClass = "PROPOSTA" : VIew.Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS" : oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait window is closed before the modal dialog opens so it does not cover the
            ' lookup.
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()

            ' Variable mode skips the combo and observation updates, but the RelacaoCOI call below
            ' still runs and updates the screen.
            If Val(VIew.Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If oRetornoemVariavel = False Then
                    idCoiPadrao = VIew.Cadastros.frmCOnsultaCOI._sCCoi
                    cboCOi.Text = ZeroFill(VIew.Cadastros.frmCOnsultaCOI._sCCoi.ToString(), 5) & "  " & VIew.Cadastros.frmCOnsultaCOI._sNcoi.ToString()
                    obsCoi = VIew.Cadastros.frmCOnsultaCOI._ObsCoi
                    cboCOi.SelectAll() : cboCOi.Focus()
                End If
            End If
            If VIew.Cadastros.frmCOnsultaCOI._sCCoi > 0 Then RelacaoCOI(VIew.Cadastros.frmCOnsultaCOI._sCCoi, "")
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the operation idCoi into dtCOI, using class "PROPOSTA" unless classX is given. With
    ''' classX set, only dtCOI is loaded: the method exits before touching the screen, and the
    ''' Finally block skips the observation text.
    ''' </summary>
    Sub RelacaoCOI(idCoi As Integer, Optional classX As String = "")
        Try
            If Val(idCoi) <= 0 Then Exit Sub

            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", IIf(classX <> "", classX, "PROPOSTA"), "S", ObterOperacoesInternasBo.Apenas.NF_E, "", ObterOperacoesInternasBo.MostrarNFSe.Nao)
            ' A Nothing result is treated as a lookup failure, and picInfoCoi is hidden by the
            ' handler.
            If dtCOI Is Nothing Then
                Throw New ObterOperacoesInternasExceptions()
            End If
            If classX.Trim <> "" Then Exit Sub
            If dtCOI.Rows.Count > 0 Then
                cboCOi.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString(), 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString()
                obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString()
                picInfoCoi.Visible = True
                ' Moves focus to the first missing field: client, then seller. When both are
                ' filled and the grid is empty, a first product row is added.
                If txtCClifor.Text.Trim = "" Then
                    txtCClifor.Focus()
                ElseIf txtCVend.Text.Trim = "" Then
                    txtCVend.Focus()
                Else
                    If dgvProdutos.Rows.Count = 0 Then
                        AdicionarProdutoNoGrid(True)
                    End If
                End If
            Else
                ' Nothing matched the code, so the combo and observation are cleared for a new
                ' choice.
                cboCOi.Focus() : obsCoi = "" : picInfoCoi.Visible = False
                cboCOi.Text = ""
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing : GC.Collect()
            ' Runs even after an error. obsSt1 is rebuilt from every non-empty ListaObssT item,
            ' each trimmed and followed by a newline, then passed through PreparaStringNFe and
            ' trimmed.
            If classX.Trim = "" Then
                obsSt1 = ""
                For Each asasa As Object In ListaObssT.Items
                    If asasa.ToString <> "" Then obsSt1 += asasa.ToString.Trim & vbNewLine
                Next
                obsSt1 = RTrim(LTrim(PreparaStringNFe(obsSt1, False, False)))

                ' Appends rather than replaces, so each call with btnPesquisar.Tag "nao" adds
                ' obsCoi to the observation text again.
                If btnPesquisar.Tag = "nao" Then txtObsDiversas_1.Text += obsCoi
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Refills the combo from scratch. Each entry is the code zero-filled to five digits, a space,
    ''' then the name, so code 7 named "Vendas" shows as "00007 Vendas".
    ''' </summary>
    Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            ' A Nothing result means no cost centers are registered. It is reported as an
            ' information message, while other errors show the raw exception text.
            If dtCentroDecustos Is Nothing Then
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            For Each _row As DataRow In dtCentroDecustos.Rows
                Dim codCusto As Integer = _row.Item("CCusto")
                Dim nomeCusto As String = _row.Item("NCusto").ToString()
                cboCCusto.Items.Add(ExtencaoSolar.ZeroFill(codCusto.ToString(), 5) & " " & nomeCusto.ToString)
            Next
        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing : GC.Collect()
        End Try
    End Sub


End Class
