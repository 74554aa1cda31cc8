' Runs as a tray application that copies clients and sales orders recorded by a mobile app into
' the ERP database. PreparaTudo reads the database path, company code, user code and a folder from
' the command line, loads company and configuration data, and hides the form; Timer2 or the
' Atualizar menu item then calls Atualizar. Atualizar makes sure an internal operation (COI) is
' set through configuration key 629, inserts unregistered app clients, and turns each order into a
' sale with a document number, product movements, installments and cash or receivable entries,
' flagging app rows as integrated. Form fields such as dtCOI, otxtDoc, dtPessoa, dtVendedor and
' dtFormadeParcelamento carry data between these steps, so their call order matters.
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Key.EmpresaBLL
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports Financeiro.BLL
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports StringDeConecao
Imports Wait.BLL
Imports System.Drawing
Imports System.IO
Imports Solar.Core
Imports System.Threading

Public Class frmSinc
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reused for every message box in the class: each error path assigns a new MetroMessageBox and
    ''' shows it modally, so a sync pass stops until the user dismisses it.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim frmModalGlobalImput As New Form

    ''' <summary>
    ''' Holds the COI lookup dialog built in ChamaFormPesquisaCOI.
    ''' </summary>
    Dim oFormCOI As VIew.Cadastros.frmCOnsultaCOI

    ''' <summary>
    ''' Numerator of the current document, set in NovoCodigoDoc and NumeroUsado and read by
    ''' ExcluirUltimoNumeroUsadoDoc after each order. It is typed Object, so code that needs a
    ''' number applies CInt or ToString to it.
    ''' </summary>
    Dim ultimoDoc As Object

    ''' <summary>
    ''' Shared success flag overwritten by the client insert, AlterarSincApp and the numerator
    ''' steps; read it only right after the call that set it. NumeroUsado declares a local of the
    ''' same name that hides this field.
    ''' </summary>
    Private retorno As Boolean = False

    Private toOculto As Boolean = True
    Private iniciarnoTray As Boolean = False
    Private toexecutando As Boolean = False

    Private _mchkCiencia As Boolean? = Nothing
    Private _mchkdesconhecimento As Boolean? = Nothing
    Private _mchkConfirmacao As Boolean? = Nothing
    Private _mchkNaoRealizada As Boolean? = Nothing

    Private _mchkDownload As Boolean? = Nothing
    Private _mchkUpload As Boolean? = Nothing
    Private _minhasnotasd As Boolean? = Nothing

    Private verifiqueicadastradas As Boolean = False
    Private blUsouNumero As Boolean = False
    ''' <summary>
    ''' Loaded from configuration key 215 in frmSinc_Load and written as CCusto on every sale,
    ''' received entry and receivable. It stays 0 when that key is absent.
    ''' </summary>
    Private indexX As Integer = 0
    Private contaPrimeira As Integer = 0
    Private linhaSelecionada As Integer = 9999
    Private tipomanifesto As Integer = 99
    Private iniciaraoLoguin As Integer = 99
    Private tempoParaExecutarTarefa As Integer = 9999

    Private msgLog As String = String.Empty
    Private campoFiltroRetorno As Integer = 11
    Private CUsuario As Integer = 0
    Private _cusuario As Integer = 0
    ''' <summary>
    ''' Document code of the order being imported, built in NovoCodigoDoc as a class prefix plus the
    ''' numerator, and stamped on the sale, its product rows, installments, cash and receivable
    ''' records and log lines.
    ''' </summary>
    Private otxtDoc As String = ""
    Private cpfContador As String = String.Empty

    Private NUsuario As String = ""

    Private serviconouninfe As String = ""
    Private complementoPastaUninfe As String = ""
    Private nomedaColuna As String = ""
    Private CGC As String
    Private filtro As String = ""

#Region "BLL"
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo

    Private _AdicionarAReceberBo As Financeiro.BLL.AdicionarAReceberBo
    Private _ExcluirNumeradorUsadoDoc As Vendas.BLL.ExcluirNumeradorUsadoDocBo
    Dim ObterDadosCidadesIBGE As Cadastro.BLL.ObterCodigoIBGEBo

    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoApp As Cadastro.BLL.ObterRelacaoAppBo
    Private _log As KeyLog
    Private _IncluirCliente As Cadastro.BLL.AdicionarClienteBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _AlterarSincAppBo As Cadastro.BLL.AlterarSincAppBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Private _loguinBo As LoguinBO
    Private _VerificoSeEsteNumeroDOc_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroDOC_EstaUSadoBO
    Private _ObterUltimoDoc As Vendas.BLL.ObterUltimoDocBo
    Private _ObterRelacaoUsuarioAppSinc As Cadastro.BLL.ObterRelacaoUsuarioAppSincBo
    Private _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Private _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Private _AtualizarInventarioBo As Cadastro.BLL.AtualizarInventarioBo

    Private _Atualizar_AlterarEstoqueProduto As Cadastro.BLL.AlterarEstoqueProdutoBo
    Private _ObterFormaDeParcelamento As Cadastro.BLL.ObterFormasDeParcelamentoBo
    Private _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Private _AdicionarCX_CAIXA As Financeiro.BLL.AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As Financeiro.BLL.AdicionarCX_RECEBIDASBo
#End Region

#Region "ENTIDADES"
    Private _Produto As PRODUTO
    Private _ES_PRODUTO As ES_PRODUTO
    Private _VENDA As VENDA
    Private _PARCELA As PARCELA
    Private _Areceber As AReceber
    Private _CX_CAIXA As CX_CAIXA

    Private _Pessoa As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente
    Private _CX_RECEBIDAS As CX_RECEBIDAS
#End Region

    ''' <summary>
    ''' View over dtConfigGeral, created in PreparaTudo. Atualizar and frmSinc_Load replace its
    ''' RowFilter to find a single configuration row by CHAVE, so each reader sees whatever filter
    ''' was applied last.
    ''' </summary>
    Private dv As New DataView
    Private dvProdutosES As New DataView
    Private dtFiltroES As New DataTable
    ''' <summary>
    ''' The selected internal operation. Nearly every import step reads dtCOI.Rows(0) (Class, CCOi,
    ''' Tipo, Fisico, Fiscal, AReceber, AVista, APrazo, CXV, CContaC1, OBSCOI), so it must hold a
    ''' row before orders are processed.
    ''' </summary>
    Private dtCOI As New DataTable

    ''' <summary>
    ''' Client row of the order being imported, filled by RelacaoPessoa inside DetalhesDaVenda and
    ''' then passed to ProdutosDaVenda and AdicionarAReceber.
    ''' </summary>
    Private dtPessoa As New DataTable
    ''' <summary>
    ''' Seller row filled by RelacaoVendedor. Because it is a field, an order whose app user has no
    ''' mapping leaves it holding the table loaded for an earlier order.
    ''' </summary>
    Private dtVendedor As New DataTable

    ''' <summary>
    ''' Loaded by RelacaoParcela inside ParcelasDaVenda; AdicionarAReceber reads its first row
    ''' (Valor, Alias, ID) afterwards, so ParcelasDaVenda must run first for each order.
    ''' </summary>
    Private dtFormadeParcelamento As New DataTable
    Private dsResult As DataSet
    Private informacoesUsuario As New DataTable
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public strAliasCOnexao As String

    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public menu_contexto As New ContextMenu
    ''' <summary>
    ''' Tray context menu items; WithEvents lets the Handles clauses of Atualizar_Sistema_click and
    ''' sai_app_click bind to them.
    ''' </summary>
    Public WithEvents Atualizar_Sistema As New MenuItem("Atualizar")
    Public WithEvents sai_app As New MenuItem("Sair")

    ''' <summary>
    ''' Opens the COI lookup preset to class PEDIDO and type SAIDAS. When the dialog closes, a
    ''' positive code in frmCOnsultaCOI._sCCoi is loaded into dtCOI through RelacaoCOI; otherwise
    ''' dtCOI keeps its previous content, which Atualizar checks by row count.
    ''' </summary>
    Sub ChamaFormPesquisaCOI()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            oFormCOI._ScboClass = "PEDIDO"
            oFormCOI._ScboTipo = "SAIDAS"
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait box is closed before ShowDialog so it does not cover the modal lookup; the
            ' Finally closes it again in case building the form throws before this line.
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()
            ' The chosen code is read through the frmCOnsultaCOI type name, not through the
            ' oFormCOI instance that was shown.
            If frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(frmCOnsultaCOI._sCCoi)
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dtCOI with the internal operation whose code is idCoi; callers use only its first
    ''' row. Errors are shown and dtCOI then keeps its previous table.
    ''' </summary>
    Sub RelacaoCOI(ByVal idCoi As Integer)
        Try
            ' A zero or negative code returns at once and leaves dtCOI unchanged.
            If Val(idCoi) <= 0 Then Exit Sub
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, , , , ObterOperacoesInternasBo.Apenas.Todos)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' One sync pass. It resolves the COI, loads the app dataset, registers new clients, then
    ''' imports each order through NovoCodigoDoc, NumeroUsado, DetalhesDaVenda, the sale insert,
    ''' ProdutosDaVenda, ParcelasDaVenda and AdicionarAReceber, flagging each client and order on
    ''' the app side when stored. Any exception that reaches the outer Catch ends the pass silently;
    ''' the remaining rows are not processed in that pass.
    ''' </summary>
    Sub Atualizar()
        Try

            ' Timer2 stays off for the whole pass because ShowDialog pumps messages, so a tick
            ' during a message box could otherwise start a second Atualizar on top of this one;
            ' the Finally turns it back on even when the pass fails.
            Timer2.Enabled = False
            Dim contaCOI As Integer = 0

            ' Configuration key 629 holds the COI code for orders coming from the app. When the
            ' key exists its Dados goes straight to RelacaoCOI; otherwise the user must pick one,
            ' or register one and then pick it.
            filtro = "CHAVE = 629"
            dv.RowFilter = filtro
            If dv.Count = 0 Then

' Retry loop: the first lookup is followed, when nothing was chosen, by an explanation and the COI
' registration form, then a second lookup. contaCOI is declared before the label, so it survives
' each GoTo; it grows only when the second lookup also returns nothing, and the fifth such failure
' ends the whole process with End.
RETENTATIVA:
                ChamaFormPesquisaCOI()
                If dtCOI.Rows.Count = 0 Then
                    frmModalGlobal = New MetroMessageBox("Hum !!!.",
                                                "Parece que não informou uma operação interna para lidar com os Pedidos de vendas EXTERNAS." & vbNewLine &
                                                "Pode ser porque não achou nenhuma que corresponda a sua vontade, então abriremos a janela de cadastro para que possa Cadastrar a Operação Interna e então aponte ela para chave de Configuração 629 do sistema." & vbNewLine & vbNewLine &
                                                "Ah !!! você PRECISA MESMO informar uma Operação interna VÁLIDA para prosseguir." & vbNewLine &
                                                "Caso não tenha idéia de como fazer isso, entre em contato com o Suporte.", 5)
                    frmModalGlobal.ShowDialog()

                    Dim ogRonta_Cadastro_COI As New frmCOI
                    ' This property is set through the frmCOI type name, while every other
                    ' property goes to the ogRonta_Cadastro_COI instance that is shown.
                    frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    ogRonta_Cadastro_COI.dtConfigGeral = dtConfigGeral
                    ogRonta_Cadastro_COI._pathApp = _pathApp
                    ogRonta_Cadastro_COI.executavelUninfe = executavelUninfe
                    ogRonta_Cadastro_COI.permissaoUsuario = permissaoUsuario
                    ogRonta_Cadastro_COI.usuario = usuario
                    ogRonta_Cadastro_COI.DadosEmpresaLogada = DadosEmpresaLogada
                    ogRonta_Cadastro_COI.LinhaConexao = LinhaConexao
                    ogRonta_Cadastro_COI.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
                    ogRonta_Cadastro_COI.ShowInTaskbar = True
                    ogRonta_Cadastro_COI.ShowDialog()
                End If

                ChamaFormPesquisaCOI()
                If dtCOI.Rows.Count = 0 Then
                    contaCOI += 1
                    If contaCOI = 5 Then
                        frmModalGlobal = New MetroMessageBox("nossa, que pena.",
                                                    "Vimos que parece não estar sabendo configurar o sistema corretamente..." & vbNewLine &
                                                    "Vamos dar um tempo para você respirar e depois você pode recomeçar o processo ta.", 5)
                        frmModalGlobal.ShowDialog()
                        End
                    End If
                    GoTo RETENTATIVA
                End If

                '// Carrega os Dados da Operação Externa Confirmada pelo Usuario
                Try
                    ' The COI picked interactively is saved as key 629 so later passes take the
                    ' direct branch. A False result asks the user to add the key by hand; any
                    ' exception here is ignored and the pass goes on with the chosen dtCOI.
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim retornoChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(629, "COI PADRAO PARA VENDAS EXTERNAS FEITAS PELO APP", dtCOI.Rows(0).Item("CCOi").ToString.Trim, False)
                    If retornoChave = False Then : frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 629", "COI PADRAO PARA VENDAS EXTERNAS FEITAS PELO APP" & vbNewLine & "INCLUA MANUALMENTE.", 6) : frmModalGlobal.ShowDialog()
                    End If
                Catch ex As Exception

                End Try

            Else
                ' Dados is text passed to an Integer parameter, so it is converted implicitly; a
                ' non-numeric value throws here and ends the pass through the outer Catch.
                RelacaoCOI(dv.Item(0).Row.Item("Dados").ToString)
            End If


            dsResult = New DataSet
            dsResult.Clear()

            '// Carrega os Dados para serem Atualizados em RelaÇão as Apps
            _ObterRelacaoApp = New ObterRelacaoAppBo
            ' The app dataset is read by table name as CLIENTES, PEDIDOS and PRODUTOS_PEDIDOS; a
            ' table missing from it makes Tables(name) return Nothing, and the Rows access that
            ' follows throws and ends the pass.
            dsResult = _ObterRelacaoApp.ObterRelacaoApp()


            If dsResult.Tables("CLIENTES").Rows.Count > 0 Then

                '/// Analisa Clientes Já Cadastrados.

                For Each drCliente As DataRow In dsResult.Tables("CLIENTES").Rows

                    _Pessoa = New Pessoa
                    _Cliente = New Cliente
                    _Funcionario = New Funcionario
                    _Fornecedor = New Fornecedor

                    _ObterRelacaoPessoas = New ObterRelacaoClientesBo

                    Dim Dados As DataTable = New DataTable
                    Dados = dsResult.Tables("CLIENTES")

                    ' Only the numeric part of CPFCNPJ is kept for the lookup: 14 or more digits
                    ' search by Cgc, fewer by Cpf. For example "12.345.678/0001-90" gives 14
                    ' digits and searches Cgc; an 11-digit value searches Cpf; an empty value sets
                    ' neither filter.
                    Dim clp As String = ExtencaoSolar.PegaNUmerodeumaString(drCliente.Item("CPFCNPJ").ToString.Trim)
                    Dim dtmp As New DataTable

                    If clp.Trim <> "" Then
                        If clp.Length >= 14 Then
                            _Cliente.Cgc = clp.Trim
                        Else
                            _Cliente.Cpf = clp.Trim
                        End If

                    End If

                    _ObterRelacaoPessoas._Pessoa = _Pessoa
                    _ObterRelacaoPessoas._Cliente = _Cliente
                    _ObterRelacaoPessoas._Funcionario = _Funcionario
                    _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                    ' The lookup result picks the branch: no row means the client is inserted, any
                    ' row means it already exists and the app row is only flagged as integrated.
                    dtmp = _ObterRelacaoPessoas.ObterRelacaoClientes()

                    ' Fresh entities are built so the insert does not carry the search filters set
                    ' on the lookup objects.
                    _Pessoa = New Pessoa
                    _Cliente = New Cliente
                    _Funcionario = New Funcionario
                    _Fornecedor = New Fornecedor

                    '// Inclui Cadastro
                    If dtmp.Rows.Count = 0 Then

                        _IncluirCliente = New AdicionarClienteBo

                        _Pessoa.Tipo = "CLI"
                        ' After ToUpper, a TIPOPESSOA containing "FÍSICA" marks an individual
                        ' whose INSCRICAOESTADUAL digits go to RG; anything else, empty included,
                        ' is stored as a company with those digits in IE.
                        If drCliente.Item("TIPOPESSOA").ToString.ToUpper.Contains("FÍSICA") Then
                            _Pessoa.Pessoa = "F"
                            _Cliente.RG = ExtencaoSolar.PegaNUmerodeumaString(drCliente.Item("INSCRICAOESTADUAL").ToString.Trim)
                        Else
                            _Pessoa.Pessoa = "J"
                            _Cliente.IE = ExtencaoSolar.PegaNUmerodeumaString(drCliente.Item("INSCRICAOESTADUAL").ToString.Trim)
                        End If

                        _Cliente.Conc = "B"
                        _Pessoa.Lock = False
                        _Pessoa.NHabil = False
                        _Pessoa.Desab = False
                        _Pessoa.CCusto = 1
                        _Pessoa.Obs = "SINCRONIZADO VIA APP NO DIA " & FormatDateTime(Date.Now, 1)
                        _Pessoa.Fone1 = drCliente.Item("TELEFONE").ToString.Trim
                        _Pessoa.NCliFor = drCliente.Item("NOME").ToString.Trim.ToString.ToUpper
                        _Pessoa.Fant = drCliente.Item("NOME").ToString.Trim.ToString.ToUpper

                        _Pessoa.End = (drCliente.Item("ENDERECO").ToString.Trim & " " & drCliente.Item("NUMERO").ToString.Trim & " " & drCliente.Item("COMPLEMENTO").ToString.Trim).ToString.ToUpper

                        _Pessoa.Bair = drCliente.Item("BAIRRO").ToString.Trim.ToString.ToUpper
                        _Pessoa.Cid = drCliente.Item("CIDADE").ToString.Trim.ToString.ToUpper
                        _Pessoa.UF = drCliente.Item("UF").ToString.Trim.ToString.ToUpper
                        _Pessoa.Cep = ExtencaoSolar.PegaNUmerodeumaString(drCliente.Item("CEP").ToString.Trim)
                        _Pessoa.Email = drCliente.Item("EMAIL").ToString.Trim


                        ' For the insert exactly 14 digits count as CNPJ; any other length,
                        ' including empty or longer than 14, is stored as CPF with the other field
                        ' blanked, unlike the lookup above, which used 14 or more.
                        If clp.Length = 14 Then
                            _Cliente.Cgc = clp
                            _Cliente.Cpf = ""
                        Else
                            _Cliente.Cgc = ""
                            _Cliente.Cpf = clp
                        End If

                        _Pessoa.DCad = FormatDateTime(Date.Now, 2)
                        _Cliente.tTributo = 9

                        Try
                            ' CarregaDadosIBGE handles its own errors and returns an empty string
                            ' when no city code is found, and Nothing when UF or city is blank;
                            ' that value becomes NCID.
                            _Pessoa.NCID = CarregaDadosIBGE(_Pessoa.UF, _Pessoa.Cid, True)
                        Catch ex As Exception
                            _Pessoa.Cid = DadosEmpresaLogada.Cid
                            _Pessoa.UF = DadosEmpresaLogada.UF
                            _Pessoa.NCID = DadosEmpresaLogada.CCid
                        End Try

                        _Pessoa.Lock = False
                        _Pessoa.NHabil = False
                        _Pessoa.Desab = False
                        _Pessoa.CPais = "1058"
                        _Pessoa.NPais = "BRASIL"
                        _IncluirCliente._Pessoa = _Pessoa
                        _IncluirCliente._Cliente = _Cliente

                        ' Only a successful insert is logged and flagged on the app side; a False
                        ' result leaves the app client row unflagged.
                        retorno = _IncluirCliente.AdicionarCliente()
                        If retorno = True Then

                            _log = New KeyLog
                            Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "| Por meio de Sincronização de APP." & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                            _log = Nothing
                            GC.Collect()

                            '// Indica para o APP como Integrada a Pessoa que acabamos de incluir.
                            _AlterarSincAppBo = New AlterarSincAppBo
                            retorno = _AlterarSincAppBo.AlterarSincApp("TBClientesSAppinc", drCliente.Item("ID").ToString, False)
                            _AlterarSincAppBo = Nothing

                        End If
                    Else

                        _AlterarSincAppBo = New AlterarSincAppBo
                        ' An already registered client is only flagged on the app side, with no
                        ' change to its ERP record.
                        retorno = _AlterarSincAppBo.AlterarSincApp("TBClientesSAppinc", drCliente.Item("ID").ToString, False)
                        _AlterarSincAppBo = Nothing
                    End If

                Next
            End If

            ' For each order, NovoCodigoDoc builds otxtDoc and NumeroUsado swaps it when that
            ' number is already taken; the later steps read otxtDoc, dtCOI, dtPessoa and
            ' dtVendedor left by the earlier ones.
            If dsResult.Tables("PEDIDOS").Rows.Count > 0 Then

                '/// Analisa Pedidos Já Cadastrados.
                For Each drPedidos As DataRow In dsResult.Tables("PEDIDOS").Rows

                    '//// Cria o PEDIDO
                    NovoCodigoDoc()
                    NumeroUsado()

                    '// Carrega Dados da Venda em um Objeto
                    Try
                        ' DATA is parsed and reformatted as a short date; CLIENTE and USUARIO are
                        ' passed as text and converted by the parameters; the sale note joins
                        ' OBSERVACAO and PRAZO_PEDIDO with a space.
                        _VENDA = DetalhesDaVenda(FormatDateTime((CDate(drPedidos.Item("DATA").ToString.Trim)), 2), drPedidos.Item("CLIENTE").ToString.Trim, drPedidos.Item("USUARIO").ToString.Trim, drPedidos.Item("TOTAL_PEDIDO").ToString.Trim, drPedidos.Item("VALOR_DESCONTO").ToString.Trim, drPedidos.Item("OBSERVACAO").ToString.Trim & " " & drPedidos.Item("PRAZO_PEDIDO").ToString.Trim)
                    Catch ex As Exception
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
                    End Try

                    '// Carrega Dados da Venda no Banco de Dados
                    _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
                    _AdicionarDetalhesVenda._Venda = _VENDA
                    ' Products, installments and finance run only when the sale header was stored;
                    ' otherwise the order is not flagged and only ExcluirUltimoNumeroUsadoDoc runs
                    ' for it.
                    retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()
                    If retorno = True Then
                        Try
                            Try
                                If dsResult.Tables("PRODUTOS_PEDIDOS").Rows.Count > 0 Then

                                    dvProdutosES = New DataView(dsResult.Tables("PRODUTOS_PEDIDOS"))

                                    ' Items are matched on ID_PEDIDO; for an order ID "57" the
                                    ' filter is "ID_PEDIDO = 57". ToTable copies the matching rows
                                    ' so ProdutosDaVenda gets a table of its own.
                                    Dim filtroProduto As String = "ID_PEDIDO = " & CDbl(Val(drPedidos.Item("ID").ToString.Trim))
                                    dvProdutosES.RowFilter = filtroProduto
                                    dtFiltroES = dvProdutosES.ToTable
                                    ProdutosDaVenda(dtFiltroES, otxtDoc, dtPessoa)

                                End If

                                '  /// Coloca os dados da parcela na tabela
                                Try
                                    ' Besides writing installments, ParcelasDaVenda loads
                                    ' dtFormadeParcelamento for the PAGAMENTO code, which
                                    ' AdicionarAReceber reads next.
                                    ParcelasDaVenda(Val(drPedidos.Item("PAGAMENTO").ToString.Trim), drPedidos.Item("TOTAL_PEDIDO").ToString.Trim, FormatDateTime((CDate(drPedidos.Item("DATA").ToString.Trim)), 2))
                                Catch ex As Exception
                                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar o Parcelamento da Venda." & vbNewLine & ex.Message)
                                End Try

                                '   /// Adiciona Parcela no Financeiro
                                Try
                                    ' AdicionarAReceber handles only AdicionarAReceberExceptions.
                                    ' Any other error is wrapped here, wrapped again by the Catch
                                    ' below, runs the logging Finally and then reaches Atualizar's
                                    ' outer Catch, so this order is not flagged and later orders
                                    ' are skipped in this pass.
                                    AdicionarAReceber(dtPessoa, FormatDateTime((CDate(drPedidos.Item("DATA").ToString.Trim)), 2), drPedidos.Item("TOTAL_PEDIDO").ToString.Trim, drPedidos.Item("ID").ToString.Trim)
                                Catch ex As Exception
                                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em Lançar Financeiro para a Venda." & vbNewLine & ex.Message)
                                End Try

                            Catch ex As Exception
                                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)

                            End Try

                        Finally

                            ' The sale is logged whether or not products and finance succeeded.
                            ' The message reads dtPessoa.Rows(0), so it expects the client lookup
                            ' in DetalhesDaVenda to have found a row.
                            _log = New KeyLog
                            Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                            msgLog = "Incluiu Venda Externa :  " & otxtDoc.Trim & " do Cliente : " & dtPessoa.Rows(0).Item("NClifor").ToString & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                            _log = Nothing
                            GC.Collect()

                        End Try

                        '// Indica para o APP como Integrada a Pedido que acabamos de incluir.
                        _AlterarSincAppBo = New AlterarSincAppBo
                        retorno = _AlterarSincAppBo.AlterarSincApp("TBPedidosAppSinc", drPedidos.Item("ID").ToString, False)
                        _AlterarSincAppBo = Nothing

                    End If
                    '//////////// Loop DE Produtos Retira Número de pedido usado.
                    ExcluirUltimoNumeroUsadoDoc()
                Next
            End If

        Catch ex As Exception

        Finally
            ' Runs after a normal end or a swallowed error: the shared entities and helpers are
            ' cleared and Timer2 is restarted for the next pass.
            _AlterarSincAppBo = Nothing
            _Produto = Nothing
            _ES_PRODUTO = Nothing
            _VENDA = Nothing
            _PARCELA = Nothing
            _Areceber = Nothing
            _CX_CAIXA = Nothing

            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            _IncluirCliente = Nothing
            _ObterRelacaoApp = Nothing
            Timer2.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads the payment form with code CParc into dtFormadeParcelamento. On error it shows a
    ''' message and leaves the table from the previous call in place.
    ''' </summary>
    Sub RelacaoParcela(Optional ByVal CParc As Integer = 0)
        Try

            _ObterFormaDeParcelamento = New ObterFormasDeParcelamentoBo
            dtFormadeParcelamento = _ObterFormaDeParcelamento.ObterFormasDeParcelamento(CParc)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2) : frmModalGlobal.ShowDialog()
        Finally

            _ObterFormaDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Stores one cash movement. mensagemSucesso adds a success box; creditar only picks the log
    ''' text, "Sangria" when empty and "Suprimento" otherwise. Only AdicionarCX_CAIXAExceptions is
    ''' handled, other errors reach the caller after the Finally runs.
    ''' </summary>
    Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, _
                                Optional ByVal mensagemSucesso As Boolean = False, _
                                Optional ByVal creditar As String = "")

        Dim sucesso As Boolean = False

        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            sucesso = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()
            If sucesso = False Then : frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento : " & " " & _CX_CAIXA.Doc & " para esta operação.", 2) : frmModalGlobal.ShowDialog()
            Else
                If mensagemSucesso = True Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbNewLine & "Você já pode voltar ao Trabalho.", 0)
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' Exit Sub inside Try still runs the Finally, which logs only when sucesso is True and
            ' then sets _CX_CAIXA to Nothing; that is the same field AdicionarAReceber filled, so
            ' callers must not read _CX_CAIXA after this call.
            Exit Sub
        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            If sucesso = True Then
                _log = New KeyLog
                Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                End If

                _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                _log = Nothing
            End If

            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as AdicionarMovimentoCaixa for received entries. The log line names otxtDoc
    ''' rather than the entry's own Doc, and the Finally sets the shared _CX_RECEBIDAS field to
    ''' Nothing.
    ''' </summary>
    Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim sucesso As Boolean = False
        Try

            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo

            _CX_RECEBIDAS = _oCX_RECEBIDAS
            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS

            sucesso = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS()
            If sucesso = False Then : frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento : " & " " & _CX_RECEBIDAS.Doc & " para esta operação.", 2) : frmModalGlobal.ShowDialog()
            End If

            Exit Sub
        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            If sucesso = True Then
                _log = New KeyLog
                Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & otxtDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                _log = Nothing
            End If
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one financial record per installment of the payment form loaded by ParcelasDaVenda.
    ''' For example Alias "03..." gives 3 installments and Valor "0,30,60" gives their day offsets;
    ''' with TOTAL_PEDIDO 300 each is 100.00: the day 0 one becomes a cash movement plus received
    ''' entry, the others open receivables due DATA+30 and DATA+60 with Docs otxtDoc-01 and
    ''' otxtDoc-02.
    ''' </summary>
    Public Sub AdicionarAReceber(ByVal dtPessoa As DataTable, ByVal DATA As Date, ByVal TOTAL_PEDIDO As Double, ByVal ID As Integer)

        _AdicionarAReceberBo = New AdicionarAReceberBo

        Dim sucesso As Boolean = False
        Dim a As Integer = 0

        Dim v As Integer = 0
        Dim ValorTotal As Double = 0
        Dim QparcelasAREceber As Integer = 0
        Dim nDias As Integer = 0
        Dim Dias() As String
        Dim valPer As String
        Dim aliasPer As String
        Dim numPer As String

        Try

            valPer = dtFormadeParcelamento.Rows(0).Item("Valor").ToString
            aliasPer = dtFormadeParcelamento.Rows(0).Item("Alias").ToString
            ' Val reads the leading number of the first two Alias characters, so "03" gives 3 and
            ' "2X" gives 2; numPer is a String used as the loop bound by implicit conversion, and
            ' a non-numeric prefix gives 0 and no entries.
            numPer = Val(ExtencaoSolar.Left(aliasPer, 2))

            ' Dias must have at least numPer entries; a shorter list throws
            ' IndexOutOfRangeException, which is not AdicionarAReceberExceptions and so goes to
            ' the caller.
            Dias = Split(valPer, ",")

            a = numPer
            nDias = 0
            v = 0
            ValorTotal = TOTAL_PEDIDO

            For nDias = 0 To numPer - 1
                ' Entries are made when the COI has any of AReceber, AVista or APrazo set (the Not
                ' clause is True unless both AReceber and AVista are False) and CContaC1 is not
                ' empty. With all three flags False nothing is written for any installment.
                If Not (dtCOI.Rows(0).Item("AReceber") = False AndAlso dtCOI.Rows(0).Item("AVista") = False) OrElse dtCOI.Rows(0).Item("APrazo") = True Then
                    If Not dtCOI.Rows(0).Item("CContaC1").ToString = "" Then

                        v = CInt(Val(Dias(nDias)))

                        Dim DataVencimento As Date
                        DataVencimento = DateAdd(DateInterval.Day, Val(v), DATA)

                        ' A zero-day installment is treated as paid on the order date and goes to
                        ' cash and received entries; any other offset creates an open receivable.
                        If v = 0 Then

                            _CX_CAIXA = New CX_CAIXA
                            _CX_CAIXA.Origem1 = "VENDA"
                            _CX_CAIXA.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)
                            _CX_CAIXA.Doc = otxtDoc.Trim
                            _CX_CAIXA.DEmis = FormatDateTime(DATA, 2)
                            _CX_CAIXA.Natu = "C"

                            ' /// Débito
                            _CX_CAIXA.Debito = 0

                            ' /// Crédito
                            _CX_CAIXA.Credito = FormatNumber(CDbl(ValorTotal / a), 2)

                            ' /// Valor
                            _CX_CAIXA.Valor = FormatNumber(CDbl(ValorTotal / a), 2)

                            'OBSERVAÇÂO CRÉDITO
                            _CX_CAIXA.OBS = "Recebimento da parcela " & "1" & " do Documento : " & otxtDoc.Trim

                            _CX_CAIXA.Desab = False
                            _CX_CAIXA.SaldoDisponivelEncerramento = 0
                            _CX_CAIXA.SaldoTotalEncerramento = 0
                            _CX_CAIXA.SaldoAbertura = 0
                            _CX_CAIXA.Status = "CONCILIAÇÃO"
                            _CX_CAIXA.CUsuario = usuario.CUsuario
                            _CX_CAIXA.Forma = "DINHEIRO"
                            _CX_CAIXA.Tipo = "CAIXA"
                            _CX_CAIXA.CDestino = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)
                            ' CCx comes from the seller's CGru and CVend from the seller's CVend,
                            ' so dtVendedor must hold a row; an empty table throws here and the
                            ' error goes to the caller.
                            _CX_CAIXA.CCx = CInt(dtVendedor.Rows(0).Item("CGru"))
                            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, 3)
                            _CX_CAIXA.DMOv = FormatDateTime(DATA, 2)
                            _CX_CAIXA.DComp = FormatDateTime(DataVencimento, 2)
                            _CX_CAIXA.DVenc = FormatDateTime(DataVencimento, 2)
                            _CX_CAIXA.CCOnta = CInt(dtCOI.Rows(0).Item("CContaC1"))
                            AdicionarMovimentoCaixa(_CX_CAIXA)

                            _CX_RECEBIDAS = New CX_RECEBIDAS
                            _CX_RECEBIDAS.Origem1 = "VENDA"

                            _CX_RECEBIDAS.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)
                            _CX_RECEBIDAS.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString 'NCliFor
                            _CX_RECEBIDAS.CLocal = 0
                            _CX_RECEBIDAS.CConta = CInt(dtCOI.Rows(0).Item("CContaC1")) 'CConta
                            _CX_RECEBIDAS.TDoc = "DIN"
                            _CX_RECEBIDAS.Bco = ""
                            _CX_RECEBIDAS.DMov = FormatDateTime(DATA, 2)
                            _CX_RECEBIDAS.DEmis = FormatDateTime(DATA, 2)

                            _CX_RECEBIDAS.DVenc = FormatDateTime(DataVencimento, 2)
                            ' The suffix is the loop index padded to width 2, the same scheme used
                            ' for PARCELA and AReceber Docs, so one installment has the same Doc
                            ' suffix in each table.
                            _CX_RECEBIDAS.Doc = otxtDoc.Trim & "-" & ZeroFill(nDias, 2)
                            _CX_RECEBIDAS.Valor = FormatNumber(CDbl(ValorTotal / a), 2)
                            _CX_RECEBIDAS.Recebido = FormatNumber(CDbl(ValorTotal / a), 2)
                            _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " & nDias & " do Documento : " & otxtDoc.Trim
                            _CX_RECEBIDAS.CVend = CInt(dtVendedor.Rows(0).Item("CVend").ToString.Trim)
                            _CX_RECEBIDAS.CCusto = indexX
                            _CX_RECEBIDAS.TRcbto = "AV"

                            '// "Forma"
                            _CX_RECEBIDAS.Forma = dtFormadeParcelamento.Rows(0).Item("ID").ToString

                            _CX_RECEBIDAS.NF = otxtDoc.Trim

                            AdicionoCX_RECEIDAS(_CX_RECEBIDAS)

                        Else
                            _Areceber = New AReceber

                            _Areceber.Bco = ""
                            _Areceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)
                            _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                            _Areceber.CCob = ""

                            _Areceber.CConta = CInt(dtCOI.Rows(0).Item("CContaC1").ToString)
                            _Areceber.CCusto = indexX
                            _Areceber.CF = ""
                            _Areceber.CLocal = 0

                            _Areceber.Doc = otxtDoc.Trim & "-" & ZeroFill(nDias, 2)
                            _Areceber.CMoeda = 0
                            _Areceber.COutro = 0
                            _Areceber.CPR = ""
                            _Areceber.CVend = CInt(dtVendedor.Rows(0).Item("CVend").ToString)
                            _Areceber.DDesc = Nothing
                            _Areceber.DEmis = FormatDateTime(DATA, 2)
                            _Areceber.DMov = FormatDateTime(DATA, 2)
                            _Areceber.DVenc = FormatDateTime(DataVencimento, 2)

                            _Areceber.Forma = CInt(dtFormadeParcelamento.Rows(0).Item("ID").ToString)
                            _Areceber.iDesc = 0
                            _Areceber.Juro = 0
                            _Areceber.multa = 0
                            _Areceber.Valor = FormatNumber(CDbl(ValorTotal / a), 2)
                            _Areceber.Desab = False
                            _Areceber.TDoc = "CAR"
                            _Areceber.Saldo = FormatNumber(CDbl(ValorTotal / a), 2)

                            _Areceber.Origem1 = otxtDoc.Trim
                            _Areceber.Origem2 = ""
                            _Areceber.Obs1 = "PARCELA GERADA PELA SINCRONIZAÇÂO DO PEDIDO EXTERNO : " & ID
                            _Areceber.NNumero = ""
                            _Areceber.NF = otxtDoc.Trim

                            _AdicionarAReceberBo._AReceber = _Areceber

                            ' Only a successful receivable insert is logged; a False result skips
                            ' the log with no message.
                            sucesso = _AdicionarAReceberBo.AdicionarAReceber()
                            If sucesso = True Then
                                _log = New KeyLog
                                Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & otxtDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                                _log = Nothing
                            End If

                        End If

                    End If
                End If
            Next


        Catch ex As AdicionarAReceberExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            ' Clears the shared entity and helper fields whether the loop ended or an exception
            ' was caught.
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _AdicionarAReceberBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the payment form for PAGAMENTO, then writes numPer installment rows using the same
    ''' Valor offsets and Alias count as AdicionarAReceber. A single PARCELA object is reused and
    ''' its fields overwritten each iteration. Every error is shown and swallowed, so Atualizar goes
    ''' on to AdicionarAReceber.
    ''' </summary>
    Sub ParcelasDaVenda(ByVal PAGAMENTO As Integer, ByVal TOTAL_PEDIDO As Double, ByVal DATA As Date)

        Try
            RelacaoParcela(PAGAMENTO)

            Dim valPer As String
            Dim aliasPer As String
            Dim numPer As String

            valPer = dtFormadeParcelamento.Rows(0).Item("Valor").ToString
            aliasPer = dtFormadeParcelamento.Rows(0).Item("Alias").ToString
            numPer = Val(ExtencaoSolar.Left(aliasPer, 2))

            Dim Dias() As String = Split(valPer, ",")

            Dim a As Integer = numPer
            Dim nDias As Integer = 0
            Dim v As Integer = 0
            Dim ValorTotal As Double = TOTAL_PEDIDO
            Dim somapercent As Double = ValorTotal
            Dim somavalor As Double = 0.0

            _AdicionarParcela = New AdicionarParcelasBo
            _PARCELA = New PARCELA


            For nDias = 0 To numPer - 1
                v = CInt(Val(Dias(nDias)))
                Dim dataPc As Date

                ' Due date is DATA plus v days; with Valor "0,30,60" the dates are DATA itself,
                ' DATA+30 and DATA+60.
                dataPc = DateAdd(DateInterval.Day, Val(v), DATA)

                _PARCELA.DVenc = FormatDateTime(dataPc, 2)
                _PARCELA.Doc = otxtDoc & "-" & ZeroFill(nDias, 2)

                ' Rounded to two places per installment; a total of 100 over 3 installments stores
                ' 33.33 three times, 99.99 in all.
                _PARCELA.Valor = FormatNumber(CDbl(ValorTotal / a), 2)
                _AdicionarParcela._Parcela = _PARCELA

                Dim sucesso As Boolean = _AdicionarParcela.AdicionarParcelas()
                If sucesso = False Then : frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", 2) : frmModalGlobal.ShowDialog()
                End If

            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2) : frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the client whose IdClifor is CClifor into dtPessoa. Only AlterarClienteExceptions is
    ''' handled here; other errors go to DetalhesDaVenda's Catch. The Finally sets the shared
    ''' _Pessoa, _Cliente, _Funcionario and _Fornecedor fields to Nothing.
    ''' </summary>
    Sub RelacaoPessoa(ByVal CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes()

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as RelacaoPessoa, but into dtVendedor. A code of zero or less returns at once
    ''' and leaves dtVendedor as it was.
    ''' </summary>
    Public Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            If CDbl(Val(CClifor)) <= 0 Then Exit Sub

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2) : frmModalGlobal.ShowDialog()
        Finally
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing

            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the sale header from the order values, the client in dtPessoa, the app-user mapping
    ''' and dtCOI's first row. Errors are shown and the partly filled _VENDA is still returned, so
    ''' the caller stores it anyway.
    ''' </summary>
    Public Function DetalhesDaVenda(ByVal dtMov As Date, ByVal CClifor As Integer, ByVal usuarioApp As String, ByVal TOTAL_PEDIDO As Double, ByVal VALOR_DESCONTO As Double, ByVal OBSERVACAO As String) As VENDA
        _VENDA = New VENDA
        Try
            '// Carrega Dados da Venda no Objeto.
            _VENDA.Doc = otxtDoc.Trim
            _VENDA.DEmis = FormatDateTime(dtMov, 2)

            '/// Carrega Dados do Cliente
            RelacaoPessoa(CClifor)


            '///// Carrega usuáro Dono da Venda
            Dim codUsuario As Integer = 0

            ' A client not found keeps the given code with a placeholder name instead of failing.
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _VENDA.CCliFor = CClifor
                _VENDA.NCliFor = "NAO ENCONTRAMOS CADASTRO PARA ESTA PESSOA"
            End If

            Dim _usuario As New Key_Usuario
            ' The app user text becomes the default user code by implicit conversion; when
            ' ObterRelacaoUsuarioAppSinc maps it to a system user, that user's code replaces it
            ' and the user's CCLifor is loaded as seller.
            codUsuario = usuarioApp

            Dim dtUSUARIO As New DataTable

            '//// Para caso seja utilizado mais de um usuário para sincronizar
            '//// Verifica qual sua relação com o usuário do sistema.
            _ObterRelacaoUsuarioAppSinc = New ObterRelacaoUsuarioAppSincBo
            dtUSUARIO = _ObterRelacaoUsuarioAppSinc.ObterRelacaoUsuarioAppSinc(usuarioApp)

            If dtUSUARIO.Rows.Count > 0 Then
                _loguinBo = New LoguinBO
                _usuario = _loguinBo.ObterUsuarioParaLogar("", "", dtUSUARIO.Rows(0).Item("CUsuario").ToString)
                _loguinBo = Nothing
                codUsuario = _usuario.CUsuario

                RelacaoVendedor(_usuario.CCLifor)

            End If
            '/// ELE SERA A PESSOA TAMBEM


            _VENDA.Conv = "A"

            '// Já Carregamos o Cliente, então agora vendedor caso seja outro.
            If dtVendedor.Rows.Count > 0 Then
                ' The seller code is the seller row's CCLifor; when dtVendedor has no row, the app
                ' user code itself is used.
                _VENDA.CVend = CInt(dtVendedor.Rows(0).Item("CCLifor").ToString.Trim)
            Else
                _VENDA.CVend = CInt(usuarioApp)
            End If

            _VENDA.CCoi = CInt(dtCOI.Rows(0).Item("CCOi").ToString)

            _VENDA.CCusto = indexX
            _VENDA.Bruto = TOTAL_PEDIDO
            ' SubTot adds the discount back: TOTAL_PEDIDO 90 with VALOR_DESCONTO 10 gives SubTot
            ' 100, iDesc and Desc 10, and Bruto, VDoc, CDoc and VProd 90.
            _VENDA.SubTot = TOTAL_PEDIDO + VALOR_DESCONTO
            _VENDA.Acresc = 0
            _VENDA.iDesc = VALOR_DESCONTO
            _VENDA.Desc = VALOR_DESCONTO
            _VENDA.VDoc = TOTAL_PEDIDO

            _VENDA.CDoc = TOTAL_PEDIDO
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False

            _VENDA.TRcbto = "AV"

            '// Se for um Orçamento, Pode até NÂo gerar Duplicata...
            _VENDA.NParc = 1
            ' Receipt type from the COI: AReceber gives "AP" with Carteira, else AVista gives "AV"
            ' with CX, else "NT" with no installments. AReceber is tested first, so it wins when
            ' both are set.
            If dtCOI.Rows(0).Item("Areceber") = True Then
                _VENDA.TRcbto = "AP"
                _VENDA.NParc = 1
                _VENDA.Carteira = True
            ElseIf dtCOI.Rows(0).Item("AVista") = True Then
                _VENDA.TRcbto = "AV"
                _VENDA.NParc = 1
                _VENDA.CX = True
            Else
                _VENDA.TRcbto = "NT"
                _VENDA.NParc = 0
            End If


            _VENDA.BICMS = FormatNumber(0, 2)
            _VENDA.VICMS = FormatNumber(0, 2)

            _VENDA.VOutro = 0
            _VENDA.VProd = TOTAL_PEDIDO
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = codUsuario
            _VENDA.HEmis = FormatDateTime(Date.Now, 4)

            ' When the COI has AReceber or CXV, the whole total goes to VDocAV for an "AV" sale
            ' and to VdocAp otherwise; with neither flag both stay 0. For example AVista with CXV
            ' set puts the total in VDocAV.
            If dtCOI.Rows(0).Item("AReceber") = True OrElse dtCOI.Rows(0).Item("CXV") = True Then
                If _VENDA.TRcbto = "AV" Then
                    _VENDA.VdocAp = 0
                    _VENDA.VDocAV = TOTAL_PEDIDO
                Else
                    _VENDA.VdocAp = TOTAL_PEDIDO
                    _VENDA.VDocAV = 0
                End If
            Else
                _VENDA.VdocAp = 0
                _VENDA.VDocAV = 0
            End If

            _VENDA.NFe = False
            _VENDA.TFrete = "9"

            _VENDA.FORMA = 160
            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90
            Dim Obs_COI As String = dtCOI.Rows(0).Item("OBSCOI").ToString
            ' The stored note is the app note, a new line, then the COI's OBSCOI text.
            _VENDA.Obs = OBSERVACAO & vbNewLine & Obs_COI
            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""

            _VENDA.Contingencia = True

            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2) : frmModalGlobal.ShowDialog()
        End Try

        Return _VENDA

    End Function

    ''' <summary>
    ''' Adds (sTipo "E") or subtracts (any other value) aQuant on the physical and/or fiscal stock
    ''' chosen by the flags, logs it, then records an inventory line. A failed stock update throws
    ''' and is caught below, so neither the log nor the inventory line is written.
    ''' </summary>
    Public Sub AtualizarEstoque(ByVal sTipo As String, _
                 ByVal oFisico As Boolean, ByVal oFiscal As Boolean, _
                 ByVal cProd As Integer, ByVal aQuant As Double, _
                 ByVal nProd As String, _
                 ByVal FAnt As Double, ByVal FIAnt As Double, _
                 Optional ByVal _mdtProduto As DataTable = Nothing, _
                 Optional ByVal UVenda As Double = 0, Optional ByVal UFabrica As Double = 0)
        Try

            _Atualizar_AlterarEstoqueProduto = New AlterarEstoqueProdutoBo

            _Produto = New PRODUTO
            _Produto.CProd = cProd

            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica
            If oFisico = True Then _Produto.Fisico = aQuant
            If oFiscal = True Then _Produto.Fiscal = aQuant

            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto

            ' The direction sign passed is "+" for "E" and "-" otherwise; the same IIf picks the
            ' sign in the error and log texts.
            Dim retornoEstoque As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, IIf(sTipo.Trim = "E", "+", "-"), _mdtProduto, UVenda, UFabrica)

            If retornoEstoque = False Then
                Throw New AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-"))
            End If

            '// Cria LOG
            _log = New KeyLog
            Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
            msgLog = "Atualizou Estoque do Produto : " & ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-") & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & otxtDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            _log.Log(_pathApp & "\LOG\", msgLog, rastro)
            _log = Nothing
            GC.Collect()

            '// Cria um registro com o Movimento e Saldos por Produto e Doc.
            Dim qAnterior As Double = FAnt : Dim qAnteriorF As Double = FIAnt
            If oFisico = True Then
                If sTipo.Trim = "E" Then
                    qAnterior = FAnt + aQuant
                Else
                    qAnterior = FAnt - aQuant
                End If
            End If

            If oFiscal = True Then
                If sTipo.Trim = "E" Then
                    qAnteriorF = FIAnt + aQuant
                Else
                    qAnteriorF = FIAnt - aQuant
                End If
            End If

            Try
                _AtualizarInventarioBo = New AtualizarInventarioBo
                ' Passes product, today, document, E or S, previous physical and fiscal balances,
                ' moved quantities (0 for a side not affected) and resulting balances. An
                ' inventory failure only shows a message; the stock change already made stays.
                retornoEstoque = _AtualizarInventarioBo.AtualizarInventario(CInt(cProd), CObj(FormatDateTime(Date.Now, 2)), otxtDoc, IIf(sTipo.Trim = "E", "E", "S"), CDbl(FAnt), CDbl(FIAnt), IIf(oFisico = True, CDbl(aQuant), 0), IIf(oFiscal = True, CDbl(aQuant), 0), CDbl(qAnterior), CDbl(qAnteriorF), "")
            Catch ex As AtualizarInventarioExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End Try


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' For each item row it builds an ES_PRODUTO from the item and the product master data, adjusts
    ''' stock when the COI asks for it, and stores the row. Errors are shown and end the item loop
    ''' without reaching the caller, so Atualizar goes on to installments.
    ''' </summary>
    Sub ProdutosDaVenda(ByVal dtFiltroES As DataTable, ByVal pedido As String, ByVal dtPessoa As DataTable)

        Dim countProduto As Integer = 0

        Try
            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo

            '// Grava os dados dos Produtos na tabela
            For Each dr As DataRow In dtFiltroES.Rows
                Dim row = dr
                Dim cProd As Integer = 0

                Try
                    ' Val gives 0 for non-numeric text, which then reaches the Exit For in the
                    ' Else; a value that is not a valid positive code ends the loop and skips
                    ' every later item of the order.
                    cProd = CInt(Val(dr.Item("PRODUTO").ToString.Trim))
                Catch ex As Exception
                    Exit For
                End Try

                If Val(cProd) > 0 Then

                    _ES_PRODUTO = New ES_PRODUTO

                    _ES_PRODUTO.Doc = pedido
                    _ES_PRODUTO.CCOI = CInt(dtCOI.Rows(0).Item("CCOi").ToString)

                    _ES_PRODUTO.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    If dtPessoa.Rows.Count > 0 Then _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                    _ES_PRODUTO.CProd = CInt(cProd)

                    Dim _ObterRelacaoProdutos As New ObterRelacaoProdutos_2Bo
                    Dim dtProduto As DataTable = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, , _ES_PRODUTO.CProd) : _ObterRelacaoProdutos = Nothing : GC.Collect()

                    ' The product must exist; an empty lookup throws at Rows(0) and stops the
                    ' remaining items through the outer Catch.
                    _ES_PRODUTO.NProd = dtProduto.Rows(0).Item("NProd").ToString
                    _ES_PRODUTO.Ref = dtProduto.Rows(0).Item("Ref").ToString
                    _ES_PRODUTO.Un = dtProduto.Rows(0).Item("Un").ToString
                    _ES_PRODUTO.QEmb = CDbl(dtProduto.Rows(0).Item("QEmb").ToString.Trim)
                    _ES_PRODUTO.Quant = CDbl(dr.Item("QUANTIDADE").ToString.Trim)
                    ' Direction comes from the COI: Tipo "E" is an entry, any other value an exit.
                    ' Stock is changed only when the COI moves physical or fiscal stock and the
                    ' product's NEstoque value compares equal to False.
                    If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                        _ES_PRODUTO.Tipo = "E"
                        If dtCOI.Rows(0).Item("Fisico") = True OrElse dtCOI.Rows(0).Item("Fiscal") = True Then
                            '// Atualiza o Estoque do Produto
                            If dtProduto.Rows(0).Item("NEstoque").ToString = False Then
                                AtualizarEstoque("E", IIf(dtCOI.Rows(0).Item("Fisico") = True, True, False), IIf(dtCOI.Rows(0).Item("Fiscal") = True, True, False), _ES_PRODUTO.CProd, _ES_PRODUTO.Quant, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto)
                            End If

                        End If

                        If dtCOI.Rows(0).Item("Fisico") = True Then : _ES_PRODUTO.EFisico = _ES_PRODUTO.Quant : End If
                        If dtCOI.Rows(0).Item("Fiscal") = True Then : _ES_PRODUTO.EFiscal = _ES_PRODUTO.Quant : End If
                    Else
                        _ES_PRODUTO.Tipo = "S"
                        If dtCOI.Rows(0).Item("Fisico") = True OrElse dtCOI.Rows(0).Item("Fiscal") = True Then
                            '// Atualiza o Estoque do Produto
                            If dtProduto.Rows(0).Item("NEstoque").ToString = False Then
                                ' For exits the item's VALOR_UNITARIO is also passed on as UVenda.
                                AtualizarEstoque("S", IIf(dtCOI.Rows(0).Item("Fisico") = True, True, False), IIf(dtCOI.Rows(0).Item("Fiscal") = True, True, False), _ES_PRODUTO.CProd, _ES_PRODUTO.Quant, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, CDbl(dr.Item("VALOR_UNITARIO").ToString.Trim))
                            End If

                        End If

                        If dtCOI.Rows(0).Item("Fisico") = True Then : _ES_PRODUTO.SFisico = _ES_PRODUTO.Quant : End If
                        If dtCOI.Rows(0).Item("Fiscal") = True Then : _ES_PRODUTO.SFiscal = _ES_PRODUTO.Quant : End If
                    End If

                    _ES_PRODUTO.EFisicoP = 0
                    _ES_PRODUTO.EFiscalP = 0
                    _ES_PRODUTO.SFisicoP = 0
                    _ES_PRODUTO.SFiscalP = CDbl(dtProduto.Rows(0).Item("NCM").ToString.Trim)

                    _ES_PRODUTO.CUn = CDbl(dtProduto.Rows(0).Item("CMC").ToString)

                    _ES_PRODUTO.VUn1 = CDbl(dr.Item("VALOR_UNITARIO").ToString.Trim)
                    _ES_PRODUTO.VUn2 = CDbl(dr.Item("VALOR_UNITARIO").ToString.Trim)
                    _ES_PRODUTO.VTot = CDbl(dr.Item("VALOR_TOTAL").ToString.Trim)

                    _ES_PRODUTO.ADesc = CDbl(dr.Item("VALOR_DESCONTO").ToString.Trim)
                    _ES_PRODUTO.CST = "090"
                    _ES_PRODUTO.CCFOP = "5949"
                    _ES_PRODUTO.AIPI = 0
                    _ES_PRODUTO.AICMS = 0
                    _ES_PRODUTO.VICMS = 0
                    _ES_PRODUTO.CLote = 0
                    _ES_PRODUTO.CGra = 0
                    _ES_PRODUTO.CFunc = 0
                    _ES_PRODUTO.Espe = 0
                    _ES_PRODUTO.Larg = CDbl(dtProduto.Rows(0).Item("Fiscal").ToString.Trim)
                    _ES_PRODUTO.Comp = CDbl(dtProduto.Rows(0).Item("Fisico").ToString.Trim)
                    _ES_PRODUTO.Retirado = 0
                    _ES_PRODUTO.Saldo = _ES_PRODUTO.Quant
                    _ES_PRODUTO.Obs = ""
                    _ES_PRODUTO.CSerie = 0
                    _ES_PRODUTO.chkEdit = False
                    _ES_PRODUTO.Origem1 = otxtDoc.Trim
                    _ES_PRODUTO.Status = "NORMAL"
                    _ES_PRODUTO.Origem = ""
                    _ES_PRODUTO.VunAv = CDbl(dtProduto.Rows(0).Item("VVista").ToString.Trim)
                    _ES_PRODUTO.VunAp = CDbl(dtProduto.Rows(0).Item("Venda").ToString.Trim)
                    _ES_PRODUTO.Desab = False

                    _ES_PRODUTO.BCICMS = 0
                    _ES_PRODUTO.PBCICMS = 0
                    _ES_PRODUTO.VIPI = 0
                    _ES_PRODUTO.BCIPI = 0
                    _ES_PRODUTO.BCICMSST = 0
                    _ES_PRODUTO.AICMSST = 0
                    _ES_PRODUTO.VICMSST = 0
                    _ES_PRODUTO.VOUTRO = 0
                    _ES_PRODUTO.VFRETE = 0
                    _ES_PRODUTO.VSEGURO = 0
                    _ES_PRODUTO.MI = 0
                    _ES_PRODUTO.QTRIB = CDbl(_ES_PRODUTO.Quant)
                    _ES_PRODUTO.VUNTRIB = CDbl(dr.Item("VALOR_UNITARIO").ToString.Trim)

                    _ES_PRODUTO.CSTPIS = ""
                    _ES_PRODUTO.CSTCOFINS = ""
                    _ES_PRODUTO.PRBCICMS = 0

                    _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                    Dim sucesso As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO()
                    ' A failed insert shows a message and flags the item on the app side with True
                    ' and the item ID; the loop goes on and the log below is still written.
                    If sucesso = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2)
                        frmModalGlobal.ShowDialog()

                        _AlterarSincAppBo = New AlterarSincAppBo
                        sucesso = _AlterarSincAppBo.AlterarSincApp("TBProdutosPedidoAppSinc", dr.Item("ID_PEDIDO").ToString, True, dr.Item("ID").ToString)
                        _AlterarSincAppBo = Nothing
                    End If


                    '-----------------------------------------------
                    _log = New KeyLog
                    Dim rastro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString)
                    msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & countProduto & " produtos, pela Operação Documento : " & otxtDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, rastro)
                    _log = Nothing

                    dtProduto = Nothing
                    GC.Collect()
                Else
                    Exit For
                End If

                row = Nothing
            Next
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the next free numerator for the COI class and builds otxtDoc from it. A first run
    ''' creates and seeds the numerator table; later runs ask for the last available numerator, drop
    ''' numbers already used by a document and retry, then mark the chosen one and add a few more
    ''' free numbers.
    ''' </summary>
    Sub NovoCodigoDoc()
        Try
            _ObterUltimoDoc = New ObterUltimoDocBo
            ' Without a COI nothing is generated and otxtDoc keeps its previous value.
            If dtCOI.Rows.Count = 0 Then
                Exit Sub
            End If

            ' When the class has no numerator table, the sequence is defined, the table created
            ' and 1000 unused numbers added from ultimoDoc, then the code jumps to FIMNUMERADOR.
            retorno = _ObterUltimoDoc.TabelaExiste(dtCOI.Rows(0).Item("Class").ToString)
            If retorno = False Then
                ' Chama ObterUltimo número 
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc

                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCOI.Rows(0).Item("Class").ToString) ''// CRIA A TABELA SE NÂO EXISTIR
                    If retorno = False Then
                        Throw New ObterUltimaNFeExceptions
                    End If


                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString) '' ADICIONA NÃO UTILIZADOS 
                    blUsouNumero = False
                    If retorno = False Then
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                    End If
                    GoTo FIMNUMERADOR
                ElseIf retorno = False Then
                    Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                End If

            End If

            Dim dtNumerosUSados As New DataTable
            Try
                ' The documents already stored for the class are loaded once and used below to
                ' detect a numerator that is already taken.
                dtNumerosUSados = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCOI.Rows(0).Item("Class").ToString, "VENDA")
            Catch
                Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
            End Try

474:
            '/// Loop para achar o ultimo
            retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCOI.Rows(0).Item("Class").ToString)
            ' Label 474 above is re-entered after a taken number is removed. A False result here
            ' ends the method without changing otxtDoc, so the order keeps the code it had.
            If retorno = False Then
                Exit Sub
            End If

            ' A numerator of 1 or less is treated as unreliable: the user is told, the sequence is
            ' defined again and 1000 more unused numbers are added.
            If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then
                frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbNewLine & "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!", 6)
                frmModalGlobal.ShowDialog()

                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                ElseIf retorno = False Then
                    '' não conseguiu acessar a tabelA NR buscando o resultado da sequencia'
                    Throw New ObterUltimaNFeExceptions
                End If

                'Para se tivemos algum problema em criar a tabela
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString) '' ADICIONA NÃO UTILIZADOS 
                blUsouNumero = False
            End If
            ''// SE ENCONTROU UM NUMEROS NÃo utilizado / retorno = True
            If dtNumerosUSados.Rows.Count > 0 Then
                Dim strDoc As String
                ' PROPOSTA maps to prefix OR and PEDIDO to PD; any other class uses its own
                ' trimmed name as prefix.
                Select Case dtCOI.Rows(0).Item("Class").ToString.Trim

                    Case "PROPOSTA"
                        strDoc = "OR"
                    Case "PEDIDO"
                        strDoc = "PD"
                    Case Else
                        strDoc = dtCOI.Rows(0).Item("Class").ToString.Trim
                End Select
                Dim dtLinha As New DataTable
                Dim docProcurado As String = strDoc & ZeroFill(_ObterUltimoDoc.ultimoDoc.ToString, 7)
                Try
                    ' CopyToDataTable throws when no row matches; the empty Catch then leaves
                    ' dtLinha as the new empty table, which the next test reads as a free number.
                    dtLinha = (From row In dtNumerosUSados Where row.Field(Of String)("Doc") = docProcurado).CopyToDataTable
                Catch ex As Exception

                End Try


                If dtLinha.Rows.Count = 0 Then
                    retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0).Item("Class").ToString)
                    If retorno = False Then
                        Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                    End If
                    blUsouNumero = False
                    GoTo FIMNUMERADOR
                Else
                    retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString, dtCOI.Rows(0).Item("Class").ToString)
                    If retorno = False Then
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                    End If
                    GoTo 474
                End If

            Else
                retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCOI.Rows(0).Item("Class").ToString)
                If retorno = False Then
                    Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                End If
                blUsouNumero = False
            End If

FIMNUMERADOR:
            If retorno = True Then
                ultimoDoc = _ObterUltimoDoc.ultimoDoc
                '======================
                '       PEDIDO
                '======================
                Dim strDoc1 As String
                Select Case dtCOI.Rows(0).Item("Class").ToString.Trim

                    Case "PROPOSTA"
                        strDoc1 = "OR"
                    Case "PEDIDO"
                        strDoc1 = "PD"
                    Case Else
                        strDoc1 = dtCOI.Rows(0).Item("Class").ToString.Trim
                End Select

                ' For class PEDIDO and numerator 123 the code is "PD" followed by ZeroFill("123",
                ' 7). Ten more unused numbers are then added after the current one.
                Dim OCodigoDOC As String = strDoc1 & ZeroFill(ultimoDoc.ToString, 7)
                otxtDoc = OCodigoDOC
                '------------------------

                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, dtCOI.Rows(0).Item("Class").ToString) '' ADICIONA NÃO UTILIZADOS 
            End If

        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbNewLine & "Informe o problema ao Suporte.!!!", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Takes the numeric part of otxtDoc and asks whether that number is already in use for the COI
    ''' class. When it is, the number is kept in ultimoDoc, released through
    ''' ExcluirUltimoNumeroUsadoDoc, and NovoCodigoDoc is called for a new code.
    ''' </summary>
    Sub NumeroUsado()
RETORNO1:
        Dim retorno As Boolean = False
        Dim teste As String = ""
        Dim retorn1 As Boolean = False
        teste = PegaNUmerodeumaString(otxtDoc.Trim)

        _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO
        retorno = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(teste, dtCOI.Rows(0).Item("Class").ToString.Trim)
        If retorno = True Then
            ultimoDoc = CInt(teste)
            blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()
            NovoCodigoDoc()
        End If

        If retorn1 = True Then
            retorn1 = False
            GoTo RETORNO1
        End If


    End Sub

    ''' <summary>
    ''' Releases the numerator held in ultimoDoc for the COI class; an empty otxtDoc means no
    ''' document was built and nothing is done. Only the two numerator exception types are shown
    ''' here; others reach the caller.
    ''' </summary>
    Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            If otxtDoc.Trim = "" Then Exit Sub

            _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
            _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0).Item("Class").ToString.Trim)

        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the city code for UF and city. Blank UF or city leaves through Exit Function, which
    ''' returns the function's own default, Nothing, not strCodigoCidade; no match returns "".
    ''' Errors are swallowed, with a message only when ocultarMensagem is False.
    ''' </summary>
    Private Function CarregaDadosIBGE(ByVal strUF As String, ByVal strCidade As String, Optional ByVal ocultarMensagem As Boolean = True) As String
        Dim strCodigoCidade As String = ""
        Try
            If strUF.Trim = "" Then Exit Function
            If strCidade.Trim = "" Then Exit Function

            Try
                ObterDadosCidadesIBGE = New ObterCodigoIBGEBo
                Dim retornoCodigoCid As Key.Entidades.CLI_IBGE = ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim)

                If retornoCodigoCid Is Nothing Then
                    'Retorno n pode ser nulo
                Else
                    strCodigoCidade = retornoCodigoCid.CCid.Trim
                End If
            Catch ex As ObterCodigoIBGEExceprions
                If ocultarMensagem = False Then : frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", 2) : frmModalGlobal.ShowDialog()
                End If
            End Try

        Catch ex As Exception
            If ocultarMensagem = False Then : frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", ex.Message, 2) : frmModalGlobal.ShowDialog()
            End If
        End Try
        Return strCodigoCidade
    End Function

    ''' <summary>
    ''' Reads the command line: argument 1 is the database file for the Jet OLE DB connection, 2 the
    ''' company code (also the tray alias), 3 the user code and 4 the folder used for
    ''' executavelUninfe. A missing argument throws and frmSinc_Load then exits the application.
    ''' </summary>
    Sub PreparaTudo()

        usuario = New Key_Usuario
        Dim cmdLine As String() = Environment.GetCommandLineArgs()

        If cmdLine.Count < 1 Then
            MsgBox("Este módulo só pode ser invocado pelo MENU PRINCIPAL do Vértice Informática.", MsgBoxStyle.Critical, "Erro Esperado!")
            Me.Dispose()
        End If

        Dim Con As String

        Con = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & cmdLine(1).ToString
        CGC = cmdLine(2).ToString
        Me._cusuario = CInt(cmdLine(3).ToString)

        pastaUninfedaEmpresaSelecionada = cmdLine(4).ToString


        usuario.CUsuario = Me._cusuario
        LinhaConexao = Con

        executavelUninfe = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim h As New LinhaDeConexao
        ' LinhaDeConexao receives the connection string before the company data and configuration
        ' keys are loaded below.
        h.ConnectionString(LinhaConexao)

        DadosEmpresaLogada = New Key.Entidades.Key_Empresa

        Dim _ObtemDadosEmpresaLogadaBo As New ObtemDadosEmpresaLogadaBo
        DadosEmpresaLogada = _ObtemDadosEmpresaLogadaBo.ObtemDadosEmpresaLogada()
        _ObtemDadosEmpresaLogadaBo = Nothing

        Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' dv is built over the freshly loaded configuration table; every key lookup in Atualizar
        ' and frmSinc_Load depends on it.
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave() : _ObterValorChaveConfigBo = Nothing : dv = New DataView(dtConfigGeral)

        '// Inicia 
        Control.CheckForIllegalCrossThreadCalls = False

        strAliasCOnexao = CGC

        _loguinBo = New LoguinBO
        Dim _informacoesUsuario As New InformacoesUsuarioLogadoBo
        Try
            informacoesUsuario = _informacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)
            ' Replaces usuario with the login record found by the user name; any failure is
            ' ignored and usuario then keeps only the CUsuario taken from the command line.
            usuario = _loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows(0).Item("NUsuario").ToString.Trim)
        Catch ex As Exception

        Finally
            _loguinBo = Nothing
            _informacoesUsuario = Nothing
            GC.Collect()
        End Try

        NotifyIcon1.Visible = True
        NotifyIcon1.Icon = My.Resources.at3
        NotifyIcon1.BalloonTipTitle = "Olá, sou o Sincronizador do Vértice Informática APP da empresa : " & strAliasCOnexao.ToString
        NotifyIcon1.BalloonTipText = "Vou manter suas operações feitas pelo celular Atualizadas com seu ERP."
        NotifyIcon1.ShowBalloonTip(500)

        ' The form is hidden so the app runs from the tray icon only.
        Me.Hide()
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        toOculto = True
    End Sub

    ''' <summary>
    ''' Builds the tray menu, runs PreparaTudo and reads configuration key 215 into indexX. Any
    ''' exception closes the application.
    ''' </summary>
    Private Sub frmSinc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim strProjectDataPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper)



            menu_contexto.MenuItems.Add(Atualizar_Sistema)
            menu_contexto.MenuItems.Add(sai_app)

            'Define o menu de contexto
            NotifyIcon1.ContextMenu = menu_contexto

            PreparaTudo()

            filtro = "CHAVE = 215"
            dv.RowFilter = filtro
            ' Dados is text assigned to an Integer field, so it is converted implicitly; a
            ' non-numeric value throws and the application exits.
            If dv.Count > 0 Then : indexX = dv.Item(0).Row("Dados").ToString
            End If
        Catch ex As Exception
            Application.Exit()
        End Try
    End Sub

    Public Sub sai_app_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sai_app.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Manual pass from the tray menu, running the same Atualizar as the timer.
    ''' </summary>
    Public Sub Atualizar_Sistema_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Atualizar_Sistema.Click
        Atualizar()
    End Sub


    ''' <summary>
    ''' Frame index for the tray icon animation.
    ''' </summary>
    Dim ico1 As Integer = 0
    ''' <summary>
    ''' Each Timer3 tick advances the icon: 0 shows at1, 1 shows at2, 2 shows at3 and wraps back to
    ''' 0.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If ico1 = 0 Then
            NotifyIcon1.Icon = My.Resources.at1
            ico1 = 1
        ElseIf ico1 = 1 Then
            NotifyIcon1.Icon = My.Resources.at2
            ico1 = 2
        ElseIf ico1 = 2 Then : NotifyIcon1.Icon = My.Resources.at3
            ico1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Each Timer2 tick starts a sync pass; Atualizar disables Timer2 while it runs.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Atualizar()
    End Sub
End Class
