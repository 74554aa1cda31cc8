' Runs a non-fiscal point-of-sale screen. Loading the form resets the sale, loads clients and
' internal operations into autocomplete boxes, and reads configuration keys through the shared
' filtered view dv, adding missing keys. It also makes a cashier close earlier open registers and
' open one before selling. Sale items live in dgvProdutos: recalculaGrid sums their columns into
' the total boxes and writes neutral tax values, and the F2 quantity edit calls it after changing
' a row. Padrao returns the screen to "Caixa Livre", releasing any reserved document number first,
' because Liberanumero decides from the text still shown in txtDoc.
Imports Key.Entidades.EntidadesProprias
Imports Key.Entidades.DocDespeza
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Vendas.BLL
Imports Vendas.Entidades
Imports VIew.Cadastros
Imports Financeiro.BLL
Imports View.Financeiro
Imports Cadastro.BLL
Imports View.Fiscal
Imports RPT.Vendas.Generic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports EmailUnidanfe.BLL
Imports GENERIC.BLL
Imports ChamaBoleto.BLL
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits Form

    ''' <summary>
    ''' Recomputes totals from the grid and stamps neutral tax fields on each row. The totals boxes
    ''' are written only after the loop finishes, so an exception leaves them showing their previous
    ''' values.
    ''' </summary>
    Public Sub recalculaGrid()

        Try

            deolhonoimposto = ""
            Dim vtotalAux As Double = 0
            Dim vProT As Double = 0
            Dim vOt As Double = 0
            Dim vDescT As Double = 0
            Dim xxx As Integer = 0


            Dim _Total As Double = 0

            If dgvProdutos.RowCount > 0 Then

                With dgvProdutos
                    For xxx = 0 To (.RowCount - 1)

                        ' Stops at the first row whose vProd is Nothing, so rows after it are
                        ' neither summed nor stamped.
                        If .Rows(xxx).Cells("vProd").Value Is Nothing Then _
                                                        Exit For

                        ' The cell text is converted to Double implicitly under the current
                        ' culture. A cell that does not parse as a number throws, and the catch
                        ' below reports it.
                        vProT = vProT + .Rows(xxx).Cells("vProd").Value.ToString()
                        vDescT = vDescT + .Rows(xxx).Cells("vDEsc").Value.ToString()
                        vOt = vOt + .Rows(xxx).Cells("vOutro").Value.ToString()

                        ' The subtotal is quantity times unit price, before discount or other
                        ' charges: qCom 2 and vUnCom 10,50 add 21,00.
                        vtotalAux = vtotalAux + (.Rows(xxx).Cells("qCom").Value.ToString() * .Rows(xxx).Cells("vUnCom").Value.ToString())

                        ' Every counted row gets CST "99" with zero base, rate and value for PIS,
                        ' and CST "99" for COFINS. This overwrites whatever was set when the item
                        ' was added.
                        .Rows(xxx).Cells("CSTCOFINS").Value = "99"

                        .Rows(xxx).Cells("CSTPIs").Value = "99"
                        .Rows(xxx).Cells("vBCPis").Value = FormatNumber(0, 2)
                        .Rows(xxx).Cells("vPis").Value = FormatNumber(0, 2)
                        .Rows(xxx).Cells("pPis").Value = FormatNumber(0, 2)
                        .Rows(xxx).Cells("indTot").Value = "1"

                        .Rows(xxx).Cells("vTotTrib").Value = "0"

                        .Rows(xxx).Cells("pMVAST").Value = "0"

                        ' The origin comes from the first row of dtProduto, not from the grid row,
                        ' so every row receives the same value on each pass. The order is: first
                        ' character of ClFisc, then ORIG_MERC, then "0". An empty dtProduto throws
                        ' here.
                        If dtProduto.Rows(0).Item("ClFisc") IsNot DBNull.Value Then
                            .Rows(xxx).Cells("orig").Value = ExtencaoSolar.Left(dtProduto.Rows(0).Item("ClFisc").ToString.Trim(), 1)
                        Else
                            If Not dtProduto.Rows(0).Item("ORIG_MERC") Is DBNull.Value Then
                                .Rows(xxx).Cells("orig").Value = dtProduto.Rows(0).Item("ORIG_MERC").ToString.Trim()
                            Else
                                .Rows(xxx).Cells("orig").Value = "0"
                            End If
                        End If

                        ' A blank ClFisc or ORIG_MERC still yields an empty origin, so it is
                        ' forced to "0".
                        If .Rows(xxx).Cells("orig").Value.ToString.Trim = "" Then
                            .Rows(xxx).Cells("orig").Value = "0"
                        End If

                        'BASE DE ICMS
                        .Rows(xxx).Cells("vBC").Value = FormatNumber(0, 2)
                        'ALIQUOTA DO ICMS
                        .Rows(xxx).Cells("pICMS").Value = FormatNumber(0, 2)
                        'VALOR DE ICMS
                        .Rows(xxx).Cells("vICMS").Value = FormatNumber(0, 2)

                    Next
                End With

            End If

            _Total = 0
            ' Total is products plus other charges minus discounts: vProT 21,00, vOt 1,00 and
            ' vDescT 2,00 give 20,00.
            _Total = (vProT) + (vOt) - vDescT

            txtVOutro.Text = FormatNumber(vOt, 2)
            txtVTotal.Text = FormatNumber(_Total, 2)
            txtVDesc.Text = FormatNumber(vDescT, 2)

            txtSubTotal.Text = FormatNumber(vtotalAux, 2)

            VerificaDadosDataGridProdutosVenda()

        Catch ex As Exception

            ' Any failure, such as a missing column or a non-numeric cell, is only shown to the
            ' operator and is not rethrown.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to an empty sale, ready for a new document.
    ''' </summary>
    Public Sub Padrao()

        btnPesquisar.Tag = "não"


        ' Must run before txtDoc is set to "Caixa Livre" below, because Liberanumero releases the
        ' number only while txtDoc shows something else.
        Liberanumero()

        lblFiscal.Text = "0,00"
        lblFisico.Text = "0,00"

        MotivodoCancelamento = ""
        _JaPasseiPorIsso = False

        ' Zero totals use a comma decimal, matching the FormatNumber output elsewhere in the form.
        txtSubTotal.Text = "0,00"
        txtVDesc.Text = "0,00"
        txtVTotal.Text = "0,00"
        txtVOutro.Text = "0,00"


        txtPBCICms = 0

        txtDoc.Text = "Caixa Livre"
        txtDoc.ForeColor = Color.White
        lblNProd.Text = "Informe o nome ou o código do produto."
        txtBuscaProdutos.Text = ""
        blPesquisando = False

        dgvProdutos.Rows.Clear()
        dgvProdutos.Refresh()

        ' Runs after the grid is cleared, so it sees an empty item list.
        VerificaDadosDataGridProdutosVenda()

        jaExecuteiele = False
        Timer2.Enabled = True

        lixo.Items.Clear()

        txtPBCICms = 0
        txtQtib = 0
        txtVUnTrib = 0


        'Retiro os Dados das Coo e Cliforr
        txtCClifor.Text = ""
        txtCCoi.Text = ""
        txtObsDiversas.Text = ""

        ' 99999 marks "no row chosen"; the F2 handler then edits the last grid row instead.
        qRowSelecionada = 99999

        ' Today's date without a time part; dtEmissao keeps a copy as the emission date.
        dtEmis.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        blJaperguntei = False
        dtEmissao = dtEmis.Value


    End Sub

    ''' <summary>
    ''' Hands ultimoDoc back to the business layer in release-only mode, classified by the Class
    ''' column of the first internal-operation row. Nothing is done while the screen shows "Caixa
    ''' Livre".
    ''' </summary>
    Public Sub Liberanumero()

        Try

            If txtDoc.Text.Trim <> "Caixa Livre" Then

                _ModificoStatusUltimoNUmeroDoc = New AlterarSituacaoUltimoNumeroUsadoDocBo
                ' An empty dtCoi makes Rows(0) throw, which neither catch handles, so the
                ' exception reaches the caller.
                _ModificoStatusUltimoNUmeroDoc.AlterarSituacaoUltimoNumeroUsadoDoc(ultimoDoc,
                                                                                               ModificoStatusUltimaNFCeExecBO.ModoApenasLiberar,
                                                                                               dtCoi.Rows(0).Item("Class").ToString.Trim())

            End If

        Catch ex As ObterUltimaNFeExceptions

            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ObterUltimaNFCeExceptions

            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The business object is dropped and a collection forced, whether or not the release
            ' succeeded.
            _ModificoStatusUltimoNUmeroDoc = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' For a user tied to a register (codigoCaixa &gt; 0), asks whether that register is open. If
    ''' it is closed, shows the open-register form modally with the session context copied onto it.
    ''' </summary>
    Public Sub VerificaCaixaAberto()

        'É usuario de caixa
        If (codigoCaixa > 0) Then
            _VerificarSeCaixadoUsuarioEstaAberto = New VerificarSeCaixadoUsuarioEstaAbertoBo

            If codigoCaixa = 0 Then
                Exit Sub
            End If

            Try

                abertoCX = _VerificarSeCaixadoUsuarioEstaAberto.VerificarSeCaixadoUsuarioEstaAberto(codigoCaixa, "", 0)

                If abertoCX = False Then

                    Dim frm As New frmAbrirCaixa()

                    ' Assigned through the form's type name rather than the frm instance, so it
                    ' sets a member shared by all instances.
                    frmAbrirCaixa.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                    frm.dtConfigGeral = dtConfigGeral
                    frm._pathApp = _pathApp
                    frm.executavelUninfe = executavelUninfe
                    frm.permissaoUsuario = permissaoUsuario
                    frm.usuario = usuario
                    frm.DadosEmpresaLogada = DadosEmpresaLogada
                    frm.LinhaConexao = LinhaConexao

                    frm.ShowInTaskbar = True

                    frm.codigoCaixa = codigoCaixa

                    frm.ShowDialog()

                End If

            Catch ex As Exception

                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                ' Closes any wait message left by an earlier step, even though this method never
                ' shows one.
                Wait.BLL.Wait.Close()
            End Try

        End If

    End Sub

#Region "Carrega Dados Clientes/COI"

    ''' <summary>
    ''' Fills txtCClifor's autocomplete from dtPessoa with entries like "00042 - Name". An empty
    ''' table leaves the list untouched and shows no wait message.
    ''' </summary>
    Public Sub BindComboClientes()

        Try
            Dim t As String
            If dtPessoa.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()

                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & _
                                   "Carregando Relação de " & "Clientes na memória.")


                Dim List As List(Of String) = New List(Of String)
                ' The control gets the new empty list first, then the same list again once it is
                ' filled.
                Me.txtCClifor.AutoCompleteList = List
                For Each rowListaPessoa As DataRow In dtPessoa.Rows
                    ' Lets the window repaint and the wait message stay responsive while large
                    ' tables are walked.
                    System.Windows.Forms.Application.DoEvents()

                    ' Right("00000" & code, 5) left-pads to five digits: 42 gives "0000042", then
                    ' "00042". Codes longer than five digits keep only their last five.
                    t = Strings.Right("00000" & rowListaPessoa("CCLifor").ToString(), 5) & " - " & rowListaPessoa("NCLifor").ToString()
                    List.Add(t)

                Next

                Me.txtCClifor.AutoCompleteList = List

            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            'Remove the message of the screen.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Clears dtPessoa and rebinds, which does nothing on the empty table, then queries clients and
    ''' binds again. Failures are shown in a dialog and dtPessoa stays empty.
    ''' </summary>
    Public Sub CarregarRelacaoClientes()

        Try

            dtPessoa = Nothing
            dtPessoa = New DataTable

            BindComboClientes()

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo


            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' Filters the query to people that are not disabled, not unqualified and not locked,
            ' through the entity objects handed to the business object.
            _Pessoa.Desab = False
            _Pessoa.NHabil = False
            _Pessoa.Lock = False

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            BindComboClientes()

        Catch ex As Exception
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            Wait.BLL.Wait.Close()

            _ObterRelacaoPessoas = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as BindComboClientes, but for dtCoi into txtCCoi, padding the operation code to
    ''' five digits.
    ''' </summary>
    Public Sub BindComboCOI()

        Try
            Dim t As String
            If dtCoi.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()

                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & _
                                   "Carregando Relação de " & "Operações Internas na memória.")


                Dim List As List(Of String) = New List(Of String)
                Me.txtCCoi.AutoCompleteList = List
                For Each rowListaCoi As DataRow In dtCoi.Rows
                    System.Windows.Forms.Application.DoEvents()

                    t = Strings.Right("00000" & rowListaCoi("CCoi").ToString(), 5) & " - " & rowListaCoi("NCoi").ToString()
                    List.Add(t)

                Next

                Me.txtCCoi.AutoCompleteList = List

            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            'Remove the message of the screen.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads dtCoi from the internal-operations query. idCoi is passed through to it, and bindar
    ''' False refreshes the table without touching the autocomplete box.
    ''' </summary>
    Public Sub CarregarRelacaoCOI(Optional bindar As Boolean = True, Optional idCoi As Integer = 0)

        Try

            dtCoi = Nothing
            dtCoi = New DataTable

            If bindar Then
                BindComboCOI()
            End If

            _ObterRelacaoCoi = New ObterOperacoesInternasBo

            ' Asks only for operations flagged "S" with the SoEntrada option and without NFS-e.
            ' Dependants such as Liberanumero read row 0 of this result.
            dtCoi = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "", "S", ObterOperacoesInternasBo.Apenas.SoEntrada, "", ObterOperacoesInternasBo.MostrarNFSe.Nao)

            If bindar Then
                BindComboCOI()
            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            ' Releases the person-related fields and _ObterRelacaoPessoas, as
            ' CarregarRelacaoClientes does.
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            Wait.BLL.Wait.Close()

            _ObterRelacaoPessoas = Nothing
            GC.Collect()

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Startup order matters: the screen is reset first, then permissions, cost centres, clients,
    ''' operations and configuration are loaded. The configuration keys read below depend on dv
    ''' being filled by that point.
    ''' </summary>
    Private Sub frmPontodeVendasNaoFiscal_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Padrao()

        ' Turns off the runtime check that throws when a control is touched from a thread other
        ' than the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False

        Call ChecarPermissaoUsuarioModulo()

        Call RelacaoCentroDecustos(0)

        Call CarregarRelacaoClientes()

        Call CarregarRelacaoCOI(True, 0)

        Call CarregaConfiguracoes()

        Label24.Text = Label24.Text & usuario.NUsuario.ToString()

        Try

            Dim v2 = My.Application.Info.Version

            ' Shows the running assembly version plus the logged company's tax id and trade name.
            ' If reading the company data fails, only the version is shown.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            v2 = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName.Version.ToString
        End Try

        Call fade_in()
        Call Maximizar()

        'Verifica se o Estoque Mínimo é Bloqueado
        bloqueioestoqueminimo = False
        'Filtrando
        filtro = "CHAVE = 441"
        ' Key 441: any numeric value other than zero turns the minimum-stock block on. A
        ' non-numeric value makes CDbl throw, and nothing in this handler catches it.
        dv.RowFilter = filtro
        'Verificando se há algum trem teste(Aqui pode ficar bobão,pode fazer IF,eu sei que dá pra fazer SQL(troxa)
        If dv.Count > 0 Then

            'O Usuário pode cadastrar qualquer coisa que seja a critério dele!

            bloqueioestoqueminimo = Not CDbl(dv.Item(0).Row.Item("Dados").ToString()) = 0

        End If

        'Filtrando Grid
        Call VerificaDadosDataGridProdutosVenda()

        Call PFormataGridView()

        'Usar Saldo Histórico de Caixa?
        filtro = "CHAVE = 630"
        ' Key 630: only the exact text "1" enables the historical cash balance. A missing key is
        ' inserted with "0", and the option stays off.
        dv.RowFilter = filtro
        'Verificando se há algum trem teste(Aqui pode ficar bobão,pode fazer IF,eu sei que dá pra fazer SQL(troxa)
        If dv.Count > 0 Then

            If Not dv.Item(0).Row.Item("Dados").ToString() = "1" Then
                usarSaldoHistoricodeCaixa = False
            Else
                usarSaldoHistoricodeCaixa = True
            End If
        Else
            Try

                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim i As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO", "0", False)

                If i = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO" & vbCrLf &
                               "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()

                End If

            Catch ex As IncluirKey_SysExceptions

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try

            usarSaldoHistoricodeCaixa = False
        End If


        'Movimentar QTD de estoque do produto Mesmo se a 440 estiver valendo 0?
        movimentarestoquemesmoqueachave440seja0 = False
        ' Key 655 is read with CBool, which accepts True/False text or a number, with any non-zero
        ' value meaning true. A missing key is inserted with "0".
        filtro = "CHAVE = 655"
        dv.RowFilter = filtro
        'Verificando se há algum trem teste(Aqui pode ficar bobão,pode fazer IF,eu sei que dá pra fazer SQL(troxa)
        If dv.Count > 0 Then

            'O Usuário pode cadastrar qualquer coisa que seja a critério dele!

            movimentarestoquemesmoqueachave440seja0 = CBool(dv.Item(0).Row.Item("Dados").ToString())

        Else

            Try

                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim i As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(655, "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO.", "0", False)

                If i = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 655", "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO." & vbCrLf &
                               "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()

                Else

                    movimentarestoquemesmoqueachave440seja0 = False

                End If

            Catch ex As IncluirKey_SysExceptions

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try

        End If

        'Imprime os Itens Um a Um em Pdv Não Fiscal
        filtro = "CHAVE = 656"
        ' Key 656: the value 1 checks chpPrint1a1, and any other value leaves it unchecked. If the
        ' key is missing, its insertion here is not wrapped in a Try, so an insert exception
        ' escapes the load.
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            imprimiritensindividuaisPDV = CByte(dv.Item(0).Row.Item("Dados").ToString())

        Else

            _IncluirKey_SysBo = New IncluirKey_SysBo

            retorno = _IncluirKey_SysBo.IncluirKey_SysBo(656, "IMPRIMIR ITENS UM A UM EM PDV NÃO FISCAL", "0", False)

            imprimiritensindividuaisPDV = 0

            If retorno = False Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 656", "IMPRIMIR ITENS UM A UM EM PDV NÃO FISCAL" & vbCrLf & _
                        "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()

            End If

        End If

        If imprimiritensindividuaisPDV = 1 Then

            chpPrint1a1.Checked = True
        Else
            chpPrint1a1.Checked = False
        End If

        jaExecuteiele = False

        qRowSelecionada = 99999


        'Verificar se o Usuário é um Operador de Caixa.    
        Try

            ' Only when register opening and closing is in use and the user is a cashier.
            ' Registers still open (the query is given codigoCaixa and Nothing) are closed first
            ' through frmFecharCaixas with deHoje set. VerificaCaixaAberto then makes sure one is
            ' open.
            If usarSaldoHistoricodeCaixa = False Then

                If codigoCaixa > 0 Then

                    Dim dtcaixaAbertoDeHoje As New DataTable
                    _VerificaCaixasAbertoUsuario = New VerificaCaixasAbertoUsuarioBo
                    dtcaixaAbertoDeHoje = _VerificaCaixasAbertoUsuario.VerificaCaixasAbertoUsuarioBo(codigoCaixa, Nothing)

                    If dtcaixaAbertoDeHoje.Rows.Count > 0 Then
                        Dim frm As New frmFecharCaixas()

                        frmFecharCaixas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                        frm.dtConfigGeral = dtConfigGeral
                        frm._pathApp = _pathApp
                        frm.executavelUninfe = executavelUninfe
                        frm.permissaoUsuario = permissaoUsuario
                        frm.usuario = usuario
                        frm.DadosEmpresaLogada = DadosEmpresaLogada
                        frm.LinhaConexao = LinhaConexao

                        frm.ShowInTaskbar = True

                        frm.codigoCaixa = codigoCaixa
                        frm.deHoje = True

                        frm.ShowDialog()
                    End If

                    'Verifica se Tem caixa aberto para emitir documentos
                    Call VerificaCaixaAberto()

                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _VerificaCaixasAbertoUsuario = Nothing
            GC.Collect()
        End Try

        filtro = "CHAVE = 427"
        dv.RowFilter = filtro
        'Verificando se há algum trem teste(Aqui pode ficar bobão,pode fazer IF,eu sei que dá pra fazer SQL(troxa)
        If dv.Count > 0 Then

            ' Key 427 is converted implicitly to usarJuros. Only when it is 0 is the interest
            ' percentage taken from key 303; otherwise porcentagemJuros keeps its earlier value.
            usarJuros = dv.Item(0).Row.Item("Dados").ToString()

        End If

        If usarJuros = 0 Then

            filtro = "CHAVE = 303"
            dv.RowFilter = filtro
            'Verificando se há algum trem teste(Aqui pode ficar bobão,pode fazer IF,eu sei que dá pra fazer SQL(troxa)
            If dv.Count > 0 Then
                porcentagemJuros = dv.Item(0).Row.Item("Dados").ToString()
            End If

        End If
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Maps function keys to the screen's actions. F9 and F11 both run Label15_Click, and F12
    ''' prints only after a document has been searched.
    ''' </summary>
    Private Sub frmPontodeVendasNaoFiscal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F2 Then

            If dgvProdutos.Rows.Count > 0 Then


                ' With no row chosen (the 99999 mark), the quantity edit applies to the last grid
                ' row.
                If qRowSelecionada = 99999 Then
                    qRowSelecionada = dgvProdutos.RowCount - 1
                End If

                frmModalGlobalImput = New MetroImputBox("Informe a quantidade " & " ", " Linha : " + (qRowSelecionada + 1).ToString, "", "")
                frmModalGlobalImput.ShowDialog()

                ' An empty answer cancels the edit with no change.
                If Not frmModalGlobalImput.Text.Trim = "" Then

                    ' The typed text goes through isNumero and is rounded to four decimals before
                    ' the zero check.
                    Dim qAtual As Double = FormatNumber(ExtencaoSolar.isNumero(frmModalGlobalImput.Text.Trim), 4)

                    ' Zero or negative quantities are ignored, so a row's quantity can never be
                    ' cleared this way.
                    If qAtual > 0 Then

                        dgvProdutos.Rows(qRowSelecionada).Cells("qCom").Value = qAtual
                        dgvProdutos.Rows(qRowSelecionada).Cells("qTrib").Value = qAtual

                        ' Row value is unit price times the new quantity, minus discount, plus
                        ' other charges, rounded to two places. With 10,50 × 3 − 1,50 + 0, the row
                        ' value is 30,00.
                        dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value = FormatNumber((ExtencaoSolar.isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value.ToString()) * ExtencaoSolar.isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value.ToString())) - ExtencaoSolar.isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value.ToString()) + ExtencaoSolar.isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value.ToString()), 2)

                        ' Totals are recomputed from the updated row before Timer1 is started.
                        recalculaGrid()

                        Timer1.Enabled = True
                    End If
                End If

            End If

        End If


        If e.KeyCode = Keys.F3 Then 'Cancelar Item
            btnCancelarItem.PerformClick()
        End If

        If e.KeyCode = Keys.F4 Then
            SolarUIButton1.PerformClick()
        End If

        If e.KeyCode = Keys.F5 Then
            btnLimpar.PerformClick()
        End If

        If e.KeyCode = Keys.F6 Then 'Pesquisar
            btnPesquisar.PerformClick()
        End If

        If e.KeyCode = Keys.F10 Then
            btnReceber.PerformClick()
        End If

        If e.KeyCode = Keys.F9 Then
            Call Label15_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F8 Then
            Call Label17_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F7 Then
            Call Label18_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F11 Then
            Call Label15_Click(Nothing, Nothing)
        End If

        ' Printing needs a searched, already-issued document (blPesquisando). Otherwise the
        ' operator is told to search first, and the handler stops here.
        If e.KeyCode = Keys.F12 Then
            If blPesquisando = True Then

                Call ImprimirDocumento()

            Else
                frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & _
                                     "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If


        If e.KeyCode = Keys.Enter Then

            ' Ctrl+Enter opens the product search; a plain Enter does nothing here.
            If e.Modifiers = Keys.Control Then

                ChamaFormPesquisaProduto(True)
            End If

        End If


    End Sub

End Class
