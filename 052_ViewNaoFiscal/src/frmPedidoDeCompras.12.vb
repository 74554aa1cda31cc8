' Code for the purchase-order form covering printing, document numbering, form reset and loading
' of the internal operation and cost-centre lists. RelacaoCOI fills dtCOI, and its "Class" column
' drives NovoCodigoDoc, Liberanumero and ImprimirDocumento. NovoCodigoDoc reserves a free number
' by setting its status to 1, and Liberanumero sets it back to 0, with ultimoDoc holding the
' number between the two calls. LimparControles resets the shared fields and grids and then
' reloads configuration. Most methods end by closing the shared Wait window and showing any
' failure in a MetroMessageBox through frmModalGlobal.
#Region "Imports"

Imports Solar.Core
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.PowerPacks


#End Region

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the current document either through ImprimirDocumento2, when the second option of
    ''' cboManterPadrao is chosen, or by copying the form's state into a frmEscolhaOS dialog and
    ''' showing it modally.
    ''' </summary>
    Public Sub ImprimirDocumento()

        If cboManterPadrao.SelectedIndex = 1 Then
            ImprimirDocumento2()
        Else

            Try
                Dim fimp As New RPT.Vendas.Generic.frmEscolhaOS
                ' dt_uninfeEmpresaSelecionada is assigned on the class itself, not on the fimp
                ' instance, so the value is shared by every frmEscolhaOS.
                RPT.Vendas.Generic.frmEscolhaOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                fimp.dtConfigGeral = dtConfigGeral
                fimp._pathApp = _pathApp
                fimp.executavelUninfe = executavelUninfe
                fimp.permissaoUsuario = permissaoUsuario
                fimp.usuario = usuario
                fimp.oVendedor = txtCVend.Text.Trim
                fimp.DadosEmpresaLogada = DadosEmpresaLogada
                fimp.LinhaConexao = LinhaConexao
                fimp.ShowInTaskbar = True
                fimp.dtPessoa = dtPessoa
                fimp.txtDoc = txtDoc.Text.Trim
                ' Reading Tag.ToString on these pictures throws when a Tag is Nothing, and the
                ' outer Catch then shows the error instead of opening the dialog.
                fimp.picEnderecoCobranca = picEnderecoCobranca.Tag.ToString.Trim
                fimp.picFazendaCliente = picFazendaCliente.Tag.ToString.Trim
                fimp.dtLocalCliente = dtLocalCliente
                ' When oFormRecebimento is Nothing, fimp.dgParcelas is left at whatever default
                ' the dialog has; it is set only when the receipt form exists.
                If Not oFormRecebimento Is Nothing Then
                    If oFormRecebimento.dgParcelas IsNot Nothing Then
                        fimp.dgParcelas = oFormRecebimento.dgParcelas
                    Else
                        fimp.dgParcelas = Nothing
                    End If
                End If
                fimp.dtCoi = dtCOI
                fimp.dtEmissao = dtEmissao.Value
                ' Free-text observations are passed only when the observation form exists and
                ' reports that it holds data.
                If Not oFormOBS Is Nothing Then
                    If oFormOBS.temDados Then
                        fimp.txtObsDiversas = oFormOBS.txtObsDiversas.Text.Trim
                    End If
                End If
                fimp.dgvProdutos = dgvProdutos
                fimp.mensagemPadrao1 = msgp1
                fimp.mensagemPadrao2 = msgp2
                fimp.dFuncionario = dtVendedor
                ' The product list is rebuilt from the grid on every print, so the dialog receives
                ' a snapshot that matches what is on screen at that moment.
                Try
                    dtProdutoLista = Nothing
                Catch ex As Exception

                End Try
                dtProdutoLista = New DataTable
                dtProdutoLista = dgvProdutos.GetDataTableFromDataGridView
                fimp.dtProdutoTMP = dtProdutoLista
                fimp.ShowDialog()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                ' The Finally block closes the Wait window even on the ImprimirDocumento2 path's
                ' sibling branch and after an error, so no spinner is left open behind the message
                ' box.
                Wait.BLL.Wait.Close()
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Reserves the next free document number for the operation class in dtCOI and shows it in
    ''' txtDoc. If the numerator table for the class does not exist yet, it is created and seeded
    ''' with 1000 numbers, and the method jumps to Finalizar. Otherwise the numbers already used by
    ''' documents are loaded, a candidate is fetched, and any candidate already used is deleted
    ''' until a free one is found and marked with status 1.
    ''' </summary>
    Public Sub NovoCodigoDoc()

        Try

            _ObterUltimoDoc = New ObterUltimoDocBo
            ' Every later step reads dtCOI.Rows(0)("Class"), so nothing is done until RelacaoCOI
            ' has loaded an operation.
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If
            retorno = _ObterUltimoDoc.TabelaExiste(dtCOI.Rows(0)("Class").ToString)

            If retorno = False Then
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCOI.Rows(0)("Class").ToString)
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions
                    End If
                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    ' Seeds the new table with 1000 numerators starting from the sequence that
                    ' DefinirNumeroSequencia produced.
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0)("Class").ToString)
                    blUsouNumero = False
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                    End If
                    GoTo Finalizar
                ElseIf retorno = False Then
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                End If
            End If

            Dim dtDocs As New DataTable
            Try
                ' This list of existing documents is loaded once, before the Localizar loop, and
                ' every candidate number is checked against it.
                dtDocs = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCOI.Rows(0)("Class").ToString, "VENDA")
            Catch ex As Exception
                Wait.BLL.Wait.Close()
                Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
            End Try
            Wait.BLL.Wait.Show("Aguarde localizando um número de Documento disponível para uso.")
Localizar:
            retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCOI.Rows(0)("Class").ToString)
            If retorno = True Then
                ' A candidate of 0, below 0 or exactly 1 is treated as unknown, so the user is
                ' asked to confirm it or give the last number used. The sequence then restarts one
                ' above what DefinirNumeroSequencia returns, and 1000 more numerators are added.
                If _ObterUltimoDoc.ultimoDoc <= 0 Or _ObterUltimoDoc.ultimoDoc = 1 Then
                    frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", 6)
                    frmModalGlobal.ShowDialog()
                    retorno = _ObterUltimoDoc.DefinirNumeroSequencia
                    If retorno = True Then
                        ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                    Else
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions
                    End If
                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0)("Class").ToString)
                    blUsouNumero = False
                End If

                If dtDocs.Rows.Count > 0 Then
                    Dim stt As String = dtCOI.Rows(0)("Class").ToString.Trim
                    Dim stc As String

                    ' Maps the class to the prefix used in NumDoc: PROPOSTA becomes OR, PEDIDO
                    ' becomes PD and P.COMPRA becomes PC. Any other class is used unchanged as its
                    ' own prefix.
                    Select Case stt
                        Case Is = "PROPOSTA"
                            stc = "OR"
                        Case Is = "PEDIDO"
                            stc = "PD"
                        Case Is = "P.COMPRA"
                            stc = "PC"

                        Case Else
                            stc = dtCOI.Rows(0)("Class").ToString.Trim
                    End Select
                    Dim dtaux As New DataTable
                    Dim sdocTMP As String = stc & _ObterUltimoDoc.ultimoDoc.ToString.ZeroFill(7)
                    Try
                        ' CopyToDataTable throws when no row matches, and the Catch swallows this,
                        ' so dtaux stays the empty table created above. That empty result is how a
                        ' free number is detected.
                        dtaux = dtDocs.AsEnumerable.Where(Function(x) x.Field(Of String)("NumDoc") = sdocTMP).CopyToDataTable
                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                    End Try
                    ' No existing document carries this number, so it is marked with status 1 (in
                    ' use). Liberanumero later resets it to 0.
                    If dtaux.Rows.Count = 0 Then
                        retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, dtCOI.Rows(0)("Class").ToString)
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                        End If
                        blUsouNumero = False

                    Else
                        ' The candidate is already used by a document, so it is deleted from the
                        ' numerator table and the search restarts at Localizar. The loop ends only
                        ' when a free number turns up or a call fails.
                        retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString(), dtCOI.Rows(0)("Class").ToString)
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                        End If
                        GoTo Localizar
                    End If
                Else
                    ' With no documents of this class on file, the first candidate is accepted
                    ' without any check.
                    retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString(), 1, dtCOI.Rows(0)("Class").ToString)
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                    End If
                    blUsouNumero = False
                End If

            End If

' If UltimoNumeradorDisponivel returned False, retorno is still False here and txtDoc keeps its
' previous value without any message.
Finalizar:
            If retorno = True Then
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                Dim stt As String = dtCOI.Rows(0)("Class").ToString.Trim
                Dim stc As String

                Select Case stt
                    Case Is = "PROPOSTA"
                        stc = "OR"
                    Case Is = "PEDIDO"
                        stc = "PD"
                    Case Is = "P.COMPRA"
                        stc = "PC"

                    Case Else
                        stc = dtCOI.Rows(0)("Class").ToString.Trim
                End Select
                ' The red fore colour marks the number as newly reserved. The displayed value is
                ' the same prefix followed by ZeroFill(7) of the number, as used for the NumDoc
                ' lookup above.
                txtDoc.Text = stc & ultimoDoc.ToString.ZeroFill(7)
                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()
                ' Tops up the table with 10 more numerators after the reserved one, so later calls
                ' still find candidates.
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, dtCOI.Rows(0)("Class").ToString)
            End If

        Catch ex As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & "Informe o problema ao Suporte.!!!", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Me.btnLimpar_Click(Nothing, Nothing)
        Finally
            Wait.BLL.Wait.Close()
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Releases the number held in ultimoDoc by setting its status back to 0, the counterpart of
    ''' the status 1 written by NovoCodigoDoc. It does nothing when no operation is loaded or txtDoc
    ''' shows "Caixa Livre".
    ''' </summary>
    Public Sub Liberanumero()

        Try
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If
            If txtDoc.Text.Trim <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo
                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, dtCOI.Rows(0)("Class").ToString.Trim)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroDoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the form for a new document. It clears the product grid and its tables, recreates the
    ''' helper forms, zeroes totals and flags, and resets the buttons. When Limpar is True it also
    ''' blanks the editable controls in pnDados and disables that panel. Configuration is reloaded
    ''' last so that its defaults replace the cleared values.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        lblProdutosVenda.Visible = False
        picInfoCoi.Visible = False
        txtDoc.Text = ""
        repetindo = False
        dtProdutosDGV.Clear()
        dtProdutosDGV = New DataTable
        dgvProdutos.DataSource = Nothing
        Dim eeeee As System.Exception
        ' dgvProdutos is pointed at dgvProdutosTMP before clearing, so the rows cleared below and
        ' the table rebuilt from the grid come from that grid.
        dgvProdutos = dgvProdutosTMP


        Try
            dgvProdutos.Rows.Clear()
        Catch ex As Exception
            eeeee = ex
        End Try

        dgvProdutos.Refresh()

        dtProdutosDGV = dgvProdutos.GetDataTableFromDataGridView
        Dim xs As Exception
        If oFormOBS Is Nothing Then
            oFormOBS = New frmObservacao
        End If
        ' The receipt form is created only when missing, so an existing instance and its
        ' installments are kept across resets.
        If oFormRecebimento Is Nothing Then
            oFormRecebimento = New Fiscal.frmRecebimento
        End If
        Dim eeee As Exception


        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception
            eeee = ex
        End Try


        Try
            ' The observation form is always disposed and recreated here, so the form created
            ' above is replaced straight away.
            If Not oFormOBS Is Nothing Then
                oFormOBS.Dispose()
                oFormOBS = Nothing
                oFormOBS = New frmObservacao
            Else
                oFormOBS = New frmObservacao
            End If

        Catch ex As Exception
            xs = ex
        End Try


        dtPessoa = Nothing
        dtPessoa = New DataTable

        dtProdutoA = Nothing
        dtProdutoA = New DataTable

        queroVermaisInformacoescomoessa = False
        VouusarAgrupados = False
        linhaTotalizada = 0
        tonoGrid = False
        retorno = False
        toEditandoaCelula = False
        sLblCustoTT = 0
        sLucroLiq = 0
        sValorTT = 0
        sSngLucro = 0
        dblCusto = 0
        vMI = 0
        ' Clearing ultimoDoc and blUsouNumero drops any reserved number without calling
        ' Liberanumero, so the number's status in the table stays as it was.
        ultimoDoc = ""
        blUsouNumero = False
        jaExecuteiele = False
        blPesquisando = False
        _JaPasseiPorIsso = False
        adicioneiNovaLinha = False
        _passeiPorumProcessoDeTroca = False


        percentualDescontoAplicar = 0
        percentualAcresAplicar = 0
        percentual = False
        qRowSelecionada = 99999
        MotivoBloqueio = ""

        If Limpar Then

            For Each x As Control In pnDados.Controls
                If TypeOf x Is SolarTextBox_ Then
                    Dim xTexto As SolarTextBox_ = x
                    ' Decimal fields get zero formatted with the field's own decimal count, so a
                    ' field with MEUDecimais of 2 shows 0 with two decimal places. All other
                    ' SolarTextBox_ fields become empty.
                    If xTexto.MEUTipodeCampo = SolarTextBox_.TipoCampo._Decimal Then
                        If Limpar Then
                            xTexto.Text = (FormatNumber(0, xTexto.MEUDecimais))
                        End If
                    Else
                        If Limpar Then
                            xTexto.Text = ""
                        End If
                    End If
                End If

                If TypeOf x Is CheckBox Then
                    Dim xCheck As CheckBox = x
                    If Limpar Then
                        xCheck.Checked = False
                    End If
                End If

                If TypeOf x Is SolarComboBox_ Then
                    Dim xSCbo As SolarComboBox_ = x
                    If Limpar Then
                        xSCbo.Text = ""
                    End If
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
        ' Totals and grid checks run after the grid and counters are cleared, so the labels show
        ' zero values.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()

        If Limpar Then
            pnDados.Enabled = False
        End If

        Me.TopMost = False

        ' The issue date goes back to today, truncated to a short date.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        CarregaConfiguracoes()

    End Sub


    ''' <summary>
    ''' Opens the operation search dialog filtered to P.COMPRA and SAIDAS through shared members of
    ''' frmCOnsultaCOI, and reads the chosen code and name back from other shared members. Unless
    ''' oRetornoemVariavel is True, the combo, idCoiPadrao and obsCoi are filled as well. Any
    ''' positive code is then loaded through RelacaoCOI.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI(Optional ByVal oRetornoemVariavel As Boolean = False)

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New Cadastros.frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            Cadastros.frmCOnsultaCOI._ScboClass = "P.COMPRA"
            Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS"
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The Wait window is closed before ShowDialog so it does not stay over the modal
            ' search form.
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()
            If Val(Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If oRetornoemVariavel = False Then
                    idCoiPadrao = CInt(Cadastros.frmCOnsultaCOI._sCCoi)
                    cboCOi.Text = CStr(Cadastros.frmCOnsultaCOI._sCCoi).ZeroFill(5) & "  " & Cadastros.frmCOnsultaCOI._sNcoi.ToString
                    obsCoi = Cadastros.frmCOnsultaCOI._ObsCoi
                    cboCOi.SelectAll()
                    cboCOi.Focus()
                End If
            End If
            ' RelacaoCOI runs whatever oRetornoemVariavel says, so dtCOI is reloaded even when the
            ' combo is left untouched.
            If CDbl(Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                RelacaoCOI(CInt(Cadastros.frmCOnsultaCOI._sCCoi))
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the internal operation idCoi for the P.COMPRA class into dtCOI, the table that
    ''' numbering and printing read from. It shows the operation in cboCOi and then moves focus to
    ''' the first missing field: client, then seller, and otherwise adds a first product row when
    ''' the grid is empty.
    ''' </summary>
    Public Sub RelacaoCOI(ByVal idCoi As Integer)

        Try
            ' Ids of zero or below are ignored, and dtCOI keeps its previous content.
            If Val(idCoi) <= 0 Then Exit Sub

            ' Selecione a operação interna
            Dim operacao As ObterOperacoesInternasBo.Operacao = ObterOperacoesInternasBo.Operacao.Saidas
            Dim retornoesperado As ObterOperacoesInternasBo.Apenas = ObterOperacoesInternasBo.Apenas.Operacao_Interna

            ' Selecione o tipo do pedido; P.VENDA ou VENDA. 
            Dim classificacao As String = "P.COMPRA"
            Dim tipoDoc As String = ""

            ' Se você selecionar apenas "Operações Internas", o tipo do pedido "P.COMPRA, P.VENDA, VENDA etc" será ignorado. 
            ' Se selecionar "Procedimentos" o tipo do pedido "P.COMPRA etc" será levado em consideração e exportado apenas as operações que contemplam os parâmetros informados acima.
            ' Mas se selecionar "Procedimento/Operações Internas" a resposta será : Trará as Operações Internas juntamente com os Procedimentos de seu tipos Selecionados acima 
            ' (Procedimentos/Pedidos e ou a operação interna em si). 

            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(CStr(idCoi), , classificacao, "S", , tipoDoc, ObterOperacoesInternasBo.MostrarNFSe.AmbosNFeNFSe)

            ' A Nothing result is turned into ObterOperacoesInternasExceptions, so it reaches the
            ' dedicated message below and not the generic one.
            If dtCOI Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If
            If dtCOI.Rows.Count > 0 Then

                cboCOi.Text = dtCOI.Rows(0)("CCOi").ToString.ZeroFill(5) & "  " & dtCOI.Rows(0)("NCoi").ToString
                obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
                picInfoCoi.Visible = True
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
                cboCOi.Focus()
                obsCoi = ""
                picInfoCoi.Visible = False
                cboCOi.Text = ""
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
            Me.picInfoCoi.Visible = False
            Exit Sub
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Me.picInfoCoi.Visible = False
            Exit Sub
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Refills cboCCusto with one "code name" entry per cost centre, the code given by ZeroFill(5).
    ''' A ccusto of 0 is passed straight to ObterRelacaoCentroDeCustos.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)

        ' The combo is cleared before the query, so it stays empty when loading fails.
        cboCCusto.Items.Clear()

        Try

            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")

            If dtCentroDecustos Is Nothing Then
                ' A Nothing result is shown as an informational message (type 6) rather than an
                ' error, since it means no cost centres are registered.
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")

            End If

            Dim iCCusto As Integer
            Dim sNCusto As String
            For Each row As DataRow In dtCentroDecustos.Rows
                ' The CCusto field is converted implicitly to Integer, and a value that cannot be
                ' converted drops into the generic Catch after the earlier rows have already been
                ' added.
                iCCusto = row("CCusto")
                sNCusto = row("NCusto").ToString

                cboCCusto.Items.Add(iCCusto.ToString.ZeroFill(5) & " " & sNCusto.ToString)

            Next


        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
