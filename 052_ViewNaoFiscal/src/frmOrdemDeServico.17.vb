' Reserves and releases document numbers for the service-order form and resets the form between
' documents. NovoCodigoDoc asks ObterUltimoDocBo for the next free number for the current type key
' and shows it in txtDoc. Liberanumero puts that number back to status 0. The type key is "OA"
' when the first cboTipoOS option is selected and otherwise the Class of dtCOI's first row, so
' RelacaoCOI, usually reached through ChamaFormPesquisaCOI, must fill dtCOI before numbering can
' happen. LimparControles clears grids, child forms, flags and totals, re-enables the type
' selector and reloads configuration. ChamaFormPesquisaVeiculoCliente fills dtVeiculos for the
' client code in txtCClifor.
Imports System.Data.SqlClient
Imports View.NaoFiscal.frmAbreDocumentoNaoFiscal
Imports View.NaoFiscal.frmTecnicosOS
Imports Key.Entidades
Imports Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Vendas.BLL
Imports System.Linq
Imports Key.BLL
Imports Key.LOG
Imports Solar.Core
Imports ChamaBoleto.BLL
Imports GENERIC.BLL
Imports Wait.BLL
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Two paths lead to a number. When no numbering table exists for the type key, a starting
    ''' number is defined, the table is created and then seeded. When the table exists, the next
    ''' available numerator is checked against the stored documents until an unused one is reserved.
    ''' Both paths then meet at sairobrabalho, which shows the number.
    ''' </summary>
    Sub NovoCodigoDoc()
        Try
            _ObterUltimoDoc = New ObterUltimoDocBo

            ' Every step below reads dtCOI.Rows(0), so with an empty dtCOI no number is assigned.
            If dtCOI.Rows.Count = 0 Then Exit Sub


            ' This expression is the table key, and it is repeated in each call below. All copies
            ' must stay identical, or the numerator would be read from one table and changed in
            ' another.
            retorno = _ObterUltimoDoc.TabelaExiste(If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))

            If retorno = False Then

                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()

                If retorno = True Then

                    ultimoDoc = _ObterUltimoDoc.ultimoDoc

                    retorno = _ObterUltimoDoc.CriarTabeloDoc(If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))

                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions

                    Else
                        Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                        ' Seeds 1000 numerators starting at ultimoDoc. On success retorno stays
                        ' True, and the block after sairobrabalho reads the number back and
                        ' displays it.
                        retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
                        blUsouNumero = False
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                        End If
                    End If
                Else
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")

                    End If
                End If

            Else

                Dim _dtTodosDocumentos As New DataTable
                Try
                    ' The documents come from TMP_DOS for the first type option and from VENDA
                    ' otherwise. They are used below to test whether the candidate number is
                    ' already taken.
                    _dtTodosDocumentos = _ObterUltimoDoc.RelacionaTodosDocumentos(If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString), If(cboTipoOS.SelectedIndex = 0, "TMP_DOS", "VENDA"))
                Catch ex As Exception
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
                End Try


                Wait.BLL.Wait.Show("Aguarde localizando um número de Documento disponível para uso.")
' Start of the retry loop. Each pass takes the next available numerator. A number that already
' belongs to a stored document is deleted from the table, and the loop comes back here.
RefazNumerador:
                retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
                If retorno = False Then
                    ' A failed lookup jumps to sairobrabalho with retorno False. No exception is
                    ' raised and txtDoc is left unchanged.
                    GoTo sairobrabalho
                ElseIf _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then
                    frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    retorno = _ObterUltimoDoc.DefinirNumeroSequencia()

                    If retorno = True Then
                        ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                    Else
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions
                    End If

                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
                    blUsouNumero = False
                End If
                If _dtTodosDocumentos.Rows.Count > 0 Then

                    Dim sMontadoc As String


                    ' The prefix must match the one in the stored document numbers. PROPOSTA maps
                    ' to "OR", PEDIDO maps to "PD", and any other Class is used trimmed as it is.
                    Select Case dtCOI.Rows(0).Item("Class").ToString.Trim
                        Case "PROPOSTA"
                            sMontadoc = "OR"
                        Case "PEDIDO"
                            sMontadoc = "PD"
                        Case Else
                            sMontadoc = dtCOI.Rows(0).Item("Class").ToString.Trim
                    End Select
                    Dim dtDocumento As New DataTable

                    ' Example: with Class "PEDIDO" and numerator 42, numerodoc is "PD" followed by
                    ' ZeroFill("42", 7), and that string is compared with the trimmed Documento
                    ' column.
                    Dim numerodoc As String = (sMontadoc) & ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString, 7)

                    Try
                        ' CopyToDataTable throws when no row matches. The catch keeps the empty
                        ' dtDocumento created above, so a number that no document uses falls into
                        ' the Rows.Count = 0 branch.
                        dtDocumento = _dtTodosDocumentos.AsEnumerable().Where(Function(x) x.Field(Of String)("Documento").Trim = (numerodoc)).CopyToDataTable

                    Catch ee As Exception
                        Wait.BLL.Wait.Close()
                    End Try

                    If dtDocumento.Rows.Count = 0 Then


                        ' The number is unused. Its status is set to 1 to reserve it, and control
                        ' jumps to the display step.
                        retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))

                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")

                        End If
                        blUsouNumero = False
                        GoTo sairobrabalho
                    Else
                        ' The number is already used by a stored document. Its numerator row is
                        ' removed so that the next lookup returns a different one.
                        retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")

                        End If
                        GoTo RefazNumerador
                    End If
                Else
                    ' When no documents of this type exist at all, the numerator that was found is
                    ' reserved directly, with no comparison.
                    retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")

                    End If
                    blUsouNumero = False
                End If

sairobrabalho:

            End If
            ' Reached with retorno True from the seeding path or the reservation path. Any failure
            ' before this point either threw or left retorno False.
            If retorno = True Then

                ultimoDoc = _ObterUltimoDoc.ultimoDoc

                Dim sMontadoc As String

                Select Case dtCOI.Rows(0).Item("Class").ToString.Trim
                    Case "PROPOSTA"
                        sMontadoc = "OR"
                    Case "PEDIDO"
                        sMontadoc = "PD"
                    Case Else
                        sMontadoc = dtCOI.Rows(0).Item("Class").ToString.Trim
                End Select

                ' The first type option always shows the "OA" prefix, whatever the Class is.
                If cboTipoOS.SelectedIndex = 0 Then sMontadoc = "OA"

                txtDoc.Text = (sMontadoc) & ZeroFill(ultimoDoc.ToString, 7)


                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False

                VerificaDadosDataGridProdutosVenda()
                ' Asks for a further batch of 10 numerators starting at ultimoDoc, with the same
                ' call the seeding steps use with 1000.
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))
            End If
            ' The type selector is locked once numbering has run. LimparControles enables it
            ' again.
            cboTipoOS.Enabled = False
        Catch ee As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & "Informe o problema ao Suporte.!!!", ee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)

        Finally
            ' This runs on every path. It closes the wait window and drops the business object, so
            ' each call builds a fresh ObterUltimoDocBo.
            Wait.BLL.Wait.Close()
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the status of ultimoDoc back to 0 under the current type key, the reverse of the status
    ''' 1 that NovoCodigoDoc sets. It is skipped when dtCOI is empty or txtDoc reads "Caixa Livre".
    ''' Either numbering exception is shown to the user and not rethrown.
    ''' </summary>
    Sub Liberanumero()
        Try
            If dtCOI.Rows.Count = 0 Then Exit Sub
            If txtDoc.Text.Trim <> "Caixa Livre" Then
                _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo
                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, If(cboTipoOS.SelectedIndex = 0, "OA", dtCOI.Rows(0).Item("Class").ToString))

            End If
        Catch ee As ObterUltimaNFeExceptions

            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch eee As ObterUltimaNFCeExceptions

            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, eee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new document. With Limpar True it also blanks the inputs inside
    ''' pnDados and then disables that panel. Decimal SolarTextBox_ fields get zero formatted with
    ''' their own decimal count, other text boxes and combos become empty, and checkboxes are
    ''' unchecked.
    ''' </summary>
    Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)

        picEnderecoCobranca.Tag = "p"
        picFazendaCliente.Tag = "p"
        txtCClifor.Enabled = True
        lblProdutosVenda.Visible = False
        picInfoCoi.Visible = False
        btnPesquisar.Tag = "nao"
        txtDoc.Text = ("")
        repetindo = False
        ' This flag stays True through the whole reset and is set back to False only after
        ' LimpaConversao near the end.
        processoConversaoIniciado = True

        dtProdutosDGV.Clear()

        dtProdutosDGV = New DataTable

        dgvProdutos.DataSource = Nothing
        ' DataSource is set to Nothing first because a bound grid refuses Rows.Clear. The backing
        ' table is then rebuilt from the grid's columns, and the cleared grid is stored back in
        ' dgvProdutosTMP. The OS grid below goes through the same steps.
        dgvProdutos = dgvProdutosTMP
        Try
            dgvProdutos.Rows.Clear()
        Catch ex As Exception

        End Try

        dgvProdutos.Refresh()
        dtProdutosDGV = GetDataTableFromDataGridView(dgvProdutos)

        dgvProdutosTMP = dgvProdutos

        dtProdutosDGVOSa.Clear()

        dgProdutosOSa.DataSource = Nothing
        dgProdutosOSa = dgvProdutosTMPOSa
        Try
            dgProdutosOSa.Rows.Clear()
        Catch ex As Exception

        End Try

        dgProdutosOSa.Refresh()
        dtProdutosDGVOSa = GetDataTableFromDataGridView(dgProdutosOSa)

        dgvProdutosTMPOSa = dgProdutosOSa
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception

        End Try

        Try
            ' Child forms are disposed and recreated so that each starts empty. Any exception here
            ' is swallowed.
            If oFormRecebimento IsNot Nothing Then

                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New View.Fiscal.frmRecebimento
            Else
                oFormRecebimento = New View.Fiscal.frmRecebimento
            End If
        Catch ex As Exception

        End Try
        Try
            If oFormOBS IsNot Nothing Then
                oFormOBS.Dispose()
                oFormOBS = Nothing
                oFormOBS = New frmObservacao
            Else
                oFormOBS = New frmObservacao
            End If
        Catch ex As Exception

        End Try

        Try
            If oFrmTecnicoOS IsNot Nothing Then
                oFrmTecnicoOS.ListaTecniCoseServicos.Clear()
                oFrmTecnicoOS.Dispose()
                oFrmTecnicoOS = Nothing
                oFrmTecnicoOS = New frmTecnicosOS

            Else
                oFrmTecnicoOS = New frmTecnicosOS
            End If
        Catch ex As Exception

        End Try

        ListaTecniCoseServicos.Clear()
        ListaTecniCoseServicos = New List(Of ListaTecnicosEServicosOS)

        listaDocsconversao.Clear()

        dtVeiculos.Clear()
        dtVeiculos = New DataTable

        ' These checks recreate a child form when a swallowed exception above left its variable
        ' Nothing.
        If oFormOBS Is Nothing Then
            oFormOBS = New frmObservacao
        End If
        If oFormRecebimento Is Nothing Then
            oFormRecebimento = New View.Fiscal.frmRecebimento
        End If
        dtProdutoA = Nothing
        dtProdutoA = New DataTable
        qLinhaestou = 0
        queroVermaisInformacoescomoessa = False
        VouusarAgrupados = False
        dtPessoa = Nothing
        dtPessoa = New DataTable

        cboTipoOS.Enabled = True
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
        cboTipoOS.Enabled = True
        MotivoBloqueio = ""


        If Limpar = True Then

            For Each ctrl As Control In pnDados.Controls
                If TypeOf (ctrl) Is SolarTextBox_ Then
                    Dim ctrTipo As SolarTextBox_ = ctrl
                    If ctrTipo.MEUTipodeCampo = SolarTextBox_.TipoCampo._decimal Then
                        If Limpar Then ctrl.Text = FormatNumber(0, ctrTipo.MEUDecimais)
                    Else
                        If Limpar Then ctrl.Text = ""
                    End If
                End If
                If TypeOf (ctrl) Is CheckBox Then
                    Dim oCheckbox As CheckBox = ctrl
                    If Limpar Then oCheckbox.Checked = False


                End If
                If TypeOf (ctrl) Is SolarComboBox_ Then
                    Dim ctrTipo As SolarComboBox_ = ctrl
                    If Limpar Then ctrTipo.Text = ""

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
        btnImprimir.Enabled = False
        btnPesquisar.Tag = "nao"

        ' Index 1 means later numbering uses the Class of the operation instead of "OA".
        cboTipoOS.SelectedIndex = 1
        TotalizaItem(False)

        VerificaDadosDataGridProdutosVenda()

        If Limpar Then pnDados.Enabled = False


        Me.TopMost = False
        LimpaConversao(False)

        processoConversaoIniciado = False

        ' FormatDateTime with ShortDate keeps only the date, so the emission date becomes today
        ' with no time part.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        CarregaConfiguracoes()


    End Sub

#Region " Funções "

    ''' <summary>
    ''' Opens the operation search limited, through shared fields, to class "OS" and type "SAIDAS".
    ''' The choice is read back from shared fields of frmCOnsultaCOI after the dialog closes. With
    ''' oRetornoemVariavel True, idCoiPadrao and the combo are left as they were, but RelacaoCOI
    ''' still loads dtCOI.
    ''' </summary>
    Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormCOI = New VIew.Cadastros.frmCOnsultaCOI

            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario

            VIew.Cadastros.frmCOnsultaCOI._ScboClass = "OS"
            VIew.Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS"

            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada

            ' The wait window is closed before ShowDialog so that it does not cover the modal
            ' search.
            Wait.BLL.Wait.Close()


            oFormCOI.ShowDialog()

            If Val(VIew.Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If Not oRetornoemVariavel Then
                    idCoiPadrao = VIew.Cadastros.frmCOnsultaCOI._sCCoi
                    ' Example: code 7 is shown as ZeroFill("7", 5), then two spaces, then the
                    ' operation name.
                    cboCOi.Text = ZeroFill(VIew.Cadastros.frmCOnsultaCOI._sCCoi.ToString, 5) & "  " & VIew.Cadastros.frmCOnsultaCOI._sNcoi.ToString
                    obsCoi = VIew.Cadastros.frmCOnsultaCOI._ObsCoi
                    cboCOi.SelectAll()
                    cboCOi.Focus()
                End If




            End If

            If VIew.Cadastros.frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(VIew.Cadastros.frmCOnsultaCOI._sCCoi)
            End If

        Catch eee As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", eee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs a positive client code in the first five characters of txtCClifor. After the dialog, a
    ''' chosen vehicle with CVeic above 0 is looked up together with the client, and with the first
    ''' CLocal when dtLocalCliente has rows, which fills dtVeiculos. _Veiculo then holds the
    ''' dialog's selection.
    ''' </summary>
    Sub ChamaFormPesquisaVeiculoCliente()
        Try
            If Val(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) <= 0 Then Exit Sub

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            frmconsultaveiculoscliente = New VIew.Cadastros.frmconsultaveiculoscliente

            frmconsultaveiculoscliente._idCCLifor = Val(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))

            frmconsultaveiculoscliente.dtConfigGeral = dtConfigGeral
            frmconsultaveiculoscliente.usuario = usuario

            frmconsultaveiculoscliente.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            frmconsultaveiculoscliente.ShowDialog()

            _Veiculo = New CLI_VEIC
            _VeiculosCliente = New ObterVeiculosClienteBo

            If Val(frmconsultaveiculoscliente._Cli_Veic.CVeic) > 0 Then
                _Local = New CLI_LOCAL
                _Veiculo = New CLI_VEIC
                _Pessoa = New Key.Entidades.Pessoa
                _Pessoa.IdClifor = Val(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                If dtLocalCliente.Rows.Count > 0 Then
                    _Local.CLocal = Val(dtLocalCliente.Rows(0).Item("CLocal").ToString.Trim)
                End If
                _Veiculo.CVeic = Val(frmconsultaveiculoscliente._Cli_Veic.CVeic)
                _VeiculosCliente._Cli_Veic = _Veiculo
                _VeiculosCliente._Pessoa = _Pessoa
                _VeiculosCliente._Cli_Local = _Local

                dtVeiculos = _VeiculosCliente.ObterVeiculosCliente()

                _Veiculo = frmconsultaveiculoscliente._Cli_Veic
                _VeiculosCliente = Nothing

            End If

        Catch eee As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", eee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the operation with the given id into dtCOI, the table that NovoCodigoDoc and
    ''' Liberanumero read. A Nothing result becomes ObterOperacoesInternasExceptions and is reported
    ''' with its own message. If a row is found, focus moves to the first empty field, client before
    ''' seller, and when both are filled a product row is added to an empty grid. If no row is
    ''' found, the combo and obsCoi are cleared.
    ''' </summary>
    Sub RelacaoCOI(idCoi As Integer)

        Try

            If Val(idCoi) <= 0 Then Exit Sub

            _ObterRelacaoCoi = New ObterOperacoesInternasBo

            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "OS", "S", ObterOperacoesInternasBo.Apenas.Todos, "", ObterOperacoesInternasBo.MostrarNFSe.Sim)

            If dtCOI Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If

            If dtCOI.Rows.Count > 0 Then

                cboCOi.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString
                picInfoCoi.Visible = True
                If txtCClifor.Text.Trim = "" Then
                    txtCClifor.Focus()
                ElseIf txtCVend.Text.Trim = "" Then
                    txtCVend.Focus()
                Else

                    If dgvProdutos.Rows.Count = 0 Then

                        Me.AdicionarProdutoNoGrid(True, True)

                    End If


                End If

            Else
                cboCOi.Focus()
                obsCoi = ""
                picInfoCoi.Visible = False
                cboCOi.Text = ""

            End If
        Catch ee As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch eee As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", eee.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            ' The business object is released here on every path, so each call queries through a
            ' new instance.
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
