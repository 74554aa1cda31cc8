' Prepares a requisition's number, printing, reset and lookups. NovoCodigoDoc reserves the next
' non-fiscal document number for the internal operation loaded in dtCOI. It does this by making
' sure a numbering table exists for the operation's class, seeding it, and walking its free
' numerators until one is not already used by an existing document. The chosen number appears in
' txtDoc with a class prefix, and Liberanumero later sets that same ultimoDoc back to free.
' RelacaoCOI fills dtCOI, either directly or through ChamaFormPesquisaCOI. It must run before
' NovoCodigoDoc and Liberanumero, which both return early when dtCOI has no rows.
' ImprimirDocumento hands the form's state to a print dialog, LimparControles resets fields and
' flags, and RelacaoCentroDecustos fills the cost-center combo.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports View.Fiscal
Imports Wait.BLL
Imports RPT.Vendas.Generic
Imports VIew.Cadastros
Imports Loguin.Entidades
Imports Key.Entidades
Imports Loguin.BLL
Imports Vendas.BLL
Imports EmailUnidanfe.BLL
Imports Financeiro.BLL
Imports Key.EmpresaBLL
Imports View.Financeiro

Imports Cadastro.BLL


Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region " Declarações "

    'dt para gerar o relatóro de documentos 

    'contole para o Numerador 

    'variaveis que usei para os calculos..
    'Variável para no caso de verificar se usarei produtos Agrupados , ou não..

#End Region

#Region "MEU VAR"

#End Region

#Region "DTs"

#End Region

    ''' <summary>
    ''' Passes the current form state to frmEscolhaOS and shows it modally. Any exception is shown
    ''' in a message box, and the wait indicator is closed in every case.
    ''' </summary>
    Public Sub ImprimirDocumento()
        Try

            Dim oform As New frmEscolhaOS

            oform.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            oform.dtConfigGeral = dtConfigGeral
            oform._pathApp = _pathApp
            oform.executavelUninfe = executavelUninfe
            oform.permissaoUsuario = permissaoUsuario
            oform.usuario = usuario
            oform.DadosEmpresaLogada = DadosEmpresaLogada
            oform.LinhaConexao = LinhaConexao
            oform.ShowInTaskbar = True


            oform.dtPessoa = dtPessoa
            oform.txtDoc = txtDoc.Text.Trim
            oform.oVendedor = txtCVend.Text.Trim
            ' Both Tag values must be set before printing: ToString on a Nothing Tag throws, and
            ' the outer Catch reports it.
            oform.picEnderecoCobranca = picEnderecoCobranca.Tag.ToString.Trim
            oform.picFazendaCliente = picFazendaCliente.Tag.ToString.Trim
            oform.dtLocalCliente = dtLocalCliente
            ' The parcel grid is passed only when the receipt form exists. If oFormRecebimento is
            ' Nothing, oform.dgParcelas is never assigned here.
            If Not oFormRecebimento Is Nothing Then
                If Not oFormRecebimento.dgParcelas Is Nothing Then
                    oform.dgParcelas = oFormRecebimento.dgParcelas
                Else
                    oform.dgParcelas = Nothing
                End If
            End If
            oform.dtCoi = dtCOI

            oform.dtEmissao = dtEmissao.Value
            ' Observation text goes to the dialog only when the observation form exists and
            ' reports temDados.
            If Not oFormOBS Is Nothing Then
                If oFormOBS.temDados = True Then
                    oform.txtObsDiversas = oFormOBS.txtObsDiversas.Text.Trim
                End If
            End If
            oform.dgvProdutos = dgvProdutos

            'As proximas duas linhas são as Mensagens de impressão.
            oform.mensagemPadrao1 = msgp1
            oform.mensagemPadrao2 = msgp2
            oform.dFuncionario = dtVendedor
            Try
                dtProdutoLista = Nothing
            Catch ex As Exception


            End Try
            ' dtProdutoLista is rebuilt from the product grid on every print, so the dialog
            ' receives a DataTable built from the rows as they stand at this moment.
            dtProdutoLista = New DataTable
            dtProdutoLista = dgvProdutos.GetDataTableFromDataGridView()
            oform.dtProdutoTMP = dtProdutoLista

            oform.ShowDialog()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The Class column of dtCOI's first row names the numbering table and picks the prefix. With
    ''' no operation rows, nothing is reserved and txtDoc is left as it is.
    ''' </summary>
    Public Sub NovoCodigoDoc()
        Try
            _ObterUltimoDoc = New ObterUltimoDocBo
            If dtCOI.Rows.Count = 0 Then Return
            retorno = _ObterUltimoDoc.TabelaExiste(dtCOI.Rows(0).Item("Class").ToString)

            ' First use of a class: define a starting number, create the table, then seed it with
            ' 1000 numerators from ultimoDoc. Each failing step closes the wait window and throws.
            If retorno = False Then
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCOI.Rows(0).Item("Class").ToString)
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions
                    Else
                        Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                        retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString)
                        blUsouNumero = False
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                        End If

                    End If


                ElseIf retorno = False Then
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                End If
            Else
                ' The table exists, so all documents of this class for type "VENDA" are loaded.
                ' Candidate numbers are checked against them to skip numbers already issued.
                Dim dt As New DataTable
                Try
                    dt = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCOI.Rows(0).Item("Class").ToString, "VENDA")

                Catch ex As Exception
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")

                End Try
                Wait.BLL.Wait.Show("Aguarde localizando um número de Documento disponível para uso.")

                ' Each pass fetches an available numerator and then does one of two things. It
                ' claims the numerator (status 1) and exits, or it deletes it because a document
                ' already carries it and tries again. If no numerator is returned, the loop exits
                ' with retorno False and txtDoc stays unchanged.
                While True
                    retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCOI.Rows(0).Item("Class").ToString())
                    If retorno = True Then


                        ' A candidate of 1 or below counts as not recovered. The user is warned,
                        ' the sequence is redefined, and 1000 numerators are added from one past
                        ' the defined value; for example, 57 gives ultimoDoc 58.
                        If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then
                            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", 6)
                            frmModalGlobal.ShowDialog()

                            'até aqui deveriamos inforamr qual é o ultimo Documento da tabela quando não é localizado o ultimo número disponível para utilização
                            retorno = _ObterUltimoDoc.DefinirNumeroSequencia()

                            If retorno = True Then
                                ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1

                            Else
                                Wait.BLL.Wait.Close()
                                Throw New ObterUltimaNFeExceptions()
                            End If
                            Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                            retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString)
                            blUsouNumero = False
                        End If
                        ' Existing documents are compared by full code: the prefix plus the number
                        ' zero-filled to 7 digits. For example, class PEDIDO and numerator 42 give
                        ' "PD0000042", matched against the Documento column.
                        If dt.Rows.Count > 0 Then
                            Dim Doc As String
                            ' Prefix map: PROPOSTA becomes OR, PEDIDO becomes PD, and REQUISIÇÃO
                            ' or RQ becomes RQ. Any other class text is used as its own prefix.
                            ' The same map is repeated below for txtDoc.
                            Select Case dtCOI.Rows(0).Item("Class").ToString.Trim
                                Case "PROPOSTA"
                                    Doc = "OR"
                                Case "PEDIDO"
                                    Doc = "PD"
                                Case "REQUISIÇÃO", "RQ"
                                    Doc = "RQ"
                                Case Else
                                    Doc = dtCOI.Rows(0).Item("Class").ToString.Trim
                            End Select

                            Dim dthelper As New DataTable
                            Dim sPedido As String = Doc & ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString, 7)
                            'JÁ QUE NAO ESTA VAZIA,  PRECISO SABER SE ALGUM REGISTRO  ESTA PRENCIOANDO ESTAR COLUNA COM O ULTIMO REGISTRO.
                            Try
                                ' CopyToDataTable throws when no row matches. The Catch then
                                ' leaves dthelper as the empty table created above, so "no match"
                                ' falls through to the count test.
                                dthelper = dt.AsEnumerable.Where(Function(x) x.Item("Documento") = sPedido).CopyToDataTable
                            Catch ex As Exception
                                Wait.BLL.Wait.Close()
                            End Try

                            ' No document uses this number, so it is marked with status 1 and the
                            ' search ends. When a document does use it, the numerator is deleted
                            ' from the table and the loop asks for the next one.
                            If dthelper.Rows.Count = 0 Then
                                'ESTA JOGADO NO DEDO , JÁ QUE ELE FOI EXCLUIDO DO BANCO, pois este registro foi utilizado e não podemos deixar o vazio
                                retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0).Item("Class").ToString)
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                                Else
                                    blUsouNumero = False

                                    Exit While
                                End If
                            Else
                                'VOU EXCLUIR AQUI ESSA SQUÊNCIA com instrução de sql a seguir',
                                retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString, dtCOI.Rows(0).Item("Class").ToString)
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                                End If
                            End If
                        Else

                            ' No documents of this class exist at all, so the first available
                            ' numerator is claimed with status 1 straight away.
                            retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0).Item("Class").ToString)
                            If retorno = False Then
                                Wait.BLL.Wait.Close()
                                Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")

                            Else
                                blUsouNumero = False
                            End If
                            Exit While

                        End If

                    Else
                        Exit While
                    End If
                End While
            End If

            ' On success the number is shown in red in txtDoc and the grid checks run again. Then
            ' 10 more numerators are appended to the table from ultimoDoc.
            If retorno = True Then
                'ESTE é o numerador total 
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                Dim Doc As String
                Select Case dtCOI.Rows(0).Item("Class").ToString.Trim
                    Case "PROPOSTA"
                        Doc = "OR"
                    Case "PEDIDO"
                        Doc = "PD"
                    Case "REQUISIÇÃO", "RQ"
                        Doc = "RQ"
                    Case Else
                        Doc = dtCOI.Rows(0).Item("Class").ToString.Trim
                End Select

                txtDoc.Text = Doc & ZeroFill(ultimoDoc.ToString, 7)
                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString)
            End If
        Catch ex As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & "Informe o problema ao Suporte.!!!", ex.Message)
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)
        Finally
            ' Every exit path closes the wait window, drops the numbering BO and forces a garbage
            ' collection.
            Wait.BLL.Wait.Close()
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Sets ultimoDoc's status back to 0 for the loaded class, the reverse of the status 1 that
    ''' NovoCodigoDoc sets. Nothing is done when no operation is loaded or when txtDoc reads "Caixa
    ''' Livre".
    ''' </summary>
    Public Sub Liberanumero()
        Try


            If dtCOI.Rows.Count = 0 Then Return
            'Libera o numero anterior : 
            If txtDoc.Text.Trim <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo
                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, dtCOI.Rows(0).Item("Class").ToString.Trim)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Resets tables, the product grid, the helper forms and the working flags. With Limpar True,
    ''' it also blanks every text box, check box and combo in pnDados, formatting numeric boxes as
    ''' zero with their own decimals, and then disables the panel.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False,
                               Optional ByVal pagina As Integer = 0)

        lblProdutosVenda.Visible = False


        picInfoCoi.Visible = False

        txtDoc.Text = ""

        dtProdutoA = Nothing
        dtProdutoA = New DataTable

        dtProdutosDGV.Clear()

        dtProdutosDGV = New DataTable


        dgvProdutos.DataSource = Nothing

        ' dgvProdutos takes the control held in dgvProdutosTMP. After its rows are cleared,
        ' dgvProdutosTMP is pointed back at it, so both fields then refer to the same grid.
        dgvProdutos = dgvProdutosTMP

        Try
            dgvProdutos.Rows.Clear()
        Catch ex As Exception

        End Try

        dgvProdutos.Refresh()

        dtProdutosDGV = dgvProdutos.GetDataTableFromDataGridView()
        dgvProdutosTMP = dgvProdutos


        'controle para o formRecebimento
        'Se o conteudo não  for vazio limpa o form.
        If oFormOBS Is Nothing Then oFormOBS = New frmObservacao
        If oFormRecebimento Is Nothing Then oFormRecebimento = New frmRecebimento
        Try
            If Not oFormOBS Is Nothing Then
                oFormOBS.Dispose()
                oFormOBS = Nothing
                oFormOBS = New frmObservacao
            Else
                oFormOBS = New frmObservacao
            End If

        Catch ex As Exception

        End Try


        dtPessoa = Nothing
        dtPessoa = New DataTable

        linhaTotalizada = 0
        tonoGrid = False
        retorno = Nothing
        toEditandoaCelula = False

        sLblCustoTT = Nothing
        sLucroLiq = Nothing
        sValorTT = Nothing
        sSngLucro = Nothing
        dblCusto = Nothing
        vMI = Nothing


        ' ultimoDoc is cleared here. A reserved number can only be handed back by Liberanumero
        ' before this reset, since that method reads ultimoDoc.
        ultimoDoc = ""
        blUsouNumero = Nothing
        jaExecuteiele = False
        blPesquisando = False
        _JaPasseiPorIsso = False
        adicioneiNovaLinha = False
        _passeiPorumProcessoDeTroca = False
        percentual = False
        queroVermaisInformacoescomoessa = Nothing
        VouusarAgrupados = Nothing
        ' Clearing the product form's list is wrapped in Try because oFormProduto may not exist
        ' yet. Any failure is ignored.
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)


        Catch ex As Exception
        End Try
        percentualDescontoAplicar = 0
        percentualAcresAplicar = 0
        qRowSelecionada = 99999

        MotivoBloqueio = ""


        If Limpar = True Then

            For Each c As Control In Me.pnDados.Controls
                If TypeOf c Is SolarTextBox_ Then
                    Dim TB As SolarTextBox_ = CType(c, SolarTextBox_)

                    If TB.MEUTipodeCampo = SolarTextBox_.TipoCampo.Numerico Then

                        If Limpar = True Then TB.Text = FormatNumber(0, TB.MEUDecimais)
                    Else
                        If Limpar = True Then TB.Text = ""
                    End If

                End If

                If TypeOf c Is CheckBox Then
                    Dim CB As CheckBox = CType(c, CheckBox)
                    If Limpar = True Then CB.Checked = False
                End If

                If TypeOf c Is SolarComboBox_ Then
                    Dim CB As SolarComboBox_ = CType(c, SolarComboBox_)
                    If Limpar = True Then CB.Text = ""
                End If

            Next

        End If

        btnLimpar.Enabled = True
        btnNovo.Enabled = True
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnPesquisar.Tag = "nao"


        txtCClifor.Tag = "d"
        ' Totals and grid checks run on the emptied grid, then configuration is reloaded, so
        ' settings applied by CarregaConfiguracoes override the values reset above.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()
        If Limpar = True Then pnDados.Enabled = False
        Me.TopMost = False
        ' The emission date goes back to today. FormatDateTime yields a string, which is converted
        ' back to a Date on assignment.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        CarregaConfiguracoes()

    End Sub

    ''' <summary>
    ''' Presets the lookup to REQUISIÇÃO / ENTRADAS, shows it modally and reads the choice from
    ''' shared fields on frmCOnsultaCOI. With oRetornoemVariavel True, the combo, idCoiPadrao and
    ''' obsCoi are left alone, but RelacaoCOI still runs for any positive code.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New frmCOnsultaCOI
            oFormCOI.dtConfigGeral = Me.dtConfigGeral
            oFormCOI.usuario = usuario
            ' These filters are set on the type, not the oFormCOI instance, so they persist for
            ' later lookups in the process.
            frmCOnsultaCOI._ScboClass = "REQUISIÇÃO"
            frmCOnsultaCOI._ScboTipo = "ENTRADAS"
            oFormCOI.DadosEmpresaLogada = Me.DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()


            ' A code of zero or less means nothing was chosen, and the current selection and dtCOI
            ' stay unchanged.
            If Val(frmCOnsultaCOI._sCCoi) > 0 Then
                If Not oRetornoemVariavel Then
                    idCoiPadrao = frmCOnsultaCOI._sCCoi
                    cboCOi.Text = ZeroFill(frmCOnsultaCOI._sCCoi.ToString, 5) & "  " & frmCOnsultaCOI._sNcoi.ToString
                    obsCoi = frmCOnsultaCOI._ObsCoi
                    cboCOi.SelectAll()
                    cboCOi.Focus()
                End If
            End If
            If frmCOnsultaCOI._sCCoi > 0 Then RelacaoCOI(frmCOnsultaCOI._sCCoi)


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the operation for idCoi, limited to REQUISIÇÃO, direction "E" and no NFS-e. A Nothing
    ''' result raises the custom exception, which is reported and hides picInfoCoi.
    ''' </summary>
    Public Sub RelacaoCOI(ByVal idCoi As Integer)
        Try
            If Val(idCoi) <= 0 Then Return
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, , "REQUISIÇÃO", "E", ObterOperacoesInternasBo.Apenas.COI_e_NCOI, , ObterOperacoesInternasBo.MostrarNFSe.NAO)
            If dtCOI Is Nothing Then Throw New ObterOperacoesInternasExceptions
            ' When a row is found, the combo shows "00012  name"-style text, and focus moves to
            ' the first missing input: client, then seller. If both are filled and the grid is
            ' empty, product entry opens instead. With no rows, the combo, obsCoi and the info
            ' icon are cleared.
            If dtCOI.Rows.Count > 0 Then
                cboCOi.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString
                picInfoCoi.Visible = True
                If txtCClifor.Text.Trim = "" Then
                    txtCClifor.Focus()
                ElseIf txtCVend.Text.Trim = "" Then
                    txtCVend.Focus()
                ElseIf dgvProdutos.Rows.Count = 0 Then
                    AdicionarProdutoNoGrid(True)

                End If
            Else

                cboCOi.Focus()
                obsCoi = ""
                picInfoCoi.Visible = False
                cboCOi.Text = ""
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cboCCusto from the cost centers returned for ccusto, with items formatted as the
    ''' 5-digit code, a space and the name. The combo is cleared first, so after a failure it holds
    ''' only the items added before the error.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto)
            If dtCentroDecustos Is Nothing Then Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            For Each r As DataRow In dtCentroDecustos.Rows
                Dim _ccusto As Integer = r("CCusto")
                Dim _nCusto As String = r("NCusto").ToString
                cboCCusto.Items.Add(ZeroFill(_ccusto.ToString, 5) & " " & _nCusto.ToString)
            Next
        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
