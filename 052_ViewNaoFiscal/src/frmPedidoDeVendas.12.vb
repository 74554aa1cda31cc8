' Handles the document side of the sales order form: printing, picking a document number from a
' numbering table, releasing that number, resetting the form, and loading the internal operation
' (COI) and cost center lists. The first row of dtCOI drives numbering, since its "Class" column
' picks both the numbering table and the prefix written to txtDoc. NovoCodigoDoc sets ultimoDoc
' and txtDoc, Liberanumero sends that same ultimoDoc back with status 0, and LimparControles
' empties ultimoDoc. RelacaoCOI must therefore fill dtCOI before a number can be drawn or
' released.
Imports System.Data.Sql
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Solar.Comum
Imports Vendas.BLL
Imports Vendas.BLL.ClientesBo
Imports Wait.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports RPT.Vendas.Generic
Imports Key.LOG
Imports View.Fiscal
Imports View.Financeiro
Imports View.Cadastros
Imports Loguin.BLL
Imports Financeiro.BLL


Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region " Declarações Privadas "
#Region " Form de Retaguarda "
#End Region
#Region " Valores do Grid "
#End Region

#Region " DataTable "
#End Region

#Region " Classes In Use "
#End Region
#End Region

#Region " Declarações Públicas"
#End Region

#Region " NOVO - Recebe a permissão do Formulário de Login "

    ''' <summary>
    ''' When cboManterPadrao is on its second entry, printing goes to ImprimirDocumento2. Otherwise
    ''' the form's state is copied into a frmEscolhaOS window, which is shown modally and does the
    ''' printing from there.
    ''' </summary>
    Public Sub ImprimirDocumento()
        If cboManterPadrao.SelectedIndex = 1 Then
            ImprimirDocumento2()
            Exit Sub
        End If

        Try
            Dim _Report As New RPT.Vendas.Generic.frmEscolhaOS
            ' This value is set on the frmEscolhaOS class itself rather than on the _Report
            ' instance, so any other frmEscolhaOS opened later sees it too.
            RPT.Vendas.Generic.frmEscolhaOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _Report.dtConfigGeral = dtConfigGeral
            _Report._pathApp = _pathApp
            _Report.executavelUninfe = executavelUninfe
            _Report.permissaoUsuario = permissaoUsuario
            _Report.usuario = usuario
            _Report.oVendedor = txtCVend.Text.Trim
            _Report.DadosEmpresaLogada = DadosEmpresaLogada
            _Report.LinhaConexao = LinhaConexao
            _Report.ShowInTaskbar = True
            _Report.dtPessoa = dtPessoa
            _Report.txtDoc = txtDoc.Text.Trim
            ' LimparControles sets both picture tags to "p", so they hold a value after any reset.
            ' A Nothing tag would fail here and end in the error box below.
            _Report.picEnderecoCobranca = picEnderecoCobranca.Tag.ToString.Trim
            _Report.picFazendaCliente = picFazendaCliente.Tag.ToString.Trim
            _Report.dtLocalCliente = dtLocalCliente
            ' When no receipt form exists, dgParcelas on the report is left untouched.
            If oFormRecebimento IsNot Nothing Then
                If oFormRecebimento.dgParcelas IsNot Nothing Then
                    _Report.dgParcelas = oFormRecebimento.dgParcelas
                Else
                    _Report.dgParcelas = Nothing
                End If
            End If
            _Report.dtCoi = dtCOI
            _Report.dtEmissao = CStr(Me.dtEmissao.Value)
            _Report.txtObsDiversas = txtObsDiversas_1.Text
            _Report.dgvProdutos = dgvProdutos
            _Report.mensagemPadrao1 = msgp1
            _Report.mensagemPadrao2 = msgp2
            _Report.dFuncionario = dtVendedor
            'aqui so passo a tabela uma unica vez para nao ficar lenta a abertura =========

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try

            ' The product table is rebuilt from the grid's current rows on every print, so edits
            ' made since the last print are included.
            dtProdutoLista = New DataTable
            dtProdutoLista = dgvProdutos.GetDataTableFromDataGridView
            _Report.dtProdutoTMP = dtProdutoLista

            _Report.ShowDialog()
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success as well, so no wait window opened by a callee stays on screen once
            ' the dialog closes.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Reserves the next document number for the COI class. If the numbering table is missing, it
    ''' is created and seeded with 1000 numbers. If it exists, a candidate number is fetched and
    ''' checked against the existing VENDA documents. A candidate that a document already uses is
    ''' deleted, and the search repeats. A free candidate is marked with status 1. Both paths end at
    ''' Finalizando, which writes the number to txtDoc and tops up the table.
    ''' </summary>
    Public Sub NovoCodigoDoc()
        Try
            _ObterUltimoDoc = New ObterUltimoDocBo
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If

            ' A False result sends the code down the create-and-seed path. That path ends with a
            ' jump straight to Finalizando, skipping the duplicate check.
            retorno = _ObterUltimoDoc.TabelaExiste(dtCOI.Rows(0)("Class").ToString)

            If retorno = False Then
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCOI.Rows(0)("Class").ToString)
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions()
                    End If

                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    ' Seeds 1000 numbers starting from the value DefinirNumeroSequencia returned,
                    ' in the table named by the class.
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString)
                    blUsouNumero = False
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                    End If
                ElseIf retorno = False Then
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                End If

                ' Here retorno is True, because every failure above throws. Finalizando therefore
                ' runs with the number from DefinirNumeroSequencia.
                GoTo Finalizando
            End If

            Dim dtTodosNumeros As New DataTable

            Try
                ' Any load error becomes the domain exception, so the user sees one clear message
                ' instead of a raw data error.
                dtTodosNumeros = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCOI.Rows(0)("Class").ToString, "VENDA")
            Catch ew As Exception
                Wait.BLL.Wait.Close()
                Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
            End Try

            Wait.BLL.Wait.Show("Aguarde localizando um número de Documento disponível para uso.")

' Target of the retry jump further down. Each pass asks for a fresh candidate after the previous
' one has been deleted.
Retornando:
            retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCOI.Rows(0)("Class").ToString)

            If retorno = True Then

                ' A candidate of 1 or below counts as not recovered. The user is asked to confirm
                ' it, a new starting sequence is defined, and 1000 more numbers are seeded from it
                ' plus one. Finalizando later reassigns ultimoDoc from _ObterUltimoDoc.ultimoDoc.
                If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then
                    frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbNewLine & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", MetroMessageBox.msgIcon.Informacao)
                    frmModalGlobal.ShowDialog()

                    retorno = _ObterUltimoDoc.DefinirNumeroSequencia
                    If retorno = True Then
                        ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                    Else
                        Wait.BLL.Wait.Close()

                        Throw New ObterUltimaNFeExceptions()
                    End If

                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")

                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString)

                    blUsouNumero = False

                End If

                ' With no existing VENDA documents, nothing can clash, so the candidate is marked
                ' as used straight away.
                If dtTodosNumeros.Rows.Count > 0 Then
                    Dim sTipo, sNumeroDoc As String
                    Dim dtnumero As DataTable

                    ' The prefix matches the one built in Finalizando: PROPOSTA gives OR, PEDIDO
                    ' gives PD, and any other class is used as is.
                    Select Case dtCOI.Rows(0)("Class").ToString.Trim
                        Case "PROPOSTA"
                            sTipo = "OR"
                        Case "PEDIDO"
                            sTipo = "PD"
                        Case Else
                            sTipo = dtCOI.Rows(0)("Class").ToString.Trim
                    End Select
                    dtnumero = New DataTable
                    ' The candidate is formatted exactly as a stored document number, so it can be
                    ' compared with the DOC column. Class PEDIDO and number 42 give PD followed by
                    ' 42 zero-filled to width 7.
                    sNumeroDoc = sTipo.Trim & ExtencaoSolar.ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString, 7)
                    Try
                        ' CopyToDataTable throws when no row matches. The catch then leaves
                        ' dtnumero as the empty table created above, which means the number is
                        ' free.
                        dtnumero = dtTodosNumeros.AsEnumerable.Where(
                            Function(dt)
                                Return dt("DOC").ToString.Trim = sNumeroDoc
                            End Function).CopyToDataTable()

                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                    End Try

                    ' No document carries this number, so it is marked with status 1 (in use).
                    If dtnumero.Rows.Count = 0 Then
                        retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0)("Class").ToString)

                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                        Else
                            blUsouNumero = False
                        End If
                    Else
                        ' The number already belongs to a document, so it is removed from the
                        ' numbering table and the search loops back. This repeats until a free
                        ' number turns up.
                        retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString, dtCOI.Rows(0)("Class").ToString)

                        If retorno = False Then
                            Wait.BLL.Wait.Close()
                            Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                        End If

                        GoTo Retornando
                    End If

                Else
                    retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0)("Class").ToString)

                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                    Else
                        blUsouNumero = False
                    End If

                End If

            End If

Finalizando:
            If retorno = True Then
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                Dim sTipoNome As String

                Select Case dtCOI.Rows(0)("Class").ToString.Trim
                    Case "PROPOSTA"
                        sTipoNome = "OR"
                    Case "PEDIDO"
                        sTipoNome = "PD"
                    Case Else
                        sTipoNome = dtCOI.Rows(0)("Class").ToString.Trim
                End Select

                ' Writes the visible document number in the same prefix plus 7-digit form. The red
                ' text marks it as newly assigned.
                txtDoc.Text = sTipoNome & ExtencaoSolar.ZeroFill(ultimoDoc.ToString, 7)
                txtDoc.ForeColor = Drawing.Color.Red

                ' The flag is cleared before the product grid check so that the check runs again
                ' for the new document.
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()

                ' After each assignment, 10 more numbers are added from the current one, so the
                ' table keeps spare numbers ahead.
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString)
            End If
        Catch ex As ObterUltimaNFCeExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbNewLine & "Informe o problema ao Suporte.!!!", ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)
        Finally
            Wait.BLL.Wait.Close()
            ' The business object is dropped in every case, so each call starts with a new
            ' ObterUltimoDocBo.
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Gives the reserved number back with status 0 in the table of the current COI class. Nothing
    ''' happens without a COI row or while txtDoc shows "Caixa Livre". LimparControles empties
    ''' ultimoDoc, so this must run before it for the real number to be released.
    ''' </summary>
    Public Sub Liberanumero()
        Try
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If

            If txtDoc.Text.Trim = "Caixa Livre" Then
                Exit Sub
            End If

            _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo

            _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc, 0, dtCOI.Rows(0)("Class").ToString.Trim)
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back to its starting state: it empties the product grid and data tables,
    ''' replaces the receipt and observation forms, zeroes the totals and flags, and resets the
    ''' buttons. With Limpar set, it also blanks the inputs in pnDados and disables that panel. It
    ''' ends by reloading the configuration.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
        ' "p" keeps both tags non-null, so ImprimirDocumento can call ToString on them after any
        ' reset.
        picEnderecoCobranca.Tag = "p"
        picFazendaCliente.Tag = "p"
        lblProdutosVenda.Visible = False
        picInfoCoi.Visible = False
        txtDoc.Text = ""
        repetindo = False

        dtProdutosDGV.Clear()
        dtProdutosDGV = New DataTable
        dgvProdutos.DataSource = Nothing
        ' From here on, dgvProdutos refers to the dgvProdutosTMP grid. Rows.Clear throws on a grid
        ' bound to a data source, so the error is swallowed.
        dgvProdutos = dgvProdutosTMP
        Try
            dgvProdutos.Rows.Clear()
        Catch ex As Exception

        End Try

        dgvProdutos.Refresh()
        ' Rebuilt from the now empty grid, so the table keeps the grid's columns but has no rows.
        dtProdutosDGV = dgvProdutos.GetDataTableFromDataGridView

        If oFormOBS Is Nothing Then
            oFormOBS = New frmObservacao
        End If

        If oFormRecebimento Is Nothing Then
            oFormRecebimento = New View.Fiscal.frmRecebimento
        End If
        Try
            ' Wrapped because oFormProduto or its list may not exist yet. A failure just skips
            ' this reset.
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception

        End Try

        Try

            ' The blocks above ensure an instance exists, so this branch disposes it and creates a
            ' new one. Each reset therefore leaves new receipt and observation forms, and no
            ' parcels or notes from the last document carry over.
            If Not oFormRecebimento Is Nothing Then
                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New View.Fiscal.frmRecebimento
            Else
                oFormRecebimento = New View.Fiscal.frmRecebimento
            End If
        Catch ex As Exception

        End Try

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

        ' Clearing the number here is why Liberanumero must be called first when a reserved number
        ' should be given back.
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

        If Limpar = True Then
            For Each C As Control In pnDados.Controls
                If TypeOf C Is SolarTextBox_ Then
                    Dim tt = CType(C, SolarTextBox_)

                    ' Numeric fields get zero formatted with the field's own decimal count: 2
                    ' decimals give zero with two decimal places, in the current culture. All
                    ' other text fields become empty.
                    If tt.MEUTipodeCampo = SolarTextBox_.TipoCampo.NumerosComVirgula Then
                        If Limpar = True Then tt.Text = FormatNumber(0, tt.MEUDecimais)
                    Else
                        If Limpar = True Then tt.Text = ""
                    End If

                End If

                If TypeOf C Is CheckBox Then
                    Dim tt = CType(C, CheckBox)

                    If Limpar = True Then tt.Checked = False
                End If

                If TypeOf C Is SolarComboBox_ Then
                    Dim tt = CType(C, SolarComboBox_)

                    If Limpar = True Then tt.Text = ""

                End If

            Next
        End If

        btnLimpar.Enabled = True
        btnNovo.Enabled = True

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"

        ' The Novo, Editar and Pesquisar buttons go back to the "nao" tag together with their
        ' default captions.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"

        btnEditar.Enabled = False
        btnExcluir.Enabled = False

        btnPesquisar.Tag = "nao"

        ' Totals and the grid check run again on the now empty grid, so the summary values match
        ' it.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()
        If Limpar = True Then
            pnDados.Enabled = False
        End If

        Me.TopMost = False

        ' Sets the issue date to today; FormatDateTime with ShortDate gives only the date part.
        Me.dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        CarregaConfiguracoes()
    End Sub

#Region " TELA DE RECEBIMENTO DE DOCUMENTO COM COI DE PEDIDO/CONTROLE DE CAIXA "

    ''' <summary>
    ''' Opens the COI search filtered to class PEDIDO and type SAIDAS, using shared fields of
    ''' frmCOnsultaCOI. It reads the choice back from the shared _sCCoi once the dialog closes. With
    ''' oRetornoemVariavel set, the combo text is left alone, but RelacaoCOI still loads the chosen
    ''' COI.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New View.Cadastros.frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            View.Cadastros.frmCOnsultaCOI._ScboClass = "PEDIDO"
            View.Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS"

            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait window is closed before ShowDialog, so it does not stay above the modal
            ' search form.
            Wait.BLL.Wait.Close()

            oFormCOI.ShowDialog()

            If Val(View.Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If Not oRetornoemVariavel = True Then
                    idCoiPadrao = CInt(View.Cadastros.frmCOnsultaCOI._sCCoi)
                    ' Shows the code zero-filled to 5 places, two spaces, then the name, the same
                    ' layout that RelacaoCOI writes.
                    Me.cboCOi.Text = ExtencaoSolar.ZeroFill(View.Cadastros.frmCOnsultaCOI._sCCoi.ToString, 5) & "  " & View.Cadastros.frmCOnsultaCOI._sNcoi.ToString
                    obsCoi = View.Cadastros.frmCOnsultaCOI._ObsCoi
                    Me.cboCOi.SelectAll()
                    Me.cboCOi.Focus()
                End If
            End If

            If View.Cadastros.frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(CInt(View.Cadastros.frmCOnsultaCOI._sCCoi))
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Loads the COI as a PEDIDO operation with direction "S" and puts it into dtCOI, which the
    ''' numbering methods read. When a row is found, the combo and observation are filled and focus
    ''' goes to the first empty field: client, then seller. When both are filled and the grid is
    ''' empty, a product row is added. When no row is found, the COI fields are cleared.
    ''' </summary>
    Public Sub RelacaoCOI(idCoi As Integer)
        Try
            If Val(idCoi) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "PEDIDO", "S", ObterOperacoesInternasBo.Apenas.SentidoA, "", ObterOperacoesInternasBo.MostrarNFSe.Nao)
            ' A Nothing result is turned into the domain exception, which shows the support
            ' message and hides the COI info icon.
            If dtCOI Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If

            If dtCOI.Rows.Count > 0 Then
                cboCOi.Text = ExtencaoSolar.ZeroFill(dtCOI.Rows(0)("CCOi").ToString, 5) & "  " & dtCOI.Rows(0)("NCoi").ToString
                obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
                picInfoCoi.Visible = True

                If txtCClifor.Text.Trim = "" Then
                    Me.txtCClifor.Focus()
                ElseIf txtCVend.Text.Trim = "" Then
                    Me.txtCVend.Focus()
                Else
                    If dgvProdutos.Rows.Count = 0 Then
                        AdicionarProdutoNoGrid(True)
                    End If
                End If

            Else
                cboCOi.Focus()
                obsCoi = ""
                picInfoCoi.Visible = False
                Me.cboCOi.Text = ""
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, , , False)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region " Relação de Centro de Custos "
    ''' <summary>
    ''' Refills cboCCusto from the cost centers returned for ccusto. Each item is the code
    ''' zero-filled to 5 places, one space, then the name. The items are cleared first, so repeated
    ''' calls do not add duplicates.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        Me.cboCCusto.Items.Clear()

        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")

            ' A Nothing result is shown as an information message rather than as an error, and the
            ' combo stays empty.
            If dtCentroDecustos Is Nothing Then
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            For Each dRow As DataRow In dtCentroDecustos.Rows()
                Dim sc As Integer, nc As String
                sc = dRow("CCusto")
                nc = dRow("NCusto").ToString
                Me.cboCCusto.Items.Add(ExtencaoSolar.ZeroFill(sc.ToString, 5) & " " & nc.ToString)
            Next


        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, MetroMessageBox.msgIcon.Informacao)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.msgIcon.Erro)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub
#End Region

End Class
